Partial Class frmGameCast
    Inherits LoadOnceForm

    Private sGameStatus As String
    Private g_iTickerCount As Short
    Private g_iHalftimeCounter As Short
    Private g_bFormLoaded As Boolean
    'play calling lists, one per combo box
    Private PlayChoice As New System.Collections.ArrayList()
    Private PlayChoice2 As New System.Collections.ArrayList()
    Private FocusOffSet0 As New System.Collections.ArrayList()
    Private FocusOffSet1 As New System.Collections.ArrayList()
    Private PlayOffSet0 As New System.Collections.ArrayList()
    Private PlayOffSet1 As New System.Collections.ArrayList()
    Private PlayDefSet0 As New System.Collections.ArrayList()
    Private PlayDefSet1 As New System.Collections.ArrayList()
    Private PressureSet0 As New System.Collections.ArrayList()
    Private PressureSet1 As New System.Collections.ArrayList()

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TickerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HalfTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PopupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HomeRosterSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HomeStatsSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwayRosterSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwayStatsSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HomeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwaySource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labPlay0 = New System.Windows.Forms.Label()
        Me.labPlay1 = New System.Windows.Forms.Label()
        Me.imgPopupLogo = New System.Windows.Forms.PictureBox()
        Me.labPopUp1 = New System.Windows.Forms.Label()
        Me.imgRef_travel = New System.Windows.Forms.PictureBox()
        Me.imgRef_timeout = New System.Windows.Forms.PictureBox()
        Me.imgRef_offfoul = New System.Windows.Forms.PictureBox()
        Me.imgRef_tech = New System.Windows.Forms.PictureBox()
        Me.imgRef_kicked = New System.Windows.Forms.PictureBox()
        Me.imgRef_deffoul = New System.Windows.Forms.PictureBox()
        Me.imgRef_dead = New System.Windows.Forms.PictureBox()
        Me.imgRef_10sec = New System.Windows.Forms.PictureBox()
        Me.imgRef = New System.Windows.Forms.PictureBox()
        Me.fraMomentum = New System.Windows.Forms.Panel()
        Me.picMo = New System.Windows.Forms.PictureBox()
        Me.imgMo = New System.Windows.Forms.PictureBox()
        Me.txtInPlay = New System.Windows.Forms.TextBox()
        Me.imgAway = New System.Windows.Forms.PictureBox()
        Me.imgPopUp = New System.Windows.Forms.PictureBox()
        Me.imgCourt = New System.Windows.Forms.PictureBox()
        Me.imgHome = New System.Windows.Forms.PictureBox()
        Me.ModAwayStatsGrid = New System.Windows.Forms.DataGridView()
        Me.labAwayStats = New System.Windows.Forms.Label()
        Me.ModHomeStatsGrid = New System.Windows.Forms.DataGridView()
        Me.labHomeStats = New System.Windows.Forms.Label()
        Me.labFouls1 = New System.Windows.Forms.Label()
        Me.labFouls0 = New System.Windows.Forms.Label()
        Me.lab3PPct1 = New System.Windows.Forms.Label()
        Me.lab3P1 = New System.Windows.Forms.Label()
        Me.labFTPct1 = New System.Windows.Forms.Label()
        Me.labFT1 = New System.Windows.Forms.Label()
        Me.labFGPct1 = New System.Windows.Forms.Label()
        Me.labFG1 = New System.Windows.Forms.Label()
        Me.labTurnovers1 = New System.Windows.Forms.Label()
        Me.labSteals1 = New System.Windows.Forms.Label()
        Me.labBlocks1 = New System.Windows.Forms.Label()
        Me.labRebs1 = New System.Windows.Forms.Label()
        Me.labOffRebs1 = New System.Windows.Forms.Label()
        Me.lab3PPct0 = New System.Windows.Forms.Label()
        Me.lab3P0 = New System.Windows.Forms.Label()
        Me.labFTPct0 = New System.Windows.Forms.Label()
        Me.labFT0 = New System.Windows.Forms.Label()
        Me.labFGPct0 = New System.Windows.Forms.Label()
        Me.labFG0 = New System.Windows.Forms.Label()
        Me.labTurnovers0 = New System.Windows.Forms.Label()
        Me.labSteals0 = New System.Windows.Forms.Label()
        Me.labBlocks0 = New System.Windows.Forms.Label()
        Me.labRebs0 = New System.Windows.Forms.Label()
        Me.labOffRebs0 = New System.Windows.Forms.Label()
        Me.txtPBP = New PlayByPlayBox()
        Me.picHomeStripe1 = New System.Windows.Forms.Panel()
        Me.picAwayStripe1 = New System.Windows.Forms.Panel()
        Me.labTeam1 = New System.Windows.Forms.Label()
        Me.labTeam0 = New System.Windows.Forms.Label()
        Me.picAwayStripe2 = New System.Windows.Forms.Panel()
        Me.picHomeStripe2 = New System.Windows.Forms.Panel()
        Me.fraPanel10 = New System.Windows.Forms.Panel()
        Me.picGradient10 = New System.Windows.Forms.PictureBox()
        Me.labGCTime10 = New System.Windows.Forms.Label()
        Me.labGCScore10 = New System.Windows.Forms.Label()
        Me.labGCPlay10 = New System.Windows.Forms.Label()
        Me.fraPanel9 = New System.Windows.Forms.Panel()
        Me.labGCScore9 = New System.Windows.Forms.Label()
        Me.labGCPlay9 = New System.Windows.Forms.Label()
        Me.labGCTime9 = New System.Windows.Forms.Label()
        Me.picGradient9 = New System.Windows.Forms.PictureBox()
        Me.fraPanel7 = New System.Windows.Forms.Panel()
        Me.labGCScore7 = New System.Windows.Forms.Label()
        Me.labGCPlay7 = New System.Windows.Forms.Label()
        Me.labGCTime7 = New System.Windows.Forms.Label()
        Me.picGradient7 = New System.Windows.Forms.PictureBox()
        Me.fraPanel8 = New System.Windows.Forms.Panel()
        Me.labGCScore8 = New System.Windows.Forms.Label()
        Me.labGCPlay8 = New System.Windows.Forms.Label()
        Me.labGCTime8 = New System.Windows.Forms.Label()
        Me.picGradient8 = New System.Windows.Forms.PictureBox()
        Me.fraPanel5 = New System.Windows.Forms.Panel()
        Me.labGCScore5 = New System.Windows.Forms.Label()
        Me.labGCPlay5 = New System.Windows.Forms.Label()
        Me.labGCTime5 = New System.Windows.Forms.Label()
        Me.picGradient5 = New System.Windows.Forms.PictureBox()
        Me.fraPanel6 = New System.Windows.Forms.Panel()
        Me.labGCScore6 = New System.Windows.Forms.Label()
        Me.labGCPlay6 = New System.Windows.Forms.Label()
        Me.labGCTime6 = New System.Windows.Forms.Label()
        Me.picGradient6 = New System.Windows.Forms.PictureBox()
        Me.fraPanel2 = New System.Windows.Forms.Panel()
        Me.labGCScore2 = New System.Windows.Forms.Label()
        Me.labGCPlay2 = New System.Windows.Forms.Label()
        Me.labGCTime2 = New System.Windows.Forms.Label()
        Me.picGradient2 = New System.Windows.Forms.PictureBox()
        Me.fraPanel3 = New System.Windows.Forms.Panel()
        Me.labGCScore3 = New System.Windows.Forms.Label()
        Me.labGCPlay3 = New System.Windows.Forms.Label()
        Me.labGCTime3 = New System.Windows.Forms.Label()
        Me.picGradient3 = New System.Windows.Forms.PictureBox()
        Me.fraPanel4 = New System.Windows.Forms.Panel()
        Me.labGCScore4 = New System.Windows.Forms.Label()
        Me.labGCPlay4 = New System.Windows.Forms.Label()
        Me.labGCTime4 = New System.Windows.Forms.Label()
        Me.picGradient4 = New System.Windows.Forms.PictureBox()
        Me.fraPanel1 = New System.Windows.Forms.Panel()
        Me.labGCScore1 = New System.Windows.Forms.Label()
        Me.labGCPlay1 = New System.Windows.Forms.Label()
        Me.labGCTime0 = New System.Windows.Forms.Label()
        Me.picGradient1 = New System.Windows.Forms.PictureBox()
        Me.imgGCLogo = New System.Windows.Forms.PictureBox()
        Me.fraOptions = New System.Windows.Forms.Panel()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butExit = New System.Windows.Forms.Button()
        Me.chkHalf = New System.Windows.Forms.CheckBox()
        Me.chkPause = New System.Windows.Forms.CheckBox()
        Me.chkAutoSub = New System.Windows.Forms.CheckBox()
        Me.fraStrategy1 = New System.Windows.Forms.Panel()
        Me.picStratCover1 = New System.Windows.Forms.PictureBox()
        Me.cmbPressureSet1 = New System.Windows.Forms.ComboBox()
        Me.cmbDefSet1 = New System.Windows.Forms.ComboBox()
        Me.txtTransOff1 = New System.Windows.Forms.TextBox()
        Me.cmbOffFocus1 = New System.Windows.Forms.ComboBox()
        Me.labAwayHeader0 = New System.Windows.Forms.Label()
        Me.butCloseStrategy1 = New System.Windows.Forms.Button()
        Me.picTimeOutCover1 = New System.Windows.Forms.Panel()
        Me.cmbTarget1 = New System.Windows.Forms.ComboBox()
        Me.cmbApproach1 = New System.Windows.Forms.ComboBox()
        Me.butMotivate1 = New System.Windows.Forms.Button()
        Me.cmbChoosePlay1 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayer11 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayer21 = New System.Windows.Forms.ComboBox()
        Me.butStats1 = New System.Windows.Forms.Button()
        Me.butRatings1 = New System.Windows.Forms.Button()
        Me.VisitorRosterGrid = New System.Windows.Forms.DataGridView()
        Me.VisitorStatsGrid = New System.Windows.Forms.DataGridView()
        Me.imgEN10 = New System.Windows.Forms.PictureBox()
        Me.imgEN9 = New System.Windows.Forms.PictureBox()
        Me.imgEN8 = New System.Windows.Forms.PictureBox()
        Me.imgVSlider6 = New System.Windows.Forms.PictureBox()
        Me.imgEN7 = New System.Windows.Forms.PictureBox()
        Me.imgVSlider5 = New System.Windows.Forms.PictureBox()
        Me.imgEN6 = New System.Windows.Forms.PictureBox()
        Me.imgVSlider4 = New System.Windows.Forms.PictureBox()
        Me.labPFs10 = New System.Windows.Forms.Label()
        Me.imgVSlider3 = New System.Windows.Forms.PictureBox()
        Me.labPFs9 = New System.Windows.Forms.Label()
        Me.imgVSlider2 = New System.Windows.Forms.PictureBox()
        Me.labPFs8 = New System.Windows.Forms.Label()
        Me.imgVSlider1 = New System.Windows.Forms.PictureBox()
        Me.labPFs7 = New System.Windows.Forms.Label()
        Me.chkAwayDouble5 = New System.Windows.Forms.CheckBox()
        Me.labPFs6 = New System.Windows.Forms.Label()
        Me.cmbAwayDefender5 = New System.Windows.Forms.ComboBox()
        Me.labPlayerName10 = New System.Windows.Forms.Label()
        Me.labOppPlayer10 = New System.Windows.Forms.Label()
        Me.labPlayerName9 = New System.Windows.Forms.Label()
        Me.chkAwayDouble4 = New System.Windows.Forms.CheckBox()
        Me.labPlayerName8 = New System.Windows.Forms.Label()
        Me.cmbAwayDefender4 = New System.Windows.Forms.ComboBox()
        Me.labPlayerName7 = New System.Windows.Forms.Label()
        Me.labOppPlayer9 = New System.Windows.Forms.Label()
        Me.labPlayerName6 = New System.Windows.Forms.Label()
        Me.chkAwayDouble3 = New System.Windows.Forms.CheckBox()
        Me.imgPlayer10 = New System.Windows.Forms.PictureBox()
        Me.cmbAwayDefender3 = New System.Windows.Forms.ComboBox()
        Me.imgPlayer9 = New System.Windows.Forms.PictureBox()
        Me.labOppPlayer8 = New System.Windows.Forms.Label()
        Me.imgPlayer8 = New System.Windows.Forms.PictureBox()
        Me.chkAwayDouble2 = New System.Windows.Forms.CheckBox()
        Me.imgPlayer7 = New System.Windows.Forms.PictureBox()
        Me.cmbAwayDefender2 = New System.Windows.Forms.ComboBox()
        Me.imgPlayer6 = New System.Windows.Forms.PictureBox()
        Me.labOppPlayer7 = New System.Windows.Forms.Label()
        Me.chkAwayDouble1 = New System.Windows.Forms.CheckBox()
        Me.cmbAwayDefender1 = New System.Windows.Forms.ComboBox()
        Me.labOppPlayer6 = New System.Windows.Forms.Label()
        Me.chkFoul1 = New System.Windows.Forms.CheckBox()
        Me.chkLastShot1 = New System.Windows.Forms.CheckBox()
        Me.chk2For11 = New System.Windows.Forms.CheckBox()
        Me.chkShootThrees1 = New System.Windows.Forms.CheckBox()
        Me.txtDefIntensity1 = New System.Windows.Forms.TextBox()
        Me.txtFullCtD1 = New System.Windows.Forms.TextBox()
        Me.txtCrashDefReb1 = New System.Windows.Forms.TextBox()
        Me.txtCrashOffReb1 = New System.Windows.Forms.TextBox()
        Me.txtOffPace1 = New System.Windows.Forms.TextBox()
        Me.cmbOffSet1 = New System.Windows.Forms.ComboBox()
        Me.butOtherTeamStrategy1 = New System.Windows.Forms.Button()
        Me.labAwayPlay9 = New System.Windows.Forms.Label()
        Me.labAwayPlay8 = New System.Windows.Forms.Label()
        Me.labAwayPlay7 = New System.Windows.Forms.Label()
        Me.labAwayPlay6 = New System.Windows.Forms.Label()
        Me.labAwayPlay5 = New System.Windows.Forms.Label()
        Me.labAwayPlay4 = New System.Windows.Forms.Label()
        Me.labAwayPlay3 = New System.Windows.Forms.Label()
        Me.labAwayPlay2 = New System.Windows.Forms.Label()
        Me.labAwayPlay1 = New System.Windows.Forms.Label()
        Me.labAwayPlay0 = New System.Windows.Forms.Label()
        Me.fraStrategy0 = New System.Windows.Forms.Panel()
        Me.picStratCover0 = New System.Windows.Forms.PictureBox()
        Me.cmbPressureSet0 = New System.Windows.Forms.ComboBox()
        Me.cmbDefSet0 = New System.Windows.Forms.ComboBox()
        Me.txtTransOff0 = New System.Windows.Forms.TextBox()
        Me.cmbOffFocus0 = New System.Windows.Forms.ComboBox()
        Me.picTimeOutCover0 = New System.Windows.Forms.Panel()
        Me.cmbTarget0 = New System.Windows.Forms.ComboBox()
        Me.cmbApproach0 = New System.Windows.Forms.ComboBox()
        Me.butMotivate0 = New System.Windows.Forms.Button()
        Me.cmbPlayer20 = New System.Windows.Forms.ComboBox()
        Me.cmbPlayer10 = New System.Windows.Forms.ComboBox()
        Me.cmbChoosePlay0 = New System.Windows.Forms.ComboBox()
        Me.butCloseStrategy0 = New System.Windows.Forms.Button()
        Me.butStats0 = New System.Windows.Forms.Button()
        Me.butRatings0 = New System.Windows.Forms.Button()
        Me.HomeRosterGrid = New System.Windows.Forms.DataGridView()
        Me.HomeStatsGrid = New System.Windows.Forms.DataGridView()
        Me.imgEN5 = New System.Windows.Forms.PictureBox()
        Me.imgEN4 = New System.Windows.Forms.PictureBox()
        Me.imgEN3 = New System.Windows.Forms.PictureBox()
        Me.imgEN2 = New System.Windows.Forms.PictureBox()
        Me.imgEN1 = New System.Windows.Forms.PictureBox()
        Me.labPFs5 = New System.Windows.Forms.Label()
        Me.labPFs4 = New System.Windows.Forms.Label()
        Me.labPFs3 = New System.Windows.Forms.Label()
        Me.labPFs2 = New System.Windows.Forms.Label()
        Me.labPFs1 = New System.Windows.Forms.Label()
        Me.imgHSlider6 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName5 = New System.Windows.Forms.Label()
        Me.labPlayerName4 = New System.Windows.Forms.Label()
        Me.imgHSlider5 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName3 = New System.Windows.Forms.Label()
        Me.labPlayerName2 = New System.Windows.Forms.Label()
        Me.imgHSlider4 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName1 = New System.Windows.Forms.Label()
        Me.imgPlayer5 = New System.Windows.Forms.PictureBox()
        Me.imgHSlider3 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer4 = New System.Windows.Forms.PictureBox()
        Me.imgHSlider2 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer3 = New System.Windows.Forms.PictureBox()
        Me.imgHSlider1 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer2 = New System.Windows.Forms.PictureBox()
        Me.chkHomeDouble5 = New System.Windows.Forms.CheckBox()
        Me.imgPlayer1 = New System.Windows.Forms.PictureBox()
        Me.cmbHomeDefender5 = New System.Windows.Forms.ComboBox()
        Me.labOppPlayer5 = New System.Windows.Forms.Label()
        Me.chkHomeDouble4 = New System.Windows.Forms.CheckBox()
        Me.cmbHomeDefender4 = New System.Windows.Forms.ComboBox()
        Me.labOppPlayer4 = New System.Windows.Forms.Label()
        Me.chkHomeDouble3 = New System.Windows.Forms.CheckBox()
        Me.cmbHomeDefender3 = New System.Windows.Forms.ComboBox()
        Me.labOppPlayer3 = New System.Windows.Forms.Label()
        Me.chkHomeDouble2 = New System.Windows.Forms.CheckBox()
        Me.cmbHomeDefender2 = New System.Windows.Forms.ComboBox()
        Me.labOppPlayer2 = New System.Windows.Forms.Label()
        Me.chkHomeDouble1 = New System.Windows.Forms.CheckBox()
        Me.cmbHomeDefender1 = New System.Windows.Forms.ComboBox()
        Me.labOppPlayer1 = New System.Windows.Forms.Label()
        Me.chkFoul0 = New System.Windows.Forms.CheckBox()
        Me.chkLastShot0 = New System.Windows.Forms.CheckBox()
        Me.chk2For10 = New System.Windows.Forms.CheckBox()
        Me.chkShootThrees0 = New System.Windows.Forms.CheckBox()
        Me.txtDefIntensity0 = New System.Windows.Forms.TextBox()
        Me.txtFullCtD0 = New System.Windows.Forms.TextBox()
        Me.txtCrashDefReb0 = New System.Windows.Forms.TextBox()
        Me.txtCrashOffReb0 = New System.Windows.Forms.TextBox()
        Me.txtOffPace0 = New System.Windows.Forms.TextBox()
        Me.cmbOffSet0 = New System.Windows.Forms.ComboBox()
        Me.butOtherTeamStrategy0 = New System.Windows.Forms.Button()
        Me.labHomeHeader0 = New System.Windows.Forms.Label()
        Me.labHomePlay9 = New System.Windows.Forms.Label()
        Me.labHomePlay8 = New System.Windows.Forms.Label()
        Me.labHomePlay7 = New System.Windows.Forms.Label()
        Me.labHomePlay6 = New System.Windows.Forms.Label()
        Me.labHomePlay5 = New System.Windows.Forms.Label()
        Me.labHomePlay4 = New System.Windows.Forms.Label()
        Me.labHomePlay3 = New System.Windows.Forms.Label()
        Me.labHomePlay2 = New System.Windows.Forms.Label()
        Me.labHomePlay1 = New System.Windows.Forms.Label()
        Me.labHomePlay0 = New System.Windows.Forms.Label()
        Me.picMadeShot = New System.Windows.Forms.PictureBox()
        Me.picMissedShot = New System.Windows.Forms.PictureBox()
        Me.labGCTime1 = New System.Windows.Forms.Label()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgPopupLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_travel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_timeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_offfoul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_tech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_kicked, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_deffoul, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_dead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef_10sec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPopUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCourt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModAwayStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModHomeStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGradient1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGCLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStratCover1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorRosterGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVSlider6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVSlider5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVSlider4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVSlider3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVSlider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVSlider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStratCover0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeRosterGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHSlider6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHSlider5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHSlider4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHSlider3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHSlider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHSlider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMadeShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMissedShot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMomentum.SuspendLayout()
        Me.imgCourt.SuspendLayout()
        Me.picHomeStripe1.SuspendLayout()
        Me.picAwayStripe1.SuspendLayout()
        Me.picAwayStripe2.SuspendLayout()
        Me.picHomeStripe2.SuspendLayout()
        Me.fraPanel10.SuspendLayout()
        Me.fraPanel9.SuspendLayout()
        Me.fraPanel7.SuspendLayout()
        Me.fraPanel8.SuspendLayout()
        Me.fraPanel5.SuspendLayout()
        Me.fraPanel6.SuspendLayout()
        Me.fraPanel2.SuspendLayout()
        Me.fraPanel3.SuspendLayout()
        Me.fraPanel4.SuspendLayout()
        Me.fraPanel1.SuspendLayout()
        Me.fraOptions.SuspendLayout()
        Me.fraStrategy1.SuspendLayout()
        Me.picTimeOutCover1.SuspendLayout()
        Me.fraStrategy0.SuspendLayout()
        Me.picTimeOutCover0.SuspendLayout()
        Me.SuspendLayout()
        '
        'TickerTimer
        '
        Me.TickerTimer.Interval = 5000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'HalfTimer
        '
        Me.HalfTimer.Interval = 1000
        '
        'PopupTimer
        '
        Me.PopupTimer.Interval = 2000
        '
        'HomeRosterSource
        '
        '
        'HomeStatsSource
        '
        '
        'AwayRosterSource
        '
        '
        'AwayStatsSource
        '
        '
        'HomeSource
        '
        '
        'AwaySource
        '
        '
        'labPlay0
        '
        Me.labPlay0.Location = New System.Drawing.Point(760, 670)
        Me.labPlay0.Name = "labPlay0"
        Me.labPlay0.Size = New System.Drawing.Size(230, 16)
        Me.labPlay0.Text = ""
        '
        'labPlay1
        '
        Me.labPlay1.Location = New System.Drawing.Point(10, 670)
        Me.labPlay1.Name = "labPlay1"
        Me.labPlay1.Size = New System.Drawing.Size(230, 16)
        Me.labPlay1.Text = ""
        '
        'imgPopupLogo
        '
        Me.imgPopupLogo.Location = New System.Drawing.Point(276, 284)
        Me.imgPopupLogo.Name = "imgPopupLogo"
        Me.imgPopupLogo.Size = New System.Drawing.Size(32, 32)
        Me.imgPopupLogo.Visible = False
        Me.imgPopupLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'labPopUp1
        '
        Me.labPopUp1.Location = New System.Drawing.Point(312, 292)
        Me.labPopUp1.Name = "labPopUp1"
        Me.labPopUp1.Size = New System.Drawing.Size(415, 20)
        Me.labPopUp1.Visible = False
        Me.labPopUp1.BackColor = System.Drawing.Color.Navy
        Me.labPopUp1.ForeColor = System.Drawing.Color.White
        Me.labPopUp1.Text = ""
        '
        'imgRef_travel
        '
        Me.imgRef_travel.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_travel.Name = "imgRef_travel"
        Me.imgRef_travel.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_travel.Visible = False
        '
        'imgRef_timeout
        '
        Me.imgRef_timeout.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_timeout.Name = "imgRef_timeout"
        Me.imgRef_timeout.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_timeout.Visible = False
        '
        'imgRef_offfoul
        '
        Me.imgRef_offfoul.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_offfoul.Name = "imgRef_offfoul"
        Me.imgRef_offfoul.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_offfoul.Visible = False
        '
        'imgRef_tech
        '
        Me.imgRef_tech.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_tech.Name = "imgRef_tech"
        Me.imgRef_tech.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_tech.Visible = False
        '
        'imgRef_kicked
        '
        Me.imgRef_kicked.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_kicked.Name = "imgRef_kicked"
        Me.imgRef_kicked.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_kicked.Visible = False
        '
        'imgRef_deffoul
        '
        Me.imgRef_deffoul.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_deffoul.Name = "imgRef_deffoul"
        Me.imgRef_deffoul.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_deffoul.Visible = False
        '
        'imgRef_dead
        '
        Me.imgRef_dead.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_dead.Name = "imgRef_dead"
        Me.imgRef_dead.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_dead.Visible = False
        '
        'imgRef_10sec
        '
        Me.imgRef_10sec.Location = New System.Drawing.Point(0, 0)
        Me.imgRef_10sec.Name = "imgRef_10sec"
        Me.imgRef_10sec.Size = New System.Drawing.Size(50, 70)
        Me.imgRef_10sec.Visible = False
        '
        'imgRef
        '
        Me.imgRef.Location = New System.Drawing.Point(690, 40)
        Me.imgRef.Name = "imgRef"
        Me.imgRef.Size = New System.Drawing.Size(50, 70)
        Me.imgRef.Visible = False
        '
        'fraMomentum
        '
        Me.fraMomentum.Controls.Add(Me.picMo)
        Me.fraMomentum.Controls.Add(Me.imgMo)
        Me.fraMomentum.Location = New System.Drawing.Point(250, 8)
        Me.fraMomentum.Name = "fraMomentum"
        Me.fraMomentum.Size = New System.Drawing.Size(500, 18)
        '
        'picMo
        '
        Me.picMo.Location = New System.Drawing.Point(0, 0)
        Me.picMo.Name = "picMo"
        Me.picMo.Size = New System.Drawing.Size(500, 18)
        Me.picMo.BackColor = System.Drawing.Color.DarkGray
        '
        'imgMo
        '
        Me.imgMo.Location = New System.Drawing.Point(245, 0)
        Me.imgMo.Name = "imgMo"
        Me.imgMo.Size = New System.Drawing.Size(10, 18)
        Me.imgMo.BackColor = System.Drawing.Color.Gold
        '
        'txtInPlay
        '
        Me.txtInPlay.Location = New System.Drawing.Point(0, 0)
        Me.txtInPlay.Name = "txtInPlay"
        Me.txtInPlay.Size = New System.Drawing.Size(20, 20)
        Me.txtInPlay.Visible = False
        '
        'imgAway
        '
        Me.imgAway.Location = New System.Drawing.Point(380, 120)
        Me.imgAway.Name = "imgAway"
        Me.imgAway.Size = New System.Drawing.Size(12, 12)
        Me.imgAway.Visible = False
        Me.imgAway.BackColor = System.Drawing.Color.Navy
        '
        'imgPopUp
        '
        Me.imgPopUp.Location = New System.Drawing.Point(271, 280)
        Me.imgPopUp.Name = "imgPopUp"
        Me.imgPopUp.Size = New System.Drawing.Size(460, 40)
        Me.imgPopUp.Visible = False
        Me.imgPopUp.BackColor = System.Drawing.Color.Navy
        '
        'imgCourt
        '
        Me.imgCourt.Controls.Add(Me.imgAway)
        Me.imgCourt.Controls.Add(Me.imgHome)
        Me.imgCourt.Controls.Add(Me.picMadeShot)
        Me.imgCourt.Controls.Add(Me.picMissedShot)
        Me.imgCourt.Location = New System.Drawing.Point(250, 30)
        Me.imgCourt.Name = "imgCourt"
        Me.imgCourt.Size = New System.Drawing.Size(500, 280)
        Me.imgCourt.BackColor = System.Drawing.Color.Peru
        '
        'imgHome
        '
        Me.imgHome.Location = New System.Drawing.Point(100, 120)
        Me.imgHome.Name = "imgHome"
        Me.imgHome.Size = New System.Drawing.Size(12, 12)
        Me.imgHome.Visible = False
        Me.imgHome.BackColor = System.Drawing.Color.White
        '
        'ModAwayStatsGrid
        '
        Me.ModAwayStatsGrid.Location = New System.Drawing.Point(10, 32)
        Me.ModAwayStatsGrid.Name = "ModAwayStatsGrid"
        Me.ModAwayStatsGrid.Size = New System.Drawing.Size(230, 200)
        Me.ModAwayStatsGrid.AllowUserToAddRows = False
        Me.ModAwayStatsGrid.ReadOnly = True
        Me.ModAwayStatsGrid.RowHeadersVisible = False
        Me.ModAwayStatsGrid.ColumnCount = 12
        Me.ModAwayStatsGrid.Columns(0).HeaderText = "#"
        Me.ModAwayStatsGrid.Columns(0).Width = 22
        Me.ModAwayStatsGrid.Columns(1).HeaderText = "PLAYER"
        Me.ModAwayStatsGrid.Columns(1).Width = 70
        Me.ModAwayStatsGrid.Columns(2).HeaderText = "PTS"
        Me.ModAwayStatsGrid.Columns(2).Width = 24
        Me.ModAwayStatsGrid.Columns(3).HeaderText = "AST"
        Me.ModAwayStatsGrid.Columns(3).Width = 24
        Me.ModAwayStatsGrid.Columns(4).HeaderText = "OR"
        Me.ModAwayStatsGrid.Columns(4).Width = 20
        Me.ModAwayStatsGrid.Columns(5).HeaderText = "REB"
        Me.ModAwayStatsGrid.Columns(5).Width = 24
        Me.ModAwayStatsGrid.Columns(6).HeaderText = "STL"
        Me.ModAwayStatsGrid.Columns(6).Width = 24
        Me.ModAwayStatsGrid.Columns(7).HeaderText = "BLK"
        Me.ModAwayStatsGrid.Columns(7).Width = 24
        Me.ModAwayStatsGrid.Columns(8).HeaderText = "TO"
        Me.ModAwayStatsGrid.Columns(8).Width = 20
        Me.ModAwayStatsGrid.Columns(9).HeaderText = "PF"
        Me.ModAwayStatsGrid.Columns(9).Width = 20
        Me.ModAwayStatsGrid.Columns(10).HeaderText = "EN"
        Me.ModAwayStatsGrid.Columns(10).Width = 24
        Me.ModAwayStatsGrid.Columns(11).HeaderText = "FG"
        Me.ModAwayStatsGrid.Columns(11).Width = 34
        Me.ModAwayStatsGrid.Rows.Add(5)
        '
        'labAwayStats
        '
        Me.labAwayStats.Location = New System.Drawing.Point(10, 10)
        Me.labAwayStats.Name = "labAwayStats"
        Me.labAwayStats.Size = New System.Drawing.Size(230, 18)
        Me.labAwayStats.ForeColor = System.Drawing.Color.White
        Me.labAwayStats.Text = "VISITOR"
        '
        'ModHomeStatsGrid
        '
        Me.ModHomeStatsGrid.Location = New System.Drawing.Point(760, 32)
        Me.ModHomeStatsGrid.Name = "ModHomeStatsGrid"
        Me.ModHomeStatsGrid.Size = New System.Drawing.Size(230, 200)
        Me.ModHomeStatsGrid.AllowUserToAddRows = False
        Me.ModHomeStatsGrid.ReadOnly = True
        Me.ModHomeStatsGrid.RowHeadersVisible = False
        Me.ModHomeStatsGrid.ColumnCount = 12
        Me.ModHomeStatsGrid.Columns(0).HeaderText = "#"
        Me.ModHomeStatsGrid.Columns(0).Width = 22
        Me.ModHomeStatsGrid.Columns(1).HeaderText = "PLAYER"
        Me.ModHomeStatsGrid.Columns(1).Width = 70
        Me.ModHomeStatsGrid.Columns(2).HeaderText = "PTS"
        Me.ModHomeStatsGrid.Columns(2).Width = 24
        Me.ModHomeStatsGrid.Columns(3).HeaderText = "AST"
        Me.ModHomeStatsGrid.Columns(3).Width = 24
        Me.ModHomeStatsGrid.Columns(4).HeaderText = "OR"
        Me.ModHomeStatsGrid.Columns(4).Width = 20
        Me.ModHomeStatsGrid.Columns(5).HeaderText = "REB"
        Me.ModHomeStatsGrid.Columns(5).Width = 24
        Me.ModHomeStatsGrid.Columns(6).HeaderText = "STL"
        Me.ModHomeStatsGrid.Columns(6).Width = 24
        Me.ModHomeStatsGrid.Columns(7).HeaderText = "BLK"
        Me.ModHomeStatsGrid.Columns(7).Width = 24
        Me.ModHomeStatsGrid.Columns(8).HeaderText = "TO"
        Me.ModHomeStatsGrid.Columns(8).Width = 20
        Me.ModHomeStatsGrid.Columns(9).HeaderText = "PF"
        Me.ModHomeStatsGrid.Columns(9).Width = 20
        Me.ModHomeStatsGrid.Columns(10).HeaderText = "EN"
        Me.ModHomeStatsGrid.Columns(10).Width = 24
        Me.ModHomeStatsGrid.Columns(11).HeaderText = "FG"
        Me.ModHomeStatsGrid.Columns(11).Width = 34
        Me.ModHomeStatsGrid.Rows.Add(5)
        '
        'labHomeStats
        '
        Me.labHomeStats.Location = New System.Drawing.Point(760, 10)
        Me.labHomeStats.Name = "labHomeStats"
        Me.labHomeStats.Size = New System.Drawing.Size(230, 18)
        Me.labHomeStats.ForeColor = System.Drawing.Color.White
        Me.labHomeStats.Text = "HOME"
        '
        'labFouls1
        '
        Me.labFouls1.Location = New System.Drawing.Point(130, 488)
        Me.labFouls1.Name = "labFouls1"
        Me.labFouls1.Size = New System.Drawing.Size(100, 18)
        Me.labFouls1.ForeColor = System.Drawing.Color.White
        Me.labFouls1.Text = ""
        '
        'labFouls0
        '
        Me.labFouls0.Location = New System.Drawing.Point(880, 488)
        Me.labFouls0.Name = "labFouls0"
        Me.labFouls0.Size = New System.Drawing.Size(100, 18)
        Me.labFouls0.ForeColor = System.Drawing.Color.White
        Me.labFouls0.Text = ""
        '
        'lab3PPct1
        '
        Me.lab3PPct1.Location = New System.Drawing.Point(130, 468)
        Me.lab3PPct1.Name = "lab3PPct1"
        Me.lab3PPct1.Size = New System.Drawing.Size(100, 18)
        Me.lab3PPct1.ForeColor = System.Drawing.Color.White
        Me.lab3PPct1.Text = ""
        '
        'lab3P1
        '
        Me.lab3P1.Location = New System.Drawing.Point(130, 448)
        Me.lab3P1.Name = "lab3P1"
        Me.lab3P1.Size = New System.Drawing.Size(100, 18)
        Me.lab3P1.ForeColor = System.Drawing.Color.White
        Me.lab3P1.Text = ""
        '
        'labFTPct1
        '
        Me.labFTPct1.Location = New System.Drawing.Point(130, 428)
        Me.labFTPct1.Name = "labFTPct1"
        Me.labFTPct1.Size = New System.Drawing.Size(100, 18)
        Me.labFTPct1.ForeColor = System.Drawing.Color.White
        Me.labFTPct1.Text = ""
        '
        'labFT1
        '
        Me.labFT1.Location = New System.Drawing.Point(130, 408)
        Me.labFT1.Name = "labFT1"
        Me.labFT1.Size = New System.Drawing.Size(100, 18)
        Me.labFT1.ForeColor = System.Drawing.Color.White
        Me.labFT1.Text = ""
        '
        'labFGPct1
        '
        Me.labFGPct1.Location = New System.Drawing.Point(130, 388)
        Me.labFGPct1.Name = "labFGPct1"
        Me.labFGPct1.Size = New System.Drawing.Size(100, 18)
        Me.labFGPct1.ForeColor = System.Drawing.Color.White
        Me.labFGPct1.Text = ""
        '
        'labFG1
        '
        Me.labFG1.Location = New System.Drawing.Point(130, 368)
        Me.labFG1.Name = "labFG1"
        Me.labFG1.Size = New System.Drawing.Size(100, 18)
        Me.labFG1.ForeColor = System.Drawing.Color.White
        Me.labFG1.Text = ""
        '
        'labTurnovers1
        '
        Me.labTurnovers1.Location = New System.Drawing.Point(130, 348)
        Me.labTurnovers1.Name = "labTurnovers1"
        Me.labTurnovers1.Size = New System.Drawing.Size(100, 18)
        Me.labTurnovers1.ForeColor = System.Drawing.Color.White
        Me.labTurnovers1.Text = ""
        '
        'labSteals1
        '
        Me.labSteals1.Location = New System.Drawing.Point(130, 328)
        Me.labSteals1.Name = "labSteals1"
        Me.labSteals1.Size = New System.Drawing.Size(100, 18)
        Me.labSteals1.ForeColor = System.Drawing.Color.White
        Me.labSteals1.Text = ""
        '
        'labBlocks1
        '
        Me.labBlocks1.Location = New System.Drawing.Point(130, 308)
        Me.labBlocks1.Name = "labBlocks1"
        Me.labBlocks1.Size = New System.Drawing.Size(100, 18)
        Me.labBlocks1.ForeColor = System.Drawing.Color.White
        Me.labBlocks1.Text = ""
        '
        'labRebs1
        '
        Me.labRebs1.Location = New System.Drawing.Point(130, 288)
        Me.labRebs1.Name = "labRebs1"
        Me.labRebs1.Size = New System.Drawing.Size(100, 18)
        Me.labRebs1.ForeColor = System.Drawing.Color.White
        Me.labRebs1.Text = ""
        '
        'labOffRebs1
        '
        Me.labOffRebs1.Location = New System.Drawing.Point(130, 268)
        Me.labOffRebs1.Name = "labOffRebs1"
        Me.labOffRebs1.Size = New System.Drawing.Size(100, 18)
        Me.labOffRebs1.ForeColor = System.Drawing.Color.White
        Me.labOffRebs1.Text = ""
        '
        'lab3PPct0
        '
        Me.lab3PPct0.Location = New System.Drawing.Point(880, 468)
        Me.lab3PPct0.Name = "lab3PPct0"
        Me.lab3PPct0.Size = New System.Drawing.Size(100, 18)
        Me.lab3PPct0.ForeColor = System.Drawing.Color.White
        Me.lab3PPct0.Text = ""
        '
        'lab3P0
        '
        Me.lab3P0.Location = New System.Drawing.Point(880, 448)
        Me.lab3P0.Name = "lab3P0"
        Me.lab3P0.Size = New System.Drawing.Size(100, 18)
        Me.lab3P0.ForeColor = System.Drawing.Color.White
        Me.lab3P0.Text = ""
        '
        'labFTPct0
        '
        Me.labFTPct0.Location = New System.Drawing.Point(880, 428)
        Me.labFTPct0.Name = "labFTPct0"
        Me.labFTPct0.Size = New System.Drawing.Size(100, 18)
        Me.labFTPct0.ForeColor = System.Drawing.Color.White
        Me.labFTPct0.Text = ""
        '
        'labFT0
        '
        Me.labFT0.Location = New System.Drawing.Point(880, 408)
        Me.labFT0.Name = "labFT0"
        Me.labFT0.Size = New System.Drawing.Size(100, 18)
        Me.labFT0.ForeColor = System.Drawing.Color.White
        Me.labFT0.Text = ""
        '
        'labFGPct0
        '
        Me.labFGPct0.Location = New System.Drawing.Point(880, 388)
        Me.labFGPct0.Name = "labFGPct0"
        Me.labFGPct0.Size = New System.Drawing.Size(100, 18)
        Me.labFGPct0.ForeColor = System.Drawing.Color.White
        Me.labFGPct0.Text = ""
        '
        'labFG0
        '
        Me.labFG0.Location = New System.Drawing.Point(880, 368)
        Me.labFG0.Name = "labFG0"
        Me.labFG0.Size = New System.Drawing.Size(100, 18)
        Me.labFG0.ForeColor = System.Drawing.Color.White
        Me.labFG0.Text = ""
        '
        'labTurnovers0
        '
        Me.labTurnovers0.Location = New System.Drawing.Point(880, 348)
        Me.labTurnovers0.Name = "labTurnovers0"
        Me.labTurnovers0.Size = New System.Drawing.Size(100, 18)
        Me.labTurnovers0.ForeColor = System.Drawing.Color.White
        Me.labTurnovers0.Text = ""
        '
        'labSteals0
        '
        Me.labSteals0.Location = New System.Drawing.Point(880, 328)
        Me.labSteals0.Name = "labSteals0"
        Me.labSteals0.Size = New System.Drawing.Size(100, 18)
        Me.labSteals0.ForeColor = System.Drawing.Color.White
        Me.labSteals0.Text = ""
        '
        'labBlocks0
        '
        Me.labBlocks0.Location = New System.Drawing.Point(880, 308)
        Me.labBlocks0.Name = "labBlocks0"
        Me.labBlocks0.Size = New System.Drawing.Size(100, 18)
        Me.labBlocks0.ForeColor = System.Drawing.Color.White
        Me.labBlocks0.Text = ""
        '
        'labRebs0
        '
        Me.labRebs0.Location = New System.Drawing.Point(880, 288)
        Me.labRebs0.Name = "labRebs0"
        Me.labRebs0.Size = New System.Drawing.Size(100, 18)
        Me.labRebs0.ForeColor = System.Drawing.Color.White
        Me.labRebs0.Text = ""
        '
        'labOffRebs0
        '
        Me.labOffRebs0.Location = New System.Drawing.Point(880, 268)
        Me.labOffRebs0.Name = "labOffRebs0"
        Me.labOffRebs0.Size = New System.Drawing.Size(100, 18)
        Me.labOffRebs0.ForeColor = System.Drawing.Color.White
        Me.labOffRebs0.Text = ""
        '
        'txtPBP
        '
        Me.txtPBP.Location = New System.Drawing.Point(250, 315)
        Me.txtPBP.Name = "txtPBP"
        Me.txtPBP.Size = New System.Drawing.Size(500, 60)
        Me.txtPBP.Multiline = True
        Me.txtPBP.ReadOnly = True
        Me.txtPBP.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'picHomeStripe1
        '
        Me.picHomeStripe1.Location = New System.Drawing.Point(760, 28)
        Me.picHomeStripe1.Name = "picHomeStripe1"
        Me.picHomeStripe1.Size = New System.Drawing.Size(230, 4)
        '
        'picAwayStripe1
        '
        Me.picAwayStripe1.Location = New System.Drawing.Point(10, 28)
        Me.picAwayStripe1.Name = "picAwayStripe1"
        Me.picAwayStripe1.Size = New System.Drawing.Size(230, 4)
        '
        'labTeam1
        '
        Me.labTeam1.Location = New System.Drawing.Point(10, 245)
        Me.labTeam1.Name = "labTeam1"
        Me.labTeam1.Size = New System.Drawing.Size(230, 18)
        Me.labTeam1.ForeColor = System.Drawing.Color.White
        Me.labTeam1.Text = ""
        '
        'labTeam0
        '
        Me.labTeam0.Location = New System.Drawing.Point(760, 245)
        Me.labTeam0.Name = "labTeam0"
        Me.labTeam0.Size = New System.Drawing.Size(230, 18)
        Me.labTeam0.ForeColor = System.Drawing.Color.White
        Me.labTeam0.Text = ""
        '
        'picAwayStripe2
        '
        Me.picAwayStripe2.Location = New System.Drawing.Point(10, 232)
        Me.picAwayStripe2.Name = "picAwayStripe2"
        Me.picAwayStripe2.Size = New System.Drawing.Size(230, 4)
        '
        'picHomeStripe2
        '
        Me.picHomeStripe2.Location = New System.Drawing.Point(760, 232)
        Me.picHomeStripe2.Name = "picHomeStripe2"
        Me.picHomeStripe2.Size = New System.Drawing.Size(230, 4)
        '
        'fraPanel10
        '
        Me.fraPanel10.Controls.Add(Me.picGradient10)
        Me.fraPanel10.Controls.Add(Me.labGCTime10)
        Me.fraPanel10.Controls.Add(Me.labGCScore10)
        Me.fraPanel10.Controls.Add(Me.labGCPlay10)
        Me.fraPanel10.Location = New System.Drawing.Point(250, 650)
        Me.fraPanel10.Name = "fraPanel10"
        Me.fraPanel10.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel10.BackColor = System.Drawing.Color.DimGray
        '
        'picGradient10
        '
        Me.picGradient10.Location = New System.Drawing.Point(0, 0)
        Me.picGradient10.Name = "picGradient10"
        Me.picGradient10.Size = New System.Drawing.Size(500, 26)
        '
        'labGCTime10
        '
        Me.labGCTime10.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime10.Name = "labGCTime10"
        Me.labGCTime10.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime10.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime10.ForeColor = System.Drawing.Color.White
        Me.labGCTime10.Text = ""
        '
        'labGCScore10
        '
        Me.labGCScore10.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore10.Name = "labGCScore10"
        Me.labGCScore10.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore10.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore10.ForeColor = System.Drawing.Color.White
        Me.labGCScore10.Text = ""
        '
        'labGCPlay10
        '
        Me.labGCPlay10.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay10.Name = "labGCPlay10"
        Me.labGCPlay10.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay10.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay10.ForeColor = System.Drawing.Color.White
        Me.labGCPlay10.Text = ""
        '
        'fraPanel9
        '
        Me.fraPanel9.Controls.Add(Me.labGCScore9)
        Me.fraPanel9.Controls.Add(Me.labGCPlay9)
        Me.fraPanel9.Controls.Add(Me.labGCTime9)
        Me.fraPanel9.Controls.Add(Me.picGradient9)
        Me.fraPanel9.Location = New System.Drawing.Point(250, 622)
        Me.fraPanel9.Name = "fraPanel9"
        Me.fraPanel9.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel9.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore9
        '
        Me.labGCScore9.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore9.Name = "labGCScore9"
        Me.labGCScore9.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore9.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore9.ForeColor = System.Drawing.Color.White
        Me.labGCScore9.Text = ""
        '
        'labGCPlay9
        '
        Me.labGCPlay9.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay9.Name = "labGCPlay9"
        Me.labGCPlay9.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay9.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay9.ForeColor = System.Drawing.Color.White
        Me.labGCPlay9.Text = ""
        '
        'labGCTime9
        '
        Me.labGCTime9.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime9.Name = "labGCTime9"
        Me.labGCTime9.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime9.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime9.ForeColor = System.Drawing.Color.White
        Me.labGCTime9.Text = ""
        '
        'picGradient9
        '
        Me.picGradient9.Location = New System.Drawing.Point(0, 0)
        Me.picGradient9.Name = "picGradient9"
        Me.picGradient9.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel7
        '
        Me.fraPanel7.Controls.Add(Me.labGCScore7)
        Me.fraPanel7.Controls.Add(Me.labGCPlay7)
        Me.fraPanel7.Controls.Add(Me.labGCTime7)
        Me.fraPanel7.Controls.Add(Me.picGradient7)
        Me.fraPanel7.Location = New System.Drawing.Point(250, 566)
        Me.fraPanel7.Name = "fraPanel7"
        Me.fraPanel7.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel7.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore7
        '
        Me.labGCScore7.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore7.Name = "labGCScore7"
        Me.labGCScore7.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore7.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore7.ForeColor = System.Drawing.Color.White
        Me.labGCScore7.Text = ""
        '
        'labGCPlay7
        '
        Me.labGCPlay7.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay7.Name = "labGCPlay7"
        Me.labGCPlay7.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay7.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay7.ForeColor = System.Drawing.Color.White
        Me.labGCPlay7.Text = ""
        '
        'labGCTime7
        '
        Me.labGCTime7.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime7.Name = "labGCTime7"
        Me.labGCTime7.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime7.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime7.ForeColor = System.Drawing.Color.White
        Me.labGCTime7.Text = ""
        '
        'picGradient7
        '
        Me.picGradient7.Location = New System.Drawing.Point(0, 0)
        Me.picGradient7.Name = "picGradient7"
        Me.picGradient7.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel8
        '
        Me.fraPanel8.Controls.Add(Me.labGCScore8)
        Me.fraPanel8.Controls.Add(Me.labGCPlay8)
        Me.fraPanel8.Controls.Add(Me.labGCTime8)
        Me.fraPanel8.Controls.Add(Me.picGradient8)
        Me.fraPanel8.Location = New System.Drawing.Point(250, 594)
        Me.fraPanel8.Name = "fraPanel8"
        Me.fraPanel8.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel8.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore8
        '
        Me.labGCScore8.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore8.Name = "labGCScore8"
        Me.labGCScore8.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore8.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore8.ForeColor = System.Drawing.Color.White
        Me.labGCScore8.Text = ""
        '
        'labGCPlay8
        '
        Me.labGCPlay8.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay8.Name = "labGCPlay8"
        Me.labGCPlay8.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay8.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay8.ForeColor = System.Drawing.Color.White
        Me.labGCPlay8.Text = ""
        '
        'labGCTime8
        '
        Me.labGCTime8.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime8.Name = "labGCTime8"
        Me.labGCTime8.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime8.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime8.ForeColor = System.Drawing.Color.White
        Me.labGCTime8.Text = ""
        '
        'picGradient8
        '
        Me.picGradient8.Location = New System.Drawing.Point(0, 0)
        Me.picGradient8.Name = "picGradient8"
        Me.picGradient8.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel5
        '
        Me.fraPanel5.Controls.Add(Me.labGCScore5)
        Me.fraPanel5.Controls.Add(Me.labGCPlay5)
        Me.fraPanel5.Controls.Add(Me.labGCTime5)
        Me.fraPanel5.Controls.Add(Me.picGradient5)
        Me.fraPanel5.Location = New System.Drawing.Point(250, 510)
        Me.fraPanel5.Name = "fraPanel5"
        Me.fraPanel5.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel5.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore5
        '
        Me.labGCScore5.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore5.Name = "labGCScore5"
        Me.labGCScore5.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore5.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore5.ForeColor = System.Drawing.Color.White
        Me.labGCScore5.Text = ""
        '
        'labGCPlay5
        '
        Me.labGCPlay5.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay5.Name = "labGCPlay5"
        Me.labGCPlay5.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay5.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay5.ForeColor = System.Drawing.Color.White
        Me.labGCPlay5.Text = ""
        '
        'labGCTime5
        '
        Me.labGCTime5.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime5.Name = "labGCTime5"
        Me.labGCTime5.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime5.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime5.ForeColor = System.Drawing.Color.White
        Me.labGCTime5.Text = ""
        '
        'picGradient5
        '
        Me.picGradient5.Location = New System.Drawing.Point(0, 0)
        Me.picGradient5.Name = "picGradient5"
        Me.picGradient5.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel6
        '
        Me.fraPanel6.Controls.Add(Me.labGCScore6)
        Me.fraPanel6.Controls.Add(Me.labGCPlay6)
        Me.fraPanel6.Controls.Add(Me.labGCTime6)
        Me.fraPanel6.Controls.Add(Me.picGradient6)
        Me.fraPanel6.Location = New System.Drawing.Point(250, 538)
        Me.fraPanel6.Name = "fraPanel6"
        Me.fraPanel6.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel6.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore6
        '
        Me.labGCScore6.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore6.Name = "labGCScore6"
        Me.labGCScore6.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore6.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore6.ForeColor = System.Drawing.Color.White
        Me.labGCScore6.Text = ""
        '
        'labGCPlay6
        '
        Me.labGCPlay6.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay6.Name = "labGCPlay6"
        Me.labGCPlay6.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay6.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay6.ForeColor = System.Drawing.Color.White
        Me.labGCPlay6.Text = ""
        '
        'labGCTime6
        '
        Me.labGCTime6.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime6.Name = "labGCTime6"
        Me.labGCTime6.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime6.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime6.ForeColor = System.Drawing.Color.White
        Me.labGCTime6.Text = ""
        '
        'picGradient6
        '
        Me.picGradient6.Location = New System.Drawing.Point(0, 0)
        Me.picGradient6.Name = "picGradient6"
        Me.picGradient6.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel2
        '
        Me.fraPanel2.Controls.Add(Me.labGCScore2)
        Me.fraPanel2.Controls.Add(Me.labGCPlay2)
        Me.fraPanel2.Controls.Add(Me.labGCTime2)
        Me.fraPanel2.Controls.Add(Me.picGradient2)
        Me.fraPanel2.Location = New System.Drawing.Point(250, 426)
        Me.fraPanel2.Name = "fraPanel2"
        Me.fraPanel2.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel2.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore2
        '
        Me.labGCScore2.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore2.Name = "labGCScore2"
        Me.labGCScore2.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore2.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore2.ForeColor = System.Drawing.Color.White
        Me.labGCScore2.Text = ""
        '
        'labGCPlay2
        '
        Me.labGCPlay2.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay2.Name = "labGCPlay2"
        Me.labGCPlay2.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay2.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay2.ForeColor = System.Drawing.Color.White
        Me.labGCPlay2.Text = ""
        '
        'labGCTime2
        '
        Me.labGCTime2.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime2.Name = "labGCTime2"
        Me.labGCTime2.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime2.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime2.ForeColor = System.Drawing.Color.White
        Me.labGCTime2.Text = ""
        '
        'picGradient2
        '
        Me.picGradient2.Location = New System.Drawing.Point(0, 0)
        Me.picGradient2.Name = "picGradient2"
        Me.picGradient2.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel3
        '
        Me.fraPanel3.Controls.Add(Me.labGCScore3)
        Me.fraPanel3.Controls.Add(Me.labGCPlay3)
        Me.fraPanel3.Controls.Add(Me.labGCTime3)
        Me.fraPanel3.Controls.Add(Me.picGradient3)
        Me.fraPanel3.Location = New System.Drawing.Point(250, 454)
        Me.fraPanel3.Name = "fraPanel3"
        Me.fraPanel3.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel3.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore3
        '
        Me.labGCScore3.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore3.Name = "labGCScore3"
        Me.labGCScore3.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore3.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore3.ForeColor = System.Drawing.Color.White
        Me.labGCScore3.Text = ""
        '
        'labGCPlay3
        '
        Me.labGCPlay3.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay3.Name = "labGCPlay3"
        Me.labGCPlay3.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay3.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay3.ForeColor = System.Drawing.Color.White
        Me.labGCPlay3.Text = ""
        '
        'labGCTime3
        '
        Me.labGCTime3.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime3.Name = "labGCTime3"
        Me.labGCTime3.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime3.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime3.ForeColor = System.Drawing.Color.White
        Me.labGCTime3.Text = ""
        '
        'picGradient3
        '
        Me.picGradient3.Location = New System.Drawing.Point(0, 0)
        Me.picGradient3.Name = "picGradient3"
        Me.picGradient3.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel4
        '
        Me.fraPanel4.Controls.Add(Me.labGCScore4)
        Me.fraPanel4.Controls.Add(Me.labGCPlay4)
        Me.fraPanel4.Controls.Add(Me.labGCTime4)
        Me.fraPanel4.Controls.Add(Me.picGradient4)
        Me.fraPanel4.Location = New System.Drawing.Point(250, 482)
        Me.fraPanel4.Name = "fraPanel4"
        Me.fraPanel4.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel4.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore4
        '
        Me.labGCScore4.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore4.Name = "labGCScore4"
        Me.labGCScore4.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore4.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore4.ForeColor = System.Drawing.Color.White
        Me.labGCScore4.Text = ""
        '
        'labGCPlay4
        '
        Me.labGCPlay4.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay4.Name = "labGCPlay4"
        Me.labGCPlay4.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay4.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay4.ForeColor = System.Drawing.Color.White
        Me.labGCPlay4.Text = ""
        '
        'labGCTime4
        '
        Me.labGCTime4.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime4.Name = "labGCTime4"
        Me.labGCTime4.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime4.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime4.ForeColor = System.Drawing.Color.White
        Me.labGCTime4.Text = ""
        '
        'picGradient4
        '
        Me.picGradient4.Location = New System.Drawing.Point(0, 0)
        Me.picGradient4.Name = "picGradient4"
        Me.picGradient4.Size = New System.Drawing.Size(500, 26)
        '
        'fraPanel1
        '
        Me.fraPanel1.Controls.Add(Me.labGCScore1)
        Me.fraPanel1.Controls.Add(Me.labGCPlay1)
        Me.fraPanel1.Controls.Add(Me.picGradient1)
        Me.fraPanel1.Controls.Add(Me.imgGCLogo)
        Me.fraPanel1.Controls.Add(Me.labGCTime1)
        Me.fraPanel1.Location = New System.Drawing.Point(250, 398)
        Me.fraPanel1.Name = "fraPanel1"
        Me.fraPanel1.Size = New System.Drawing.Size(500, 26)
        Me.fraPanel1.BackColor = System.Drawing.Color.DimGray
        '
        'labGCScore1
        '
        Me.labGCScore1.Location = New System.Drawing.Point(415, 5)
        Me.labGCScore1.Name = "labGCScore1"
        Me.labGCScore1.Size = New System.Drawing.Size(80, 16)
        Me.labGCScore1.BackColor = System.Drawing.Color.Transparent
        Me.labGCScore1.ForeColor = System.Drawing.Color.White
        Me.labGCScore1.Text = ""
        '
        'labGCPlay1
        '
        Me.labGCPlay1.Location = New System.Drawing.Point(80, 5)
        Me.labGCPlay1.Name = "labGCPlay1"
        Me.labGCPlay1.Size = New System.Drawing.Size(330, 16)
        Me.labGCPlay1.BackColor = System.Drawing.Color.Transparent
        Me.labGCPlay1.ForeColor = System.Drawing.Color.White
        Me.labGCPlay1.Text = ""
        '
        'labGCTime0
        '
        Me.labGCTime0.Location = New System.Drawing.Point(250, 380)
        Me.labGCTime0.Name = "labGCTime0"
        Me.labGCTime0.Size = New System.Drawing.Size(500, 16)
        Me.labGCTime0.ForeColor = System.Drawing.Color.White
        Me.labGCTime0.Text = ""
        '
        'picGradient1
        '
        Me.picGradient1.Location = New System.Drawing.Point(0, 0)
        Me.picGradient1.Name = "picGradient1"
        Me.picGradient1.Size = New System.Drawing.Size(500, 26)
        '
        'imgGCLogo
        '
        Me.imgGCLogo.Location = New System.Drawing.Point(3, 1)
        Me.imgGCLogo.Name = "imgGCLogo"
        Me.imgGCLogo.Size = New System.Drawing.Size(24, 24)
        Me.imgGCLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'fraOptions
        '
        Me.fraOptions.Controls.Add(Me.butClose)
        Me.fraOptions.Controls.Add(Me.butExit)
        Me.fraOptions.Controls.Add(Me.chkHalf)
        Me.fraOptions.Controls.Add(Me.chkPause)
        Me.fraOptions.Controls.Add(Me.chkAutoSub)
        Me.fraOptions.Location = New System.Drawing.Point(250, 30)
        Me.fraOptions.Name = "fraOptions"
        Me.fraOptions.Size = New System.Drawing.Size(200, 150)
        Me.fraOptions.Visible = False
        Me.fraOptions.BackColor = System.Drawing.Color.Gainsboro
        '
        'butClose
        '
        Me.butClose.Location = New System.Drawing.Point(10, 90)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(85, 25)
        Me.butClose.Text = "Close"
        '
        'butExit
        '
        Me.butExit.Location = New System.Drawing.Point(105, 90)
        Me.butExit.Name = "butExit"
        Me.butExit.Size = New System.Drawing.Size(85, 25)
        Me.butExit.Text = "Abort game"
        '
        'chkHalf
        '
        Me.chkHalf.Location = New System.Drawing.Point(10, 10)
        Me.chkHalf.Name = "chkHalf"
        Me.chkHalf.Size = New System.Drawing.Size(180, 20)
        Me.chkHalf.Text = "Stop at halftime"
        Me.chkHalf.Checked = True
        Me.chkHalf.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'chkPause
        '
        Me.chkPause.Location = New System.Drawing.Point(10, 34)
        Me.chkPause.Name = "chkPause"
        Me.chkPause.Size = New System.Drawing.Size(180, 20)
        Me.chkPause.Text = "Pause at dead balls"
        '
        'chkAutoSub
        '
        Me.chkAutoSub.Location = New System.Drawing.Point(10, 58)
        Me.chkAutoSub.Name = "chkAutoSub"
        Me.chkAutoSub.Size = New System.Drawing.Size(180, 20)
        Me.chkAutoSub.Text = "Auto substitutions"
        Me.chkAutoSub.Checked = True
        Me.chkAutoSub.CheckState = System.Windows.Forms.CheckState.Checked
        '
        'fraStrategy1
        '
        Me.fraStrategy1.Controls.Add(Me.picStratCover1)
        Me.fraStrategy1.Controls.Add(Me.cmbPressureSet1)
        Me.fraStrategy1.Controls.Add(Me.cmbDefSet1)
        Me.fraStrategy1.Controls.Add(Me.txtTransOff1)
        Me.fraStrategy1.Controls.Add(Me.cmbOffFocus1)
        Me.fraStrategy1.Controls.Add(Me.labAwayHeader0)
        Me.fraStrategy1.Controls.Add(Me.butCloseStrategy1)
        Me.fraStrategy1.Controls.Add(Me.picTimeOutCover1)
        Me.fraStrategy1.Controls.Add(Me.cmbChoosePlay1)
        Me.fraStrategy1.Controls.Add(Me.cmbPlayer11)
        Me.fraStrategy1.Controls.Add(Me.cmbPlayer21)
        Me.fraStrategy1.Controls.Add(Me.butStats1)
        Me.fraStrategy1.Controls.Add(Me.butRatings1)
        Me.fraStrategy1.Controls.Add(Me.VisitorRosterGrid)
        Me.fraStrategy1.Controls.Add(Me.VisitorStatsGrid)
        Me.fraStrategy1.Controls.Add(Me.imgEN10)
        Me.fraStrategy1.Controls.Add(Me.imgEN9)
        Me.fraStrategy1.Controls.Add(Me.imgEN8)
        Me.fraStrategy1.Controls.Add(Me.imgVSlider6)
        Me.fraStrategy1.Controls.Add(Me.imgEN7)
        Me.fraStrategy1.Controls.Add(Me.imgVSlider5)
        Me.fraStrategy1.Controls.Add(Me.imgEN6)
        Me.fraStrategy1.Controls.Add(Me.imgVSlider4)
        Me.fraStrategy1.Controls.Add(Me.labPFs10)
        Me.fraStrategy1.Controls.Add(Me.imgVSlider3)
        Me.fraStrategy1.Controls.Add(Me.labPFs9)
        Me.fraStrategy1.Controls.Add(Me.imgVSlider2)
        Me.fraStrategy1.Controls.Add(Me.labPFs8)
        Me.fraStrategy1.Controls.Add(Me.imgVSlider1)
        Me.fraStrategy1.Controls.Add(Me.labPFs7)
        Me.fraStrategy1.Controls.Add(Me.chkAwayDouble5)
        Me.fraStrategy1.Controls.Add(Me.labPFs6)
        Me.fraStrategy1.Controls.Add(Me.cmbAwayDefender5)
        Me.fraStrategy1.Controls.Add(Me.labPlayerName10)
        Me.fraStrategy1.Controls.Add(Me.labOppPlayer10)
        Me.fraStrategy1.Controls.Add(Me.labPlayerName9)
        Me.fraStrategy1.Controls.Add(Me.chkAwayDouble4)
        Me.fraStrategy1.Controls.Add(Me.labPlayerName8)
        Me.fraStrategy1.Controls.Add(Me.cmbAwayDefender4)
        Me.fraStrategy1.Controls.Add(Me.labPlayerName7)
        Me.fraStrategy1.Controls.Add(Me.labOppPlayer9)
        Me.fraStrategy1.Controls.Add(Me.labPlayerName6)
        Me.fraStrategy1.Controls.Add(Me.chkAwayDouble3)
        Me.fraStrategy1.Controls.Add(Me.imgPlayer10)
        Me.fraStrategy1.Controls.Add(Me.cmbAwayDefender3)
        Me.fraStrategy1.Controls.Add(Me.imgPlayer9)
        Me.fraStrategy1.Controls.Add(Me.labOppPlayer8)
        Me.fraStrategy1.Controls.Add(Me.imgPlayer8)
        Me.fraStrategy1.Controls.Add(Me.chkAwayDouble2)
        Me.fraStrategy1.Controls.Add(Me.imgPlayer7)
        Me.fraStrategy1.Controls.Add(Me.cmbAwayDefender2)
        Me.fraStrategy1.Controls.Add(Me.imgPlayer6)
        Me.fraStrategy1.Controls.Add(Me.labOppPlayer7)
        Me.fraStrategy1.Controls.Add(Me.chkAwayDouble1)
        Me.fraStrategy1.Controls.Add(Me.cmbAwayDefender1)
        Me.fraStrategy1.Controls.Add(Me.labOppPlayer6)
        Me.fraStrategy1.Controls.Add(Me.chkFoul1)
        Me.fraStrategy1.Controls.Add(Me.chkLastShot1)
        Me.fraStrategy1.Controls.Add(Me.chk2For11)
        Me.fraStrategy1.Controls.Add(Me.chkShootThrees1)
        Me.fraStrategy1.Controls.Add(Me.txtDefIntensity1)
        Me.fraStrategy1.Controls.Add(Me.txtFullCtD1)
        Me.fraStrategy1.Controls.Add(Me.txtCrashDefReb1)
        Me.fraStrategy1.Controls.Add(Me.txtCrashOffReb1)
        Me.fraStrategy1.Controls.Add(Me.txtOffPace1)
        Me.fraStrategy1.Controls.Add(Me.cmbOffSet1)
        Me.fraStrategy1.Controls.Add(Me.butOtherTeamStrategy1)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay9)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay8)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay7)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay6)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay5)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay4)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay3)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay2)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay1)
        Me.fraStrategy1.Controls.Add(Me.labAwayPlay0)
        Me.fraStrategy1.Location = New System.Drawing.Point(12, 10)
        Me.fraStrategy1.Name = "fraStrategy1"
        Me.fraStrategy1.Size = New System.Drawing.Size(960, 550)
        Me.fraStrategy1.Visible = False
        Me.fraStrategy1.BackColor = System.Drawing.Color.Gainsboro
        Me.fraStrategy1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'picStratCover1
        '
        Me.picStratCover1.Location = New System.Drawing.Point(430, 50)
        Me.picStratCover1.Name = "picStratCover1"
        Me.picStratCover1.Size = New System.Drawing.Size(330, 230)
        Me.picStratCover1.Visible = False
        '
        'cmbPressureSet1
        '
        Me.cmbPressureSet1.Location = New System.Drawing.Point(580, 144)
        Me.cmbPressureSet1.Name = "cmbPressureSet1"
        Me.cmbPressureSet1.Size = New System.Drawing.Size(170, 21)
        Me.cmbPressureSet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbDefSet1
        '
        Me.cmbDefSet1.Location = New System.Drawing.Point(580, 116)
        Me.cmbDefSet1.Name = "cmbDefSet1"
        Me.cmbDefSet1.Size = New System.Drawing.Size(170, 21)
        Me.cmbDefSet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'txtTransOff1
        '
        Me.txtTransOff1.Location = New System.Drawing.Point(440, 150)
        Me.txtTransOff1.Name = "txtTransOff1"
        Me.txtTransOff1.Size = New System.Drawing.Size(40, 20)
        '
        'cmbOffFocus1
        '
        Me.cmbOffFocus1.Location = New System.Drawing.Point(580, 88)
        Me.cmbOffFocus1.Name = "cmbOffFocus1"
        Me.cmbOffFocus1.Size = New System.Drawing.Size(170, 21)
        Me.cmbOffFocus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'labAwayHeader0
        '
        Me.labAwayHeader0.Location = New System.Drawing.Point(10, 10)
        Me.labAwayHeader0.Name = "labAwayHeader0"
        Me.labAwayHeader0.Size = New System.Drawing.Size(400, 20)
        Me.labAwayHeader0.Text = ""
        '
        'butCloseStrategy1
        '
        Me.butCloseStrategy1.Location = New System.Drawing.Point(855, 280)
        Me.butCloseStrategy1.Name = "butCloseStrategy1"
        Me.butCloseStrategy1.Size = New System.Drawing.Size(90, 25)
        Me.butCloseStrategy1.Text = "Close"
        '
        'picTimeOutCover1
        '
        Me.picTimeOutCover1.Controls.Add(Me.cmbTarget1)
        Me.picTimeOutCover1.Controls.Add(Me.cmbApproach1)
        Me.picTimeOutCover1.Controls.Add(Me.butMotivate1)
        Me.picTimeOutCover1.Location = New System.Drawing.Point(580, 300)
        Me.picTimeOutCover1.Name = "picTimeOutCover1"
        Me.picTimeOutCover1.Size = New System.Drawing.Size(360, 100)
        '
        'cmbTarget1
        '
        Me.cmbTarget1.Location = New System.Drawing.Point(5, 10)
        Me.cmbTarget1.Name = "cmbTarget1"
        Me.cmbTarget1.Size = New System.Drawing.Size(115, 21)
        Me.cmbTarget1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbApproach1
        '
        Me.cmbApproach1.Location = New System.Drawing.Point(125, 10)
        Me.cmbApproach1.Name = "cmbApproach1"
        Me.cmbApproach1.Size = New System.Drawing.Size(115, 21)
        Me.cmbApproach1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butMotivate1
        '
        Me.butMotivate1.Location = New System.Drawing.Point(245, 8)
        Me.butMotivate1.Name = "butMotivate1"
        Me.butMotivate1.Size = New System.Drawing.Size(100, 25)
        Me.butMotivate1.Text = "Motivate"
        '
        'cmbChoosePlay1
        '
        Me.cmbChoosePlay1.Location = New System.Drawing.Point(580, 172)
        Me.cmbChoosePlay1.Name = "cmbChoosePlay1"
        Me.cmbChoosePlay1.Size = New System.Drawing.Size(170, 21)
        Me.cmbChoosePlay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbPlayer11
        '
        Me.cmbPlayer11.Location = New System.Drawing.Point(580, 200)
        Me.cmbPlayer11.Name = "cmbPlayer11"
        Me.cmbPlayer11.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlayer11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbPlayer21
        '
        Me.cmbPlayer21.Location = New System.Drawing.Point(580, 228)
        Me.cmbPlayer21.Name = "cmbPlayer21"
        Me.cmbPlayer21.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlayer21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butStats1
        '
        Me.butStats1.Location = New System.Drawing.Point(760, 250)
        Me.butStats1.Name = "butStats1"
        Me.butStats1.Size = New System.Drawing.Size(90, 25)
        Me.butStats1.Text = "Stats"
        '
        'butRatings1
        '
        Me.butRatings1.Location = New System.Drawing.Point(855, 250)
        Me.butRatings1.Name = "butRatings1"
        Me.butRatings1.Size = New System.Drawing.Size(90, 25)
        Me.butRatings1.Text = "Ratings"
        '
        'VisitorRosterGrid
        '
        Me.VisitorRosterGrid.Location = New System.Drawing.Point(10, 340)
        Me.VisitorRosterGrid.Name = "VisitorRosterGrid"
        Me.VisitorRosterGrid.Size = New System.Drawing.Size(740, 200)
        Me.VisitorRosterGrid.AllowUserToAddRows = False
        Me.VisitorRosterGrid.ReadOnly = True
        Me.VisitorRosterGrid.RowHeadersVisible = False
        '
        'VisitorStatsGrid
        '
        Me.VisitorStatsGrid.Location = New System.Drawing.Point(10, 340)
        Me.VisitorStatsGrid.Name = "VisitorStatsGrid"
        Me.VisitorStatsGrid.Size = New System.Drawing.Size(740, 200)
        Me.VisitorStatsGrid.Visible = False
        Me.VisitorStatsGrid.AllowUserToAddRows = False
        Me.VisitorStatsGrid.ReadOnly = True
        Me.VisitorStatsGrid.RowHeadersVisible = False
        '
        'imgEN10
        '
        Me.imgEN10.Location = New System.Drawing.Point(90, 322)
        Me.imgEN10.Name = "imgEN10"
        Me.imgEN10.Size = New System.Drawing.Size(100, 8)
        '
        'imgEN9
        '
        Me.imgEN9.Location = New System.Drawing.Point(90, 266)
        Me.imgEN9.Name = "imgEN9"
        Me.imgEN9.Size = New System.Drawing.Size(100, 8)
        '
        'imgEN8
        '
        Me.imgEN8.Location = New System.Drawing.Point(90, 210)
        Me.imgEN8.Name = "imgEN8"
        Me.imgEN8.Size = New System.Drawing.Size(100, 8)
        '
        'imgVSlider6
        '
        Me.imgVSlider6.Location = New System.Drawing.Point(490, 214)
        Me.imgVSlider6.Name = "imgVSlider6"
        Me.imgVSlider6.Size = New System.Drawing.Size(75, 12)
        Me.imgVSlider6.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgEN7
        '
        Me.imgEN7.Location = New System.Drawing.Point(90, 154)
        Me.imgEN7.Name = "imgEN7"
        Me.imgEN7.Size = New System.Drawing.Size(100, 8)
        '
        'imgVSlider5
        '
        Me.imgVSlider5.Location = New System.Drawing.Point(490, 184)
        Me.imgVSlider5.Name = "imgVSlider5"
        Me.imgVSlider5.Size = New System.Drawing.Size(75, 12)
        Me.imgVSlider5.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgEN6
        '
        Me.imgEN6.Location = New System.Drawing.Point(90, 98)
        Me.imgEN6.Name = "imgEN6"
        Me.imgEN6.Size = New System.Drawing.Size(100, 8)
        '
        'imgVSlider4
        '
        Me.imgVSlider4.Location = New System.Drawing.Point(490, 154)
        Me.imgVSlider4.Name = "imgVSlider4"
        Me.imgVSlider4.Size = New System.Drawing.Size(75, 12)
        Me.imgVSlider4.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPFs10
        '
        Me.labPFs10.Location = New System.Drawing.Point(55, 304)
        Me.labPFs10.Name = "labPFs10"
        Me.labPFs10.Size = New System.Drawing.Size(30, 16)
        Me.labPFs10.Text = ""
        '
        'imgVSlider3
        '
        Me.imgVSlider3.Location = New System.Drawing.Point(490, 124)
        Me.imgVSlider3.Name = "imgVSlider3"
        Me.imgVSlider3.Size = New System.Drawing.Size(75, 12)
        Me.imgVSlider3.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPFs9
        '
        Me.labPFs9.Location = New System.Drawing.Point(55, 248)
        Me.labPFs9.Name = "labPFs9"
        Me.labPFs9.Size = New System.Drawing.Size(30, 16)
        Me.labPFs9.Text = ""
        '
        'imgVSlider2
        '
        Me.imgVSlider2.Location = New System.Drawing.Point(490, 94)
        Me.imgVSlider2.Name = "imgVSlider2"
        Me.imgVSlider2.Size = New System.Drawing.Size(75, 12)
        Me.imgVSlider2.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPFs8
        '
        Me.labPFs8.Location = New System.Drawing.Point(55, 192)
        Me.labPFs8.Name = "labPFs8"
        Me.labPFs8.Size = New System.Drawing.Size(30, 16)
        Me.labPFs8.Text = ""
        '
        'imgVSlider1
        '
        Me.imgVSlider1.Location = New System.Drawing.Point(490, 64)
        Me.imgVSlider1.Name = "imgVSlider1"
        Me.imgVSlider1.Size = New System.Drawing.Size(75, 12)
        Me.imgVSlider1.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPFs7
        '
        Me.labPFs7.Location = New System.Drawing.Point(55, 136)
        Me.labPFs7.Name = "labPFs7"
        Me.labPFs7.Size = New System.Drawing.Size(30, 16)
        Me.labPFs7.Text = ""
        '
        'chkAwayDouble5
        '
        Me.chkAwayDouble5.Location = New System.Drawing.Point(350, 304)
        Me.chkAwayDouble5.Name = "chkAwayDouble5"
        Me.chkAwayDouble5.Size = New System.Drawing.Size(70, 20)
        Me.chkAwayDouble5.Text = ""
        '
        'labPFs6
        '
        Me.labPFs6.Location = New System.Drawing.Point(55, 80)
        Me.labPFs6.Name = "labPFs6"
        Me.labPFs6.Size = New System.Drawing.Size(30, 16)
        Me.labPFs6.Text = ""
        '
        'cmbAwayDefender5
        '
        Me.cmbAwayDefender5.Location = New System.Drawing.Point(215, 304)
        Me.cmbAwayDefender5.Name = "cmbAwayDefender5"
        Me.cmbAwayDefender5.Size = New System.Drawing.Size(130, 21)
        '
        'labPlayerName10
        '
        Me.labPlayerName10.Location = New System.Drawing.Point(55, 284)
        Me.labPlayerName10.Name = "labPlayerName10"
        Me.labPlayerName10.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName10.Text = ""
        '
        'labOppPlayer10
        '
        Me.labOppPlayer10.Location = New System.Drawing.Point(215, 284)
        Me.labOppPlayer10.Name = "labOppPlayer10"
        Me.labOppPlayer10.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer10.Text = ""
        '
        'labPlayerName9
        '
        Me.labPlayerName9.Location = New System.Drawing.Point(55, 228)
        Me.labPlayerName9.Name = "labPlayerName9"
        Me.labPlayerName9.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName9.Text = ""
        '
        'chkAwayDouble4
        '
        Me.chkAwayDouble4.Location = New System.Drawing.Point(350, 248)
        Me.chkAwayDouble4.Name = "chkAwayDouble4"
        Me.chkAwayDouble4.Size = New System.Drawing.Size(70, 20)
        Me.chkAwayDouble4.Text = ""
        '
        'labPlayerName8
        '
        Me.labPlayerName8.Location = New System.Drawing.Point(55, 172)
        Me.labPlayerName8.Name = "labPlayerName8"
        Me.labPlayerName8.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName8.Text = ""
        '
        'cmbAwayDefender4
        '
        Me.cmbAwayDefender4.Location = New System.Drawing.Point(215, 248)
        Me.cmbAwayDefender4.Name = "cmbAwayDefender4"
        Me.cmbAwayDefender4.Size = New System.Drawing.Size(130, 21)
        '
        'labPlayerName7
        '
        Me.labPlayerName7.Location = New System.Drawing.Point(55, 116)
        Me.labPlayerName7.Name = "labPlayerName7"
        Me.labPlayerName7.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName7.Text = ""
        '
        'labOppPlayer9
        '
        Me.labOppPlayer9.Location = New System.Drawing.Point(215, 228)
        Me.labOppPlayer9.Name = "labOppPlayer9"
        Me.labOppPlayer9.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer9.Text = ""
        '
        'labPlayerName6
        '
        Me.labPlayerName6.Location = New System.Drawing.Point(55, 60)
        Me.labPlayerName6.Name = "labPlayerName6"
        Me.labPlayerName6.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName6.Text = ""
        '
        'chkAwayDouble3
        '
        Me.chkAwayDouble3.Location = New System.Drawing.Point(350, 192)
        Me.chkAwayDouble3.Name = "chkAwayDouble3"
        Me.chkAwayDouble3.Size = New System.Drawing.Size(70, 20)
        Me.chkAwayDouble3.Text = ""
        '
        'imgPlayer10
        '
        Me.imgPlayer10.Location = New System.Drawing.Point(10, 284)
        Me.imgPlayer10.Name = "imgPlayer10"
        Me.imgPlayer10.Size = New System.Drawing.Size(40, 48)
        '
        'cmbAwayDefender3
        '
        Me.cmbAwayDefender3.Location = New System.Drawing.Point(215, 192)
        Me.cmbAwayDefender3.Name = "cmbAwayDefender3"
        Me.cmbAwayDefender3.Size = New System.Drawing.Size(130, 21)
        '
        'imgPlayer9
        '
        Me.imgPlayer9.Location = New System.Drawing.Point(10, 228)
        Me.imgPlayer9.Name = "imgPlayer9"
        Me.imgPlayer9.Size = New System.Drawing.Size(40, 48)
        '
        'labOppPlayer8
        '
        Me.labOppPlayer8.Location = New System.Drawing.Point(215, 172)
        Me.labOppPlayer8.Name = "labOppPlayer8"
        Me.labOppPlayer8.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer8.Text = ""
        '
        'imgPlayer8
        '
        Me.imgPlayer8.Location = New System.Drawing.Point(10, 172)
        Me.imgPlayer8.Name = "imgPlayer8"
        Me.imgPlayer8.Size = New System.Drawing.Size(40, 48)
        '
        'chkAwayDouble2
        '
        Me.chkAwayDouble2.Location = New System.Drawing.Point(350, 136)
        Me.chkAwayDouble2.Name = "chkAwayDouble2"
        Me.chkAwayDouble2.Size = New System.Drawing.Size(70, 20)
        Me.chkAwayDouble2.Text = ""
        '
        'imgPlayer7
        '
        Me.imgPlayer7.Location = New System.Drawing.Point(10, 116)
        Me.imgPlayer7.Name = "imgPlayer7"
        Me.imgPlayer7.Size = New System.Drawing.Size(40, 48)
        '
        'cmbAwayDefender2
        '
        Me.cmbAwayDefender2.Location = New System.Drawing.Point(215, 136)
        Me.cmbAwayDefender2.Name = "cmbAwayDefender2"
        Me.cmbAwayDefender2.Size = New System.Drawing.Size(130, 21)
        '
        'imgPlayer6
        '
        Me.imgPlayer6.Location = New System.Drawing.Point(10, 60)
        Me.imgPlayer6.Name = "imgPlayer6"
        Me.imgPlayer6.Size = New System.Drawing.Size(40, 48)
        '
        'labOppPlayer7
        '
        Me.labOppPlayer7.Location = New System.Drawing.Point(215, 116)
        Me.labOppPlayer7.Name = "labOppPlayer7"
        Me.labOppPlayer7.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer7.Text = ""
        '
        'chkAwayDouble1
        '
        Me.chkAwayDouble1.Location = New System.Drawing.Point(350, 80)
        Me.chkAwayDouble1.Name = "chkAwayDouble1"
        Me.chkAwayDouble1.Size = New System.Drawing.Size(70, 20)
        Me.chkAwayDouble1.Text = ""
        '
        'cmbAwayDefender1
        '
        Me.cmbAwayDefender1.Location = New System.Drawing.Point(215, 80)
        Me.cmbAwayDefender1.Name = "cmbAwayDefender1"
        Me.cmbAwayDefender1.Size = New System.Drawing.Size(130, 21)
        '
        'labOppPlayer6
        '
        Me.labOppPlayer6.Location = New System.Drawing.Point(215, 60)
        Me.labOppPlayer6.Name = "labOppPlayer6"
        Me.labOppPlayer6.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer6.Text = ""
        '
        'chkFoul1
        '
        Me.chkFoul1.Location = New System.Drawing.Point(440, 250)
        Me.chkFoul1.Name = "chkFoul1"
        Me.chkFoul1.Size = New System.Drawing.Size(105, 20)
        Me.chkFoul1.Text = "Foul"
        '
        'chkLastShot1
        '
        Me.chkLastShot1.Location = New System.Drawing.Point(770, 250)
        Me.chkLastShot1.Name = "chkLastShot1"
        Me.chkLastShot1.Size = New System.Drawing.Size(105, 20)
        Me.chkLastShot1.Text = "Last shot"
        '
        'chk2For11
        '
        Me.chk2For11.Location = New System.Drawing.Point(660, 250)
        Me.chk2For11.Name = "chk2For11"
        Me.chk2For11.Size = New System.Drawing.Size(105, 20)
        Me.chk2For11.Text = "2 for 1"
        '
        'chkShootThrees1
        '
        Me.chkShootThrees1.Location = New System.Drawing.Point(550, 250)
        Me.chkShootThrees1.Name = "chkShootThrees1"
        Me.chkShootThrees1.Size = New System.Drawing.Size(105, 20)
        Me.chkShootThrees1.Text = "Shoot threes"
        '
        'txtDefIntensity1
        '
        Me.txtDefIntensity1.Location = New System.Drawing.Point(440, 210)
        Me.txtDefIntensity1.Name = "txtDefIntensity1"
        Me.txtDefIntensity1.Size = New System.Drawing.Size(40, 20)
        '
        'txtFullCtD1
        '
        Me.txtFullCtD1.Location = New System.Drawing.Point(440, 180)
        Me.txtFullCtD1.Name = "txtFullCtD1"
        Me.txtFullCtD1.Size = New System.Drawing.Size(40, 20)
        '
        'txtCrashDefReb1
        '
        Me.txtCrashDefReb1.Location = New System.Drawing.Point(440, 120)
        Me.txtCrashDefReb1.Name = "txtCrashDefReb1"
        Me.txtCrashDefReb1.Size = New System.Drawing.Size(40, 20)
        '
        'txtCrashOffReb1
        '
        Me.txtCrashOffReb1.Location = New System.Drawing.Point(440, 90)
        Me.txtCrashOffReb1.Name = "txtCrashOffReb1"
        Me.txtCrashOffReb1.Size = New System.Drawing.Size(40, 20)
        '
        'txtOffPace1
        '
        Me.txtOffPace1.Location = New System.Drawing.Point(440, 60)
        Me.txtOffPace1.Name = "txtOffPace1"
        Me.txtOffPace1.Size = New System.Drawing.Size(40, 20)
        '
        'cmbOffSet1
        '
        Me.cmbOffSet1.Location = New System.Drawing.Point(580, 60)
        Me.cmbOffSet1.Name = "cmbOffSet1"
        Me.cmbOffSet1.Size = New System.Drawing.Size(170, 21)
        Me.cmbOffSet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butOtherTeamStrategy1
        '
        Me.butOtherTeamStrategy1.Location = New System.Drawing.Point(760, 280)
        Me.butOtherTeamStrategy1.Name = "butOtherTeamStrategy1"
        Me.butOtherTeamStrategy1.Size = New System.Drawing.Size(90, 25)
        Me.butOtherTeamStrategy1.Text = "Other team"
        '
        'labAwayPlay9
        '
        Me.labAwayPlay9.Location = New System.Drawing.Point(760, 192)
        Me.labAwayPlay9.Name = "labAwayPlay9"
        Me.labAwayPlay9.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay9.Text = ""
        '
        'labAwayPlay8
        '
        Me.labAwayPlay8.Location = New System.Drawing.Point(760, 174)
        Me.labAwayPlay8.Name = "labAwayPlay8"
        Me.labAwayPlay8.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay8.Text = ""
        '
        'labAwayPlay7
        '
        Me.labAwayPlay7.Location = New System.Drawing.Point(760, 156)
        Me.labAwayPlay7.Name = "labAwayPlay7"
        Me.labAwayPlay7.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay7.Text = ""
        '
        'labAwayPlay6
        '
        Me.labAwayPlay6.Location = New System.Drawing.Point(760, 138)
        Me.labAwayPlay6.Name = "labAwayPlay6"
        Me.labAwayPlay6.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay6.Text = ""
        '
        'labAwayPlay5
        '
        Me.labAwayPlay5.Location = New System.Drawing.Point(760, 120)
        Me.labAwayPlay5.Name = "labAwayPlay5"
        Me.labAwayPlay5.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay5.Text = ""
        '
        'labAwayPlay4
        '
        Me.labAwayPlay4.Location = New System.Drawing.Point(760, 102)
        Me.labAwayPlay4.Name = "labAwayPlay4"
        Me.labAwayPlay4.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay4.Text = ""
        '
        'labAwayPlay3
        '
        Me.labAwayPlay3.Location = New System.Drawing.Point(760, 84)
        Me.labAwayPlay3.Name = "labAwayPlay3"
        Me.labAwayPlay3.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay3.Text = ""
        '
        'labAwayPlay2
        '
        Me.labAwayPlay2.Location = New System.Drawing.Point(760, 66)
        Me.labAwayPlay2.Name = "labAwayPlay2"
        Me.labAwayPlay2.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay2.Text = ""
        '
        'labAwayPlay1
        '
        Me.labAwayPlay1.Location = New System.Drawing.Point(760, 48)
        Me.labAwayPlay1.Name = "labAwayPlay1"
        Me.labAwayPlay1.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay1.Text = ""
        '
        'labAwayPlay0
        '
        Me.labAwayPlay0.Location = New System.Drawing.Point(760, 30)
        Me.labAwayPlay0.Name = "labAwayPlay0"
        Me.labAwayPlay0.Size = New System.Drawing.Size(180, 16)
        Me.labAwayPlay0.Text = ""
        '
        'fraStrategy0
        '
        Me.fraStrategy0.Controls.Add(Me.picStratCover0)
        Me.fraStrategy0.Controls.Add(Me.cmbPressureSet0)
        Me.fraStrategy0.Controls.Add(Me.cmbDefSet0)
        Me.fraStrategy0.Controls.Add(Me.txtTransOff0)
        Me.fraStrategy0.Controls.Add(Me.cmbOffFocus0)
        Me.fraStrategy0.Controls.Add(Me.picTimeOutCover0)
        Me.fraStrategy0.Controls.Add(Me.cmbPlayer20)
        Me.fraStrategy0.Controls.Add(Me.cmbPlayer10)
        Me.fraStrategy0.Controls.Add(Me.cmbChoosePlay0)
        Me.fraStrategy0.Controls.Add(Me.butCloseStrategy0)
        Me.fraStrategy0.Controls.Add(Me.butStats0)
        Me.fraStrategy0.Controls.Add(Me.butRatings0)
        Me.fraStrategy0.Controls.Add(Me.HomeRosterGrid)
        Me.fraStrategy0.Controls.Add(Me.HomeStatsGrid)
        Me.fraStrategy0.Controls.Add(Me.imgEN5)
        Me.fraStrategy0.Controls.Add(Me.imgEN4)
        Me.fraStrategy0.Controls.Add(Me.imgEN3)
        Me.fraStrategy0.Controls.Add(Me.imgEN2)
        Me.fraStrategy0.Controls.Add(Me.imgEN1)
        Me.fraStrategy0.Controls.Add(Me.labPFs5)
        Me.fraStrategy0.Controls.Add(Me.labPFs4)
        Me.fraStrategy0.Controls.Add(Me.labPFs3)
        Me.fraStrategy0.Controls.Add(Me.labPFs2)
        Me.fraStrategy0.Controls.Add(Me.labPFs1)
        Me.fraStrategy0.Controls.Add(Me.imgHSlider6)
        Me.fraStrategy0.Controls.Add(Me.labPlayerName5)
        Me.fraStrategy0.Controls.Add(Me.labPlayerName4)
        Me.fraStrategy0.Controls.Add(Me.imgHSlider5)
        Me.fraStrategy0.Controls.Add(Me.labPlayerName3)
        Me.fraStrategy0.Controls.Add(Me.labPlayerName2)
        Me.fraStrategy0.Controls.Add(Me.imgHSlider4)
        Me.fraStrategy0.Controls.Add(Me.labPlayerName1)
        Me.fraStrategy0.Controls.Add(Me.imgPlayer5)
        Me.fraStrategy0.Controls.Add(Me.imgHSlider3)
        Me.fraStrategy0.Controls.Add(Me.imgPlayer4)
        Me.fraStrategy0.Controls.Add(Me.imgHSlider2)
        Me.fraStrategy0.Controls.Add(Me.imgPlayer3)
        Me.fraStrategy0.Controls.Add(Me.imgHSlider1)
        Me.fraStrategy0.Controls.Add(Me.imgPlayer2)
        Me.fraStrategy0.Controls.Add(Me.chkHomeDouble5)
        Me.fraStrategy0.Controls.Add(Me.imgPlayer1)
        Me.fraStrategy0.Controls.Add(Me.cmbHomeDefender5)
        Me.fraStrategy0.Controls.Add(Me.labOppPlayer5)
        Me.fraStrategy0.Controls.Add(Me.chkHomeDouble4)
        Me.fraStrategy0.Controls.Add(Me.cmbHomeDefender4)
        Me.fraStrategy0.Controls.Add(Me.labOppPlayer4)
        Me.fraStrategy0.Controls.Add(Me.chkHomeDouble3)
        Me.fraStrategy0.Controls.Add(Me.cmbHomeDefender3)
        Me.fraStrategy0.Controls.Add(Me.labOppPlayer3)
        Me.fraStrategy0.Controls.Add(Me.chkHomeDouble2)
        Me.fraStrategy0.Controls.Add(Me.cmbHomeDefender2)
        Me.fraStrategy0.Controls.Add(Me.labOppPlayer2)
        Me.fraStrategy0.Controls.Add(Me.chkHomeDouble1)
        Me.fraStrategy0.Controls.Add(Me.cmbHomeDefender1)
        Me.fraStrategy0.Controls.Add(Me.labOppPlayer1)
        Me.fraStrategy0.Controls.Add(Me.chkFoul0)
        Me.fraStrategy0.Controls.Add(Me.chkLastShot0)
        Me.fraStrategy0.Controls.Add(Me.chk2For10)
        Me.fraStrategy0.Controls.Add(Me.chkShootThrees0)
        Me.fraStrategy0.Controls.Add(Me.txtDefIntensity0)
        Me.fraStrategy0.Controls.Add(Me.txtFullCtD0)
        Me.fraStrategy0.Controls.Add(Me.txtCrashDefReb0)
        Me.fraStrategy0.Controls.Add(Me.txtCrashOffReb0)
        Me.fraStrategy0.Controls.Add(Me.txtOffPace0)
        Me.fraStrategy0.Controls.Add(Me.cmbOffSet0)
        Me.fraStrategy0.Controls.Add(Me.butOtherTeamStrategy0)
        Me.fraStrategy0.Controls.Add(Me.labHomeHeader0)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay9)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay8)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay7)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay6)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay5)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay4)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay3)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay2)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay1)
        Me.fraStrategy0.Controls.Add(Me.labHomePlay0)
        Me.fraStrategy0.Location = New System.Drawing.Point(12, 10)
        Me.fraStrategy0.Name = "fraStrategy0"
        Me.fraStrategy0.Size = New System.Drawing.Size(960, 550)
        Me.fraStrategy0.Visible = False
        Me.fraStrategy0.BackColor = System.Drawing.Color.Gainsboro
        Me.fraStrategy0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'picStratCover0
        '
        Me.picStratCover0.Location = New System.Drawing.Point(430, 50)
        Me.picStratCover0.Name = "picStratCover0"
        Me.picStratCover0.Size = New System.Drawing.Size(330, 230)
        Me.picStratCover0.Visible = False
        '
        'cmbPressureSet0
        '
        Me.cmbPressureSet0.Location = New System.Drawing.Point(580, 144)
        Me.cmbPressureSet0.Name = "cmbPressureSet0"
        Me.cmbPressureSet0.Size = New System.Drawing.Size(170, 21)
        Me.cmbPressureSet0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbDefSet0
        '
        Me.cmbDefSet0.Location = New System.Drawing.Point(580, 116)
        Me.cmbDefSet0.Name = "cmbDefSet0"
        Me.cmbDefSet0.Size = New System.Drawing.Size(170, 21)
        Me.cmbDefSet0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'txtTransOff0
        '
        Me.txtTransOff0.Location = New System.Drawing.Point(440, 150)
        Me.txtTransOff0.Name = "txtTransOff0"
        Me.txtTransOff0.Size = New System.Drawing.Size(40, 20)
        '
        'cmbOffFocus0
        '
        Me.cmbOffFocus0.Location = New System.Drawing.Point(580, 88)
        Me.cmbOffFocus0.Name = "cmbOffFocus0"
        Me.cmbOffFocus0.Size = New System.Drawing.Size(170, 21)
        Me.cmbOffFocus0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'picTimeOutCover0
        '
        Me.picTimeOutCover0.Controls.Add(Me.cmbTarget0)
        Me.picTimeOutCover0.Controls.Add(Me.cmbApproach0)
        Me.picTimeOutCover0.Controls.Add(Me.butMotivate0)
        Me.picTimeOutCover0.Location = New System.Drawing.Point(580, 300)
        Me.picTimeOutCover0.Name = "picTimeOutCover0"
        Me.picTimeOutCover0.Size = New System.Drawing.Size(360, 100)
        '
        'cmbTarget0
        '
        Me.cmbTarget0.Location = New System.Drawing.Point(5, 10)
        Me.cmbTarget0.Name = "cmbTarget0"
        Me.cmbTarget0.Size = New System.Drawing.Size(115, 21)
        Me.cmbTarget0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbApproach0
        '
        Me.cmbApproach0.Location = New System.Drawing.Point(125, 10)
        Me.cmbApproach0.Name = "cmbApproach0"
        Me.cmbApproach0.Size = New System.Drawing.Size(115, 21)
        Me.cmbApproach0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butMotivate0
        '
        Me.butMotivate0.Location = New System.Drawing.Point(245, 8)
        Me.butMotivate0.Name = "butMotivate0"
        Me.butMotivate0.Size = New System.Drawing.Size(100, 25)
        Me.butMotivate0.Text = "Motivate"
        '
        'cmbPlayer20
        '
        Me.cmbPlayer20.Location = New System.Drawing.Point(580, 228)
        Me.cmbPlayer20.Name = "cmbPlayer20"
        Me.cmbPlayer20.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlayer20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbPlayer10
        '
        Me.cmbPlayer10.Location = New System.Drawing.Point(580, 200)
        Me.cmbPlayer10.Name = "cmbPlayer10"
        Me.cmbPlayer10.Size = New System.Drawing.Size(170, 21)
        Me.cmbPlayer10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmbChoosePlay0
        '
        Me.cmbChoosePlay0.Location = New System.Drawing.Point(580, 172)
        Me.cmbChoosePlay0.Name = "cmbChoosePlay0"
        Me.cmbChoosePlay0.Size = New System.Drawing.Size(170, 21)
        Me.cmbChoosePlay0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butCloseStrategy0
        '
        Me.butCloseStrategy0.Location = New System.Drawing.Point(855, 280)
        Me.butCloseStrategy0.Name = "butCloseStrategy0"
        Me.butCloseStrategy0.Size = New System.Drawing.Size(90, 25)
        Me.butCloseStrategy0.Text = "Close"
        '
        'butStats0
        '
        Me.butStats0.Location = New System.Drawing.Point(760, 250)
        Me.butStats0.Name = "butStats0"
        Me.butStats0.Size = New System.Drawing.Size(90, 25)
        Me.butStats0.Text = "Stats"
        '
        'butRatings0
        '
        Me.butRatings0.Location = New System.Drawing.Point(855, 250)
        Me.butRatings0.Name = "butRatings0"
        Me.butRatings0.Size = New System.Drawing.Size(90, 25)
        Me.butRatings0.Text = "Ratings"
        '
        'HomeRosterGrid
        '
        Me.HomeRosterGrid.Location = New System.Drawing.Point(10, 340)
        Me.HomeRosterGrid.Name = "HomeRosterGrid"
        Me.HomeRosterGrid.Size = New System.Drawing.Size(740, 200)
        Me.HomeRosterGrid.AllowUserToAddRows = False
        Me.HomeRosterGrid.ReadOnly = True
        Me.HomeRosterGrid.RowHeadersVisible = False
        '
        'HomeStatsGrid
        '
        Me.HomeStatsGrid.Location = New System.Drawing.Point(10, 340)
        Me.HomeStatsGrid.Name = "HomeStatsGrid"
        Me.HomeStatsGrid.Size = New System.Drawing.Size(740, 200)
        Me.HomeStatsGrid.Visible = False
        Me.HomeStatsGrid.AllowUserToAddRows = False
        Me.HomeStatsGrid.ReadOnly = True
        Me.HomeStatsGrid.RowHeadersVisible = False
        '
        'imgEN5
        '
        Me.imgEN5.Location = New System.Drawing.Point(90, 322)
        Me.imgEN5.Name = "imgEN5"
        Me.imgEN5.Size = New System.Drawing.Size(100, 8)
        '
        'imgEN4
        '
        Me.imgEN4.Location = New System.Drawing.Point(90, 266)
        Me.imgEN4.Name = "imgEN4"
        Me.imgEN4.Size = New System.Drawing.Size(100, 8)
        '
        'imgEN3
        '
        Me.imgEN3.Location = New System.Drawing.Point(90, 210)
        Me.imgEN3.Name = "imgEN3"
        Me.imgEN3.Size = New System.Drawing.Size(100, 8)
        '
        'imgEN2
        '
        Me.imgEN2.Location = New System.Drawing.Point(90, 154)
        Me.imgEN2.Name = "imgEN2"
        Me.imgEN2.Size = New System.Drawing.Size(100, 8)
        '
        'imgEN1
        '
        Me.imgEN1.Location = New System.Drawing.Point(90, 98)
        Me.imgEN1.Name = "imgEN1"
        Me.imgEN1.Size = New System.Drawing.Size(100, 8)
        '
        'labPFs5
        '
        Me.labPFs5.Location = New System.Drawing.Point(55, 304)
        Me.labPFs5.Name = "labPFs5"
        Me.labPFs5.Size = New System.Drawing.Size(30, 16)
        Me.labPFs5.Text = ""
        '
        'labPFs4
        '
        Me.labPFs4.Location = New System.Drawing.Point(55, 248)
        Me.labPFs4.Name = "labPFs4"
        Me.labPFs4.Size = New System.Drawing.Size(30, 16)
        Me.labPFs4.Text = ""
        '
        'labPFs3
        '
        Me.labPFs3.Location = New System.Drawing.Point(55, 192)
        Me.labPFs3.Name = "labPFs3"
        Me.labPFs3.Size = New System.Drawing.Size(30, 16)
        Me.labPFs3.Text = ""
        '
        'labPFs2
        '
        Me.labPFs2.Location = New System.Drawing.Point(55, 136)
        Me.labPFs2.Name = "labPFs2"
        Me.labPFs2.Size = New System.Drawing.Size(30, 16)
        Me.labPFs2.Text = ""
        '
        'labPFs1
        '
        Me.labPFs1.Location = New System.Drawing.Point(55, 80)
        Me.labPFs1.Name = "labPFs1"
        Me.labPFs1.Size = New System.Drawing.Size(30, 16)
        Me.labPFs1.Text = ""
        '
        'imgHSlider6
        '
        Me.imgHSlider6.Location = New System.Drawing.Point(490, 214)
        Me.imgHSlider6.Name = "imgHSlider6"
        Me.imgHSlider6.Size = New System.Drawing.Size(75, 12)
        Me.imgHSlider6.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPlayerName5
        '
        Me.labPlayerName5.Location = New System.Drawing.Point(55, 284)
        Me.labPlayerName5.Name = "labPlayerName5"
        Me.labPlayerName5.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName5.Text = ""
        '
        'labPlayerName4
        '
        Me.labPlayerName4.Location = New System.Drawing.Point(55, 228)
        Me.labPlayerName4.Name = "labPlayerName4"
        Me.labPlayerName4.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName4.Text = ""
        '
        'imgHSlider5
        '
        Me.imgHSlider5.Location = New System.Drawing.Point(490, 184)
        Me.imgHSlider5.Name = "imgHSlider5"
        Me.imgHSlider5.Size = New System.Drawing.Size(75, 12)
        Me.imgHSlider5.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPlayerName3
        '
        Me.labPlayerName3.Location = New System.Drawing.Point(55, 172)
        Me.labPlayerName3.Name = "labPlayerName3"
        Me.labPlayerName3.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName3.Text = ""
        '
        'labPlayerName2
        '
        Me.labPlayerName2.Location = New System.Drawing.Point(55, 116)
        Me.labPlayerName2.Name = "labPlayerName2"
        Me.labPlayerName2.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName2.Text = ""
        '
        'imgHSlider4
        '
        Me.imgHSlider4.Location = New System.Drawing.Point(490, 154)
        Me.imgHSlider4.Name = "imgHSlider4"
        Me.imgHSlider4.Size = New System.Drawing.Size(75, 12)
        Me.imgHSlider4.BackColor = System.Drawing.Color.SteelBlue
        '
        'labPlayerName1
        '
        Me.labPlayerName1.Location = New System.Drawing.Point(55, 60)
        Me.labPlayerName1.Name = "labPlayerName1"
        Me.labPlayerName1.Size = New System.Drawing.Size(150, 16)
        Me.labPlayerName1.Text = ""
        '
        'imgPlayer5
        '
        Me.imgPlayer5.Location = New System.Drawing.Point(10, 284)
        Me.imgPlayer5.Name = "imgPlayer5"
        Me.imgPlayer5.Size = New System.Drawing.Size(40, 48)
        '
        'imgHSlider3
        '
        Me.imgHSlider3.Location = New System.Drawing.Point(490, 124)
        Me.imgHSlider3.Name = "imgHSlider3"
        Me.imgHSlider3.Size = New System.Drawing.Size(75, 12)
        Me.imgHSlider3.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgPlayer4
        '
        Me.imgPlayer4.Location = New System.Drawing.Point(10, 228)
        Me.imgPlayer4.Name = "imgPlayer4"
        Me.imgPlayer4.Size = New System.Drawing.Size(40, 48)
        '
        'imgHSlider2
        '
        Me.imgHSlider2.Location = New System.Drawing.Point(490, 94)
        Me.imgHSlider2.Name = "imgHSlider2"
        Me.imgHSlider2.Size = New System.Drawing.Size(75, 12)
        Me.imgHSlider2.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgPlayer3
        '
        Me.imgPlayer3.Location = New System.Drawing.Point(10, 172)
        Me.imgPlayer3.Name = "imgPlayer3"
        Me.imgPlayer3.Size = New System.Drawing.Size(40, 48)
        '
        'imgHSlider1
        '
        Me.imgHSlider1.Location = New System.Drawing.Point(490, 64)
        Me.imgHSlider1.Name = "imgHSlider1"
        Me.imgHSlider1.Size = New System.Drawing.Size(75, 12)
        Me.imgHSlider1.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgPlayer2
        '
        Me.imgPlayer2.Location = New System.Drawing.Point(10, 116)
        Me.imgPlayer2.Name = "imgPlayer2"
        Me.imgPlayer2.Size = New System.Drawing.Size(40, 48)
        '
        'chkHomeDouble5
        '
        Me.chkHomeDouble5.Location = New System.Drawing.Point(350, 304)
        Me.chkHomeDouble5.Name = "chkHomeDouble5"
        Me.chkHomeDouble5.Size = New System.Drawing.Size(70, 20)
        Me.chkHomeDouble5.Text = ""
        '
        'imgPlayer1
        '
        Me.imgPlayer1.Location = New System.Drawing.Point(10, 60)
        Me.imgPlayer1.Name = "imgPlayer1"
        Me.imgPlayer1.Size = New System.Drawing.Size(40, 48)
        '
        'cmbHomeDefender5
        '
        Me.cmbHomeDefender5.Location = New System.Drawing.Point(215, 304)
        Me.cmbHomeDefender5.Name = "cmbHomeDefender5"
        Me.cmbHomeDefender5.Size = New System.Drawing.Size(130, 21)
        '
        'labOppPlayer5
        '
        Me.labOppPlayer5.Location = New System.Drawing.Point(215, 284)
        Me.labOppPlayer5.Name = "labOppPlayer5"
        Me.labOppPlayer5.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer5.Text = ""
        '
        'chkHomeDouble4
        '
        Me.chkHomeDouble4.Location = New System.Drawing.Point(350, 248)
        Me.chkHomeDouble4.Name = "chkHomeDouble4"
        Me.chkHomeDouble4.Size = New System.Drawing.Size(70, 20)
        Me.chkHomeDouble4.Text = ""
        '
        'cmbHomeDefender4
        '
        Me.cmbHomeDefender4.Location = New System.Drawing.Point(215, 248)
        Me.cmbHomeDefender4.Name = "cmbHomeDefender4"
        Me.cmbHomeDefender4.Size = New System.Drawing.Size(130, 21)
        '
        'labOppPlayer4
        '
        Me.labOppPlayer4.Location = New System.Drawing.Point(215, 228)
        Me.labOppPlayer4.Name = "labOppPlayer4"
        Me.labOppPlayer4.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer4.Text = ""
        '
        'chkHomeDouble3
        '
        Me.chkHomeDouble3.Location = New System.Drawing.Point(350, 192)
        Me.chkHomeDouble3.Name = "chkHomeDouble3"
        Me.chkHomeDouble3.Size = New System.Drawing.Size(70, 20)
        Me.chkHomeDouble3.Text = ""
        '
        'cmbHomeDefender3
        '
        Me.cmbHomeDefender3.Location = New System.Drawing.Point(215, 192)
        Me.cmbHomeDefender3.Name = "cmbHomeDefender3"
        Me.cmbHomeDefender3.Size = New System.Drawing.Size(130, 21)
        '
        'labOppPlayer3
        '
        Me.labOppPlayer3.Location = New System.Drawing.Point(215, 172)
        Me.labOppPlayer3.Name = "labOppPlayer3"
        Me.labOppPlayer3.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer3.Text = ""
        '
        'chkHomeDouble2
        '
        Me.chkHomeDouble2.Location = New System.Drawing.Point(350, 136)
        Me.chkHomeDouble2.Name = "chkHomeDouble2"
        Me.chkHomeDouble2.Size = New System.Drawing.Size(70, 20)
        Me.chkHomeDouble2.Text = ""
        '
        'cmbHomeDefender2
        '
        Me.cmbHomeDefender2.Location = New System.Drawing.Point(215, 136)
        Me.cmbHomeDefender2.Name = "cmbHomeDefender2"
        Me.cmbHomeDefender2.Size = New System.Drawing.Size(130, 21)
        '
        'labOppPlayer2
        '
        Me.labOppPlayer2.Location = New System.Drawing.Point(215, 116)
        Me.labOppPlayer2.Name = "labOppPlayer2"
        Me.labOppPlayer2.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer2.Text = ""
        '
        'chkHomeDouble1
        '
        Me.chkHomeDouble1.Location = New System.Drawing.Point(350, 80)
        Me.chkHomeDouble1.Name = "chkHomeDouble1"
        Me.chkHomeDouble1.Size = New System.Drawing.Size(70, 20)
        Me.chkHomeDouble1.Text = ""
        '
        'cmbHomeDefender1
        '
        Me.cmbHomeDefender1.Location = New System.Drawing.Point(215, 80)
        Me.cmbHomeDefender1.Name = "cmbHomeDefender1"
        Me.cmbHomeDefender1.Size = New System.Drawing.Size(130, 21)
        '
        'labOppPlayer1
        '
        Me.labOppPlayer1.Location = New System.Drawing.Point(215, 60)
        Me.labOppPlayer1.Name = "labOppPlayer1"
        Me.labOppPlayer1.Size = New System.Drawing.Size(130, 16)
        Me.labOppPlayer1.Text = ""
        '
        'chkFoul0
        '
        Me.chkFoul0.Location = New System.Drawing.Point(440, 250)
        Me.chkFoul0.Name = "chkFoul0"
        Me.chkFoul0.Size = New System.Drawing.Size(105, 20)
        Me.chkFoul0.Text = "Foul"
        '
        'chkLastShot0
        '
        Me.chkLastShot0.Location = New System.Drawing.Point(770, 250)
        Me.chkLastShot0.Name = "chkLastShot0"
        Me.chkLastShot0.Size = New System.Drawing.Size(105, 20)
        Me.chkLastShot0.Text = "Last shot"
        '
        'chk2For10
        '
        Me.chk2For10.Location = New System.Drawing.Point(660, 250)
        Me.chk2For10.Name = "chk2For10"
        Me.chk2For10.Size = New System.Drawing.Size(105, 20)
        Me.chk2For10.Text = "2 for 1"
        '
        'chkShootThrees0
        '
        Me.chkShootThrees0.Location = New System.Drawing.Point(550, 250)
        Me.chkShootThrees0.Name = "chkShootThrees0"
        Me.chkShootThrees0.Size = New System.Drawing.Size(105, 20)
        Me.chkShootThrees0.Text = "Shoot threes"
        '
        'txtDefIntensity0
        '
        Me.txtDefIntensity0.Location = New System.Drawing.Point(440, 210)
        Me.txtDefIntensity0.Name = "txtDefIntensity0"
        Me.txtDefIntensity0.Size = New System.Drawing.Size(40, 20)
        '
        'txtFullCtD0
        '
        Me.txtFullCtD0.Location = New System.Drawing.Point(440, 180)
        Me.txtFullCtD0.Name = "txtFullCtD0"
        Me.txtFullCtD0.Size = New System.Drawing.Size(40, 20)
        '
        'txtCrashDefReb0
        '
        Me.txtCrashDefReb0.Location = New System.Drawing.Point(440, 120)
        Me.txtCrashDefReb0.Name = "txtCrashDefReb0"
        Me.txtCrashDefReb0.Size = New System.Drawing.Size(40, 20)
        '
        'txtCrashOffReb0
        '
        Me.txtCrashOffReb0.Location = New System.Drawing.Point(440, 90)
        Me.txtCrashOffReb0.Name = "txtCrashOffReb0"
        Me.txtCrashOffReb0.Size = New System.Drawing.Size(40, 20)
        '
        'txtOffPace0
        '
        Me.txtOffPace0.Location = New System.Drawing.Point(440, 60)
        Me.txtOffPace0.Name = "txtOffPace0"
        Me.txtOffPace0.Size = New System.Drawing.Size(40, 20)
        '
        'cmbOffSet0
        '
        Me.cmbOffSet0.Location = New System.Drawing.Point(580, 60)
        Me.cmbOffSet0.Name = "cmbOffSet0"
        Me.cmbOffSet0.Size = New System.Drawing.Size(170, 21)
        Me.cmbOffSet0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butOtherTeamStrategy0
        '
        Me.butOtherTeamStrategy0.Location = New System.Drawing.Point(760, 280)
        Me.butOtherTeamStrategy0.Name = "butOtherTeamStrategy0"
        Me.butOtherTeamStrategy0.Size = New System.Drawing.Size(90, 25)
        Me.butOtherTeamStrategy0.Text = "Other team"
        '
        'labHomeHeader0
        '
        Me.labHomeHeader0.Location = New System.Drawing.Point(10, 10)
        Me.labHomeHeader0.Name = "labHomeHeader0"
        Me.labHomeHeader0.Size = New System.Drawing.Size(400, 20)
        Me.labHomeHeader0.Text = ""
        '
        'labHomePlay9
        '
        Me.labHomePlay9.Location = New System.Drawing.Point(760, 192)
        Me.labHomePlay9.Name = "labHomePlay9"
        Me.labHomePlay9.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay9.Text = ""
        '
        'labHomePlay8
        '
        Me.labHomePlay8.Location = New System.Drawing.Point(760, 174)
        Me.labHomePlay8.Name = "labHomePlay8"
        Me.labHomePlay8.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay8.Text = ""
        '
        'labHomePlay7
        '
        Me.labHomePlay7.Location = New System.Drawing.Point(760, 156)
        Me.labHomePlay7.Name = "labHomePlay7"
        Me.labHomePlay7.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay7.Text = ""
        '
        'labHomePlay6
        '
        Me.labHomePlay6.Location = New System.Drawing.Point(760, 138)
        Me.labHomePlay6.Name = "labHomePlay6"
        Me.labHomePlay6.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay6.Text = ""
        '
        'labHomePlay5
        '
        Me.labHomePlay5.Location = New System.Drawing.Point(760, 120)
        Me.labHomePlay5.Name = "labHomePlay5"
        Me.labHomePlay5.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay5.Text = ""
        '
        'labHomePlay4
        '
        Me.labHomePlay4.Location = New System.Drawing.Point(760, 102)
        Me.labHomePlay4.Name = "labHomePlay4"
        Me.labHomePlay4.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay4.Text = ""
        '
        'labHomePlay3
        '
        Me.labHomePlay3.Location = New System.Drawing.Point(760, 84)
        Me.labHomePlay3.Name = "labHomePlay3"
        Me.labHomePlay3.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay3.Text = ""
        '
        'labHomePlay2
        '
        Me.labHomePlay2.Location = New System.Drawing.Point(760, 66)
        Me.labHomePlay2.Name = "labHomePlay2"
        Me.labHomePlay2.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay2.Text = ""
        '
        'labHomePlay1
        '
        Me.labHomePlay1.Location = New System.Drawing.Point(760, 48)
        Me.labHomePlay1.Name = "labHomePlay1"
        Me.labHomePlay1.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay1.Text = ""
        '
        'labHomePlay0
        '
        Me.labHomePlay0.Location = New System.Drawing.Point(760, 30)
        Me.labHomePlay0.Name = "labHomePlay0"
        Me.labHomePlay0.Size = New System.Drawing.Size(180, 16)
        Me.labHomePlay0.Text = ""
        '
        'picMadeShot
        '
        Me.picMadeShot.Location = New System.Drawing.Point(0, 0)
        Me.picMadeShot.Name = "picMadeShot"
        Me.picMadeShot.Size = New System.Drawing.Size(18, 18)
        Me.picMadeShot.Visible = False
        Me.picMadeShot.BackColor = System.Drawing.Color.LimeGreen
        '
        'picMissedShot
        '
        Me.picMissedShot.Location = New System.Drawing.Point(0, 0)
        Me.picMissedShot.Name = "picMissedShot"
        Me.picMissedShot.Size = New System.Drawing.Size(18, 18)
        Me.picMissedShot.Visible = False
        Me.picMissedShot.BackColor = System.Drawing.Color.Red
        '
        'labGCTime1
        '
        Me.labGCTime1.Location = New System.Drawing.Point(30, 5)
        Me.labGCTime1.Name = "labGCTime1"
        Me.labGCTime1.Size = New System.Drawing.Size(45, 16)
        Me.labGCTime1.BackColor = System.Drawing.Color.Transparent
        Me.labGCTime1.ForeColor = System.Drawing.Color.White
        Me.labGCTime1.Text = ""
        '
        'imgBase
        '
        Me.imgBase.Location = New System.Drawing.Point(0, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1000, 690)
        Me.imgBase.BackColor = System.Drawing.Color.Black
        '
        'frmGameCast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1000, 690)
        Me.Controls.Add(Me.labPlay0)
        Me.Controls.Add(Me.labPlay1)
        Me.Controls.Add(Me.imgPopupLogo)
        Me.Controls.Add(Me.labPopUp1)
        Me.Controls.Add(Me.imgRef_travel)
        Me.Controls.Add(Me.imgRef_timeout)
        Me.Controls.Add(Me.imgRef_offfoul)
        Me.Controls.Add(Me.imgRef_tech)
        Me.Controls.Add(Me.imgRef_kicked)
        Me.Controls.Add(Me.imgRef_deffoul)
        Me.Controls.Add(Me.imgRef_dead)
        Me.Controls.Add(Me.imgRef_10sec)
        Me.Controls.Add(Me.imgRef)
        Me.Controls.Add(Me.fraMomentum)
        Me.Controls.Add(Me.txtInPlay)
        Me.Controls.Add(Me.imgPopUp)
        Me.Controls.Add(Me.imgCourt)
        Me.Controls.Add(Me.ModAwayStatsGrid)
        Me.Controls.Add(Me.labAwayStats)
        Me.Controls.Add(Me.ModHomeStatsGrid)
        Me.Controls.Add(Me.labHomeStats)
        Me.Controls.Add(Me.labFouls1)
        Me.Controls.Add(Me.labFouls0)
        Me.Controls.Add(Me.lab3PPct1)
        Me.Controls.Add(Me.lab3P1)
        Me.Controls.Add(Me.labFTPct1)
        Me.Controls.Add(Me.labFT1)
        Me.Controls.Add(Me.labFGPct1)
        Me.Controls.Add(Me.labFG1)
        Me.Controls.Add(Me.labTurnovers1)
        Me.Controls.Add(Me.labSteals1)
        Me.Controls.Add(Me.labBlocks1)
        Me.Controls.Add(Me.labRebs1)
        Me.Controls.Add(Me.labOffRebs1)
        Me.Controls.Add(Me.lab3PPct0)
        Me.Controls.Add(Me.lab3P0)
        Me.Controls.Add(Me.labFTPct0)
        Me.Controls.Add(Me.labFT0)
        Me.Controls.Add(Me.labFGPct0)
        Me.Controls.Add(Me.labFG0)
        Me.Controls.Add(Me.labTurnovers0)
        Me.Controls.Add(Me.labSteals0)
        Me.Controls.Add(Me.labBlocks0)
        Me.Controls.Add(Me.labRebs0)
        Me.Controls.Add(Me.labOffRebs0)
        Me.Controls.Add(Me.txtPBP)
        Me.Controls.Add(Me.picHomeStripe1)
        Me.Controls.Add(Me.picAwayStripe1)
        Me.Controls.Add(Me.labTeam1)
        Me.Controls.Add(Me.labTeam0)
        Me.Controls.Add(Me.picAwayStripe2)
        Me.Controls.Add(Me.picHomeStripe2)
        Me.Controls.Add(Me.fraPanel10)
        Me.Controls.Add(Me.fraPanel9)
        Me.Controls.Add(Me.fraPanel7)
        Me.Controls.Add(Me.fraPanel8)
        Me.Controls.Add(Me.fraPanel5)
        Me.Controls.Add(Me.fraPanel6)
        Me.Controls.Add(Me.fraPanel2)
        Me.Controls.Add(Me.fraPanel3)
        Me.Controls.Add(Me.fraPanel4)
        Me.Controls.Add(Me.fraPanel1)
        Me.Controls.Add(Me.labGCTime0)
        Me.Controls.Add(Me.fraOptions)
        Me.Controls.Add(Me.fraStrategy1)
        Me.Controls.Add(Me.fraStrategy0)
        Me.Controls.Add(Me.imgBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmGameCast"
        Me.Text = "Game Cast"
        CType(Me.imgPopupLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_travel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_timeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_offfoul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_tech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_kicked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_deffoul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_dead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_10sec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPopUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCourt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModAwayStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModHomeStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGradient1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGCLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStratCover1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorRosterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStratCover0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeRosterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMadeShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMissedShot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMomentum.ResumeLayout(False)
        Me.imgCourt.ResumeLayout(False)
        Me.picHomeStripe1.ResumeLayout(False)
        Me.picAwayStripe1.ResumeLayout(False)
        Me.picAwayStripe2.ResumeLayout(False)
        Me.picHomeStripe2.ResumeLayout(False)
        Me.fraPanel10.ResumeLayout(False)
        Me.fraPanel9.ResumeLayout(False)
        Me.fraPanel7.ResumeLayout(False)
        Me.fraPanel8.ResumeLayout(False)
        Me.fraPanel5.ResumeLayout(False)
        Me.fraPanel6.ResumeLayout(False)
        Me.fraPanel2.ResumeLayout(False)
        Me.fraPanel3.ResumeLayout(False)
        Me.fraPanel4.ResumeLayout(False)
        Me.fraPanel1.ResumeLayout(False)
        Me.fraOptions.ResumeLayout(False)
        Me.fraStrategy1.ResumeLayout(False)
        Me.picTimeOutCover1.ResumeLayout(False)
        Me.fraStrategy0.ResumeLayout(False)
        Me.picTimeOutCover0.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
