Partial Class frmGameScreen
    Inherits LoadOnceForm

    Friend WithEvents fraOptions As System.Windows.Forms.Panel
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents butExit As System.Windows.Forms.Button
    Friend WithEvents chkHalf As System.Windows.Forms.CheckBox
    Friend WithEvents chkPause As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoSub As System.Windows.Forms.CheckBox
    Friend WithEvents fraStrategy1 As System.Windows.Forms.Panel
    Friend WithEvents picStratCover1 As System.Windows.Forms.PictureBox
    Friend WithEvents labAwayHeader0 As System.Windows.Forms.Label
    Friend WithEvents butCloseStrategy1 As System.Windows.Forms.Button
    Friend WithEvents picTimeOutCover1 As System.Windows.Forms.Panel
    Friend WithEvents cmbChoosePlay1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayer11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayer21 As System.Windows.Forms.ComboBox
    Friend WithEvents butStats1 As System.Windows.Forms.Button
    Friend WithEvents butRatings1 As System.Windows.Forms.Button
    Friend WithEvents VisitorRosterGrid As System.Windows.Forms.DataGridView
    Friend WithEvents VisitorStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgEN10 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN9 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN8 As System.Windows.Forms.PictureBox
    Friend WithEvents imgVSlider6 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN7 As System.Windows.Forms.PictureBox
    Friend WithEvents imgVSlider5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN6 As System.Windows.Forms.PictureBox
    Friend WithEvents imgVSlider4 As System.Windows.Forms.PictureBox
    Friend WithEvents labPFs10 As System.Windows.Forms.Label
    Friend WithEvents imgVSlider3 As System.Windows.Forms.PictureBox
    Friend WithEvents labPFs9 As System.Windows.Forms.Label
    Friend WithEvents imgVSlider2 As System.Windows.Forms.PictureBox
    Friend WithEvents labPFs8 As System.Windows.Forms.Label
    Friend WithEvents imgVSlider1 As System.Windows.Forms.PictureBox
    Friend WithEvents labPFs7 As System.Windows.Forms.Label
    Friend WithEvents chkAwayDouble5 As System.Windows.Forms.CheckBox
    Friend WithEvents labPFs6 As System.Windows.Forms.Label
    Friend WithEvents cmbAwayDefender5 As System.Windows.Forms.ComboBox
    Friend WithEvents labPlayerName10 As System.Windows.Forms.Label
    Friend WithEvents labOppPlayer10 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName9 As System.Windows.Forms.Label
    Friend WithEvents chkAwayDouble4 As System.Windows.Forms.CheckBox
    Friend WithEvents labPlayerName8 As System.Windows.Forms.Label
    Friend WithEvents cmbAwayDefender4 As System.Windows.Forms.ComboBox
    Friend WithEvents labPlayerName7 As System.Windows.Forms.Label
    Friend WithEvents labOppPlayer9 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName6 As System.Windows.Forms.Label
    Friend WithEvents chkAwayDouble3 As System.Windows.Forms.CheckBox
    Friend WithEvents imgPlayer10 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAwayDefender3 As System.Windows.Forms.ComboBox
    Friend WithEvents imgPlayer9 As System.Windows.Forms.PictureBox
    Friend WithEvents labOppPlayer8 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer8 As System.Windows.Forms.PictureBox
    Friend WithEvents chkAwayDouble2 As System.Windows.Forms.CheckBox
    Friend WithEvents imgPlayer7 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbAwayDefender2 As System.Windows.Forms.ComboBox
    Friend WithEvents imgPlayer6 As System.Windows.Forms.PictureBox
    Friend WithEvents labOppPlayer7 As System.Windows.Forms.Label
    Friend WithEvents chkAwayDouble1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAwayDefender1 As System.Windows.Forms.ComboBox
    Friend WithEvents labOppPlayer6 As System.Windows.Forms.Label
    Friend WithEvents chkFoul1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLastShot1 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2For11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShootThrees1 As System.Windows.Forms.CheckBox
    Friend WithEvents txtDefIntensity1 As System.Windows.Forms.TextBox
    Friend WithEvents txtFullCtD1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCrashDefReb1 As System.Windows.Forms.TextBox
    Friend WithEvents txtCrashOffReb1 As System.Windows.Forms.TextBox
    Friend WithEvents txtOffPace1 As System.Windows.Forms.TextBox
    Friend WithEvents cmbOffSet1 As System.Windows.Forms.ComboBox
    Friend WithEvents butOtherTeamStrategy1 As System.Windows.Forms.Button
    Friend WithEvents labAwayPlay9 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay8 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay7 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay6 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay5 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay4 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay3 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay2 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay1 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlay0 As System.Windows.Forms.Label
    Friend WithEvents fraStrategy0 As System.Windows.Forms.Panel
    Friend WithEvents picStratCover0 As System.Windows.Forms.PictureBox
    Friend WithEvents picTimeOutCover0 As System.Windows.Forms.Panel
    Friend WithEvents cmbPlayer20 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPlayer10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbChoosePlay0 As System.Windows.Forms.ComboBox
    Friend WithEvents butCloseStrategy0 As System.Windows.Forms.Button
    Friend WithEvents butStats0 As System.Windows.Forms.Button
    Friend WithEvents butRatings0 As System.Windows.Forms.Button
    Friend WithEvents HomeRosterGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HomeStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgEN5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEN1 As System.Windows.Forms.PictureBox
    Friend WithEvents labPFs5 As System.Windows.Forms.Label
    Friend WithEvents labPFs4 As System.Windows.Forms.Label
    Friend WithEvents labPFs3 As System.Windows.Forms.Label
    Friend WithEvents labPFs2 As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.fraOptions = New System.Windows.Forms.Panel()
        Me.butClose = New System.Windows.Forms.Button()
        Me.butExit = New System.Windows.Forms.Button()
        Me.chkHalf = New System.Windows.Forms.CheckBox()
        Me.chkPause = New System.Windows.Forms.CheckBox()
        Me.chkAutoSub = New System.Windows.Forms.CheckBox()
        Me.fraStrategy1 = New System.Windows.Forms.Panel()
        Me.picStratCover1 = New System.Windows.Forms.PictureBox()
        Me.labAwayHeader0 = New System.Windows.Forms.Label()
        Me.butCloseStrategy1 = New System.Windows.Forms.Button()
        Me.picTimeOutCover1 = New System.Windows.Forms.Panel()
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
        Me.picTimeOutCover0 = New System.Windows.Forms.Panel()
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
        Me.cmbOffFocus0 = New System.Windows.Forms.ComboBox()
        Me.cmbOffFocus1 = New System.Windows.Forms.ComboBox()
        Me.txtTransOff0 = New System.Windows.Forms.TextBox()
        Me.txtTransOff1 = New System.Windows.Forms.TextBox()
        Me.cmbPressureSet0 = New System.Windows.Forms.ComboBox()
        Me.cmbDefSet0 = New System.Windows.Forms.ComboBox()
        Me.cmbPressureSet1 = New System.Windows.Forms.ComboBox()
        Me.cmbDefSet1 = New System.Windows.Forms.ComboBox()
        Me.cmbTarget0 = New System.Windows.Forms.ComboBox()
        Me.cmbApproach0 = New System.Windows.Forms.ComboBox()
        Me.butMotivate0 = New System.Windows.Forms.Button()
        Me.cmbTarget1 = New System.Windows.Forms.ComboBox()
        Me.cmbApproach1 = New System.Windows.Forms.ComboBox()
        Me.butMotivate1 = New System.Windows.Forms.Button()
        Me.TickerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.HalfTimer = New System.Windows.Forms.Timer(Me.components)
        Me.MoveTimer = New System.Windows.Forms.Timer(Me.components)
        Me.PopupTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HomeRosterSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.HomeStatsSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwayRosterSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwayStatsSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgCourt = New System.Windows.Forms.PictureBox()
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
        Me.imgBall = New System.Windows.Forms.PictureBox()
        Me.imgAwayEN2 = New System.Windows.Forms.PictureBox()
        Me.imgAwayEN1 = New System.Windows.Forms.PictureBox()
        Me.imgAwayEN3 = New System.Windows.Forms.PictureBox()
        Me.imgAwayEN5 = New System.Windows.Forms.PictureBox()
        Me.imgAwayEN4 = New System.Windows.Forms.PictureBox()
        Me.imgHomeEN4 = New System.Windows.Forms.PictureBox()
        Me.imgHomeEN5 = New System.Windows.Forms.PictureBox()
        Me.imgHomeEN3 = New System.Windows.Forms.PictureBox()
        Me.imgHomeEN2 = New System.Windows.Forms.PictureBox()
        Me.imgHomeEN1 = New System.Windows.Forms.PictureBox()
        Me.labAwayNumber4 = New System.Windows.Forms.Label()
        Me.labAwayNumber5 = New System.Windows.Forms.Label()
        Me.labHomeNumber1 = New System.Windows.Forms.Label()
        Me.labHomeNumber2 = New System.Windows.Forms.Label()
        Me.imgPopUp = New System.Windows.Forms.PictureBox()
        Me.labHomeNumber5 = New System.Windows.Forms.Label()
        Me.labAwayNumber1 = New System.Windows.Forms.Label()
        Me.labHomeNumber3 = New System.Windows.Forms.Label()
        Me.labAwayNumber2 = New System.Windows.Forms.Label()
        Me.imgHome1 = New System.Windows.Forms.PictureBox()
        Me.labAwayNumber3 = New System.Windows.Forms.Label()
        Me.imgHome2 = New System.Windows.Forms.PictureBox()
        Me.labHomeNumber4 = New System.Windows.Forms.Label()
        Me.imgHome3 = New System.Windows.Forms.PictureBox()
        Me.imgHome4 = New System.Windows.Forms.PictureBox()
        Me.imgHome5 = New System.Windows.Forms.PictureBox()
        Me.imgAway1 = New System.Windows.Forms.PictureBox()
        Me.imgAway4 = New System.Windows.Forms.PictureBox()
        Me.imgAway2 = New System.Windows.Forms.PictureBox()
        Me.imgAway5 = New System.Windows.Forms.PictureBox()
        Me.imgAway3 = New System.Windows.Forms.PictureBox()
        Me.imgRedBox = New System.Windows.Forms.PictureBox()
        Me.imgGreenBox = New System.Windows.Forms.PictureBox()
        Me.picWithBall = New System.Windows.Forms.PictureBox()
        Me.imgPopupLogo = New System.Windows.Forms.PictureBox()
        Me.labPopUp1 = New System.Windows.Forms.Label()
        Me.labPlay1 = New System.Windows.Forms.Label()
        Me.labPlay0 = New System.Windows.Forms.Label()
        Me.fraGameScreenMod = New System.Windows.Forms.Panel()
        Me.HomeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwaySource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labFouls1 = New System.Windows.Forms.Label()
        Me.labFouls0 = New System.Windows.Forms.Label()
        Me.labTeam1 = New System.Windows.Forms.Label()
        Me.labTeam0 = New System.Windows.Forms.Label()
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
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox()
        Me.imgAwayLogo = New System.Windows.Forms.PictureBox()
        Me.ModAwayStatsGrid = New System.Windows.Forms.DataGridView()
        Me.ModHomeStatsGrid = New System.Windows.Forms.DataGridView()
        Me.labHomeStats = New System.Windows.Forms.Label()
        Me.labAwayStats = New System.Windows.Forms.Label()
        Me.txtPBP = New System.Windows.Forms.TextBox()
        Me.picAwayStripe1 = New System.Windows.Forms.Panel()
        Me.picHomeStripe1 = New System.Windows.Forms.Panel()
        Me.fraOptions.SuspendLayout()
        Me.fraStrategy1.SuspendLayout()
        Me.picTimeOutCover1.SuspendLayout()
        Me.fraStrategy0.SuspendLayout()
        Me.picTimeOutCover0.SuspendLayout()
        Me.imgCourt.SuspendLayout()
        Me.fraMomentum.SuspendLayout()
        Me.imgPopUp.SuspendLayout()
        Me.fraGameScreenMod.SuspendLayout()
        Me.picAwayStripe1.SuspendLayout()
        Me.picHomeStripe1.SuspendLayout()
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
        CType(Me.HomeRosterSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeStatsSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayRosterSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayStatsSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCourt, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.imgBall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayEN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayEN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayEN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayEN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayEN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeEN4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeEN5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeEN3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeEN2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeEN1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPopUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRedBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGreenBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWithBall, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPopupLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwaySource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModAwayStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModHomeStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraOptions
        '
        Me.fraOptions.Controls.Add(Me.butClose)
        Me.fraOptions.Controls.Add(Me.butExit)
        Me.fraOptions.Controls.Add(Me.chkHalf)
        Me.fraOptions.Controls.Add(Me.chkPause)
        Me.fraOptions.Controls.Add(Me.chkAutoSub)
        Me.fraOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraOptions.Visible = False
        Me.fraOptions.Location = New System.Drawing.Point(560, 200)
        Me.fraOptions.Name = "fraOptions"
        Me.fraOptions.Size = New System.Drawing.Size(260, 170)
        Me.fraOptions.TabIndex = 0
        '
        'butClose
        '
        Me.butClose.Text = "Close"
        Me.butClose.Location = New System.Drawing.Point(15, 120)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(110, 30)
        Me.butClose.TabIndex = 1
        '
        'butExit
        '
        Me.butExit.Text = "Exit Game"
        Me.butExit.Location = New System.Drawing.Point(135, 120)
        Me.butExit.Name = "butExit"
        Me.butExit.Size = New System.Drawing.Size(110, 30)
        Me.butExit.TabIndex = 2
        '
        'chkHalf
        '
        Me.chkHalf.ForeColor = System.Drawing.Color.White
        Me.chkHalf.BackColor = System.Drawing.Color.Transparent
        Me.chkHalf.Text = "Pause at halftime"
        Me.chkHalf.Location = New System.Drawing.Point(15, 40)
        Me.chkHalf.Name = "chkHalf"
        Me.chkHalf.Size = New System.Drawing.Size(230, 20)
        Me.chkHalf.TabIndex = 3
        '
        'chkPause
        '
        Me.chkPause.ForeColor = System.Drawing.Color.White
        Me.chkPause.BackColor = System.Drawing.Color.Transparent
        Me.chkPause.Text = "Pause"
        Me.chkPause.Location = New System.Drawing.Point(15, 15)
        Me.chkPause.Name = "chkPause"
        Me.chkPause.Size = New System.Drawing.Size(230, 20)
        Me.chkPause.TabIndex = 4
        '
        'chkAutoSub
        '
        Me.chkAutoSub.ForeColor = System.Drawing.Color.White
        Me.chkAutoSub.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoSub.Text = "Auto substitutions"
        Me.chkAutoSub.Location = New System.Drawing.Point(15, 65)
        Me.chkAutoSub.Name = "chkAutoSub"
        Me.chkAutoSub.Size = New System.Drawing.Size(230, 20)
        Me.chkAutoSub.TabIndex = 5
        '
        'fraStrategy1
        '
        Me.fraStrategy1.Controls.Add(Me.picStratCover1)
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
        Me.fraStrategy1.Controls.Add(Me.cmbOffFocus1)
        Me.fraStrategy1.Controls.Add(Me.txtTransOff1)
        Me.fraStrategy1.Controls.Add(Me.cmbPressureSet1)
        Me.fraStrategy1.Controls.Add(Me.cmbDefSet1)
        Me.fraStrategy1.Controls.Add(Me.cmbTarget1)
        Me.fraStrategy1.Controls.Add(Me.cmbApproach1)
        Me.fraStrategy1.Controls.Add(Me.butMotivate1)
        Me.fraStrategy1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraStrategy1.Visible = False
        Me.fraStrategy1.Location = New System.Drawing.Point(7, 0)
        Me.fraStrategy1.Name = "fraStrategy1"
        Me.fraStrategy1.Size = New System.Drawing.Size(1000, 640)
        Me.fraStrategy1.TabIndex = 6
        '
        'picStratCover1
        '
        Me.picStratCover1.BackColor = System.Drawing.Color.Transparent
        Me.picStratCover1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStratCover1.TabStop = False
        Me.picStratCover1.Visible = False
        Me.picStratCover1.Location = New System.Drawing.Point(0, 0)
        Me.picStratCover1.Name = "picStratCover1"
        Me.picStratCover1.Size = New System.Drawing.Size(1000, 640)
        Me.picStratCover1.TabIndex = 7
        '
        'labAwayHeader0
        '
        Me.labAwayHeader0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayHeader0.ForeColor = System.Drawing.Color.White
        Me.labAwayHeader0.Location = New System.Drawing.Point(10, 8)
        Me.labAwayHeader0.Name = "labAwayHeader0"
        Me.labAwayHeader0.Size = New System.Drawing.Size(480, 20)
        Me.labAwayHeader0.TabIndex = 8
        '
        'butCloseStrategy1
        '
        Me.butCloseStrategy1.Text = "Close"
        Me.butCloseStrategy1.Location = New System.Drawing.Point(10, 600)
        Me.butCloseStrategy1.Name = "butCloseStrategy1"
        Me.butCloseStrategy1.Size = New System.Drawing.Size(110, 30)
        Me.butCloseStrategy1.TabIndex = 9
        '
        'picTimeOutCover1
        '
        Me.picTimeOutCover1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.picTimeOutCover1.Visible = False
        Me.picTimeOutCover1.Location = New System.Drawing.Point(500, 0)
        Me.picTimeOutCover1.Name = "picTimeOutCover1"
        Me.picTimeOutCover1.Size = New System.Drawing.Size(500, 640)
        Me.picTimeOutCover1.TabIndex = 10
        '
        'cmbChoosePlay1
        '
        Me.cmbChoosePlay1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChoosePlay1.FormattingEnabled = True
        Me.cmbChoosePlay1.Location = New System.Drawing.Point(500, 400)
        Me.cmbChoosePlay1.Name = "cmbChoosePlay1"
        Me.cmbChoosePlay1.Size = New System.Drawing.Size(240, 21)
        Me.cmbChoosePlay1.TabIndex = 11
        '
        'cmbPlayer11
        '
        Me.cmbPlayer11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer11.FormattingEnabled = True
        Me.cmbPlayer11.Location = New System.Drawing.Point(750, 400)
        Me.cmbPlayer11.Name = "cmbPlayer11"
        Me.cmbPlayer11.Size = New System.Drawing.Size(115, 21)
        Me.cmbPlayer11.TabIndex = 12
        '
        'cmbPlayer21
        '
        Me.cmbPlayer21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer21.FormattingEnabled = True
        Me.cmbPlayer21.Location = New System.Drawing.Point(870, 400)
        Me.cmbPlayer21.Name = "cmbPlayer21"
        Me.cmbPlayer21.Size = New System.Drawing.Size(115, 21)
        Me.cmbPlayer21.TabIndex = 13
        '
        'butStats1
        '
        Me.butStats1.Text = "Stats"
        Me.butStats1.Location = New System.Drawing.Point(130, 600)
        Me.butStats1.Name = "butStats1"
        Me.butStats1.Size = New System.Drawing.Size(110, 30)
        Me.butStats1.TabIndex = 14
        '
        'butRatings1
        '
        Me.butRatings1.Text = "Ratings"
        Me.butRatings1.Location = New System.Drawing.Point(250, 600)
        Me.butRatings1.Name = "butRatings1"
        Me.butRatings1.Size = New System.Drawing.Size(110, 30)
        Me.butRatings1.TabIndex = 15
        '
        'VisitorRosterGrid
        '
        Me.VisitorRosterGrid.AllowUserToAddRows = False
        Me.VisitorRosterGrid.AllowUserToDeleteRows = False
        Me.VisitorRosterGrid.ReadOnly = True
        Me.VisitorRosterGrid.RowHeadersVisible = False
        Me.VisitorRosterGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.VisitorRosterGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.VisitorRosterGrid.Location = New System.Drawing.Point(10, 32)
        Me.VisitorRosterGrid.Name = "VisitorRosterGrid"
        Me.VisitorRosterGrid.Size = New System.Drawing.Size(480, 300)
        Me.VisitorRosterGrid.TabIndex = 16
        '
        'VisitorStatsGrid
        '
        Me.VisitorStatsGrid.AllowUserToAddRows = False
        Me.VisitorStatsGrid.AllowUserToDeleteRows = False
        Me.VisitorStatsGrid.ReadOnly = True
        Me.VisitorStatsGrid.RowHeadersVisible = False
        Me.VisitorStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.VisitorStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.VisitorStatsGrid.Location = New System.Drawing.Point(10, 340)
        Me.VisitorStatsGrid.Name = "VisitorStatsGrid"
        Me.VisitorStatsGrid.Size = New System.Drawing.Size(480, 250)
        Me.VisitorStatsGrid.TabIndex = 17
        '
        'imgEN10
        '
        Me.imgEN10.BackColor = System.Drawing.Color.Transparent
        Me.imgEN10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN10.TabStop = False
        Me.imgEN10.Location = New System.Drawing.Point(892, 132)
        Me.imgEN10.Name = "imgEN10"
        Me.imgEN10.Size = New System.Drawing.Size(100, 6)
        Me.imgEN10.TabIndex = 18
        '
        'imgEN9
        '
        Me.imgEN9.BackColor = System.Drawing.Color.Transparent
        Me.imgEN9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN9.TabStop = False
        Me.imgEN9.Location = New System.Drawing.Point(794, 132)
        Me.imgEN9.Name = "imgEN9"
        Me.imgEN9.Size = New System.Drawing.Size(100, 6)
        Me.imgEN9.TabIndex = 19
        '
        'imgEN8
        '
        Me.imgEN8.BackColor = System.Drawing.Color.Transparent
        Me.imgEN8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN8.TabStop = False
        Me.imgEN8.Location = New System.Drawing.Point(696, 132)
        Me.imgEN8.Name = "imgEN8"
        Me.imgEN8.Size = New System.Drawing.Size(100, 6)
        Me.imgEN8.TabIndex = 20
        '
        'imgVSlider6
        '
        Me.imgVSlider6.BackColor = System.Drawing.Color.Transparent
        Me.imgVSlider6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVSlider6.TabStop = False
        Me.imgVSlider6.Location = New System.Drawing.Point(795, 359)
        Me.imgVSlider6.Name = "imgVSlider6"
        Me.imgVSlider6.Size = New System.Drawing.Size(190, 14)
        Me.imgVSlider6.TabIndex = 21
        '
        'imgEN7
        '
        Me.imgEN7.BackColor = System.Drawing.Color.Transparent
        Me.imgEN7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN7.TabStop = False
        Me.imgEN7.Location = New System.Drawing.Point(598, 132)
        Me.imgEN7.Name = "imgEN7"
        Me.imgEN7.Size = New System.Drawing.Size(100, 6)
        Me.imgEN7.TabIndex = 22
        '
        'imgVSlider5
        '
        Me.imgVSlider5.BackColor = System.Drawing.Color.Transparent
        Me.imgVSlider5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVSlider5.TabStop = False
        Me.imgVSlider5.Location = New System.Drawing.Point(795, 333)
        Me.imgVSlider5.Name = "imgVSlider5"
        Me.imgVSlider5.Size = New System.Drawing.Size(190, 14)
        Me.imgVSlider5.TabIndex = 23
        '
        'imgEN6
        '
        Me.imgEN6.BackColor = System.Drawing.Color.Transparent
        Me.imgEN6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN6.TabStop = False
        Me.imgEN6.Location = New System.Drawing.Point(500, 132)
        Me.imgEN6.Name = "imgEN6"
        Me.imgEN6.Size = New System.Drawing.Size(100, 6)
        Me.imgEN6.TabIndex = 24
        '
        'imgVSlider4
        '
        Me.imgVSlider4.BackColor = System.Drawing.Color.Transparent
        Me.imgVSlider4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVSlider4.TabStop = False
        Me.imgVSlider4.Location = New System.Drawing.Point(795, 307)
        Me.imgVSlider4.Name = "imgVSlider4"
        Me.imgVSlider4.Size = New System.Drawing.Size(190, 14)
        Me.imgVSlider4.TabIndex = 25
        '
        'labPFs10
        '
        Me.labPFs10.BackColor = System.Drawing.Color.Transparent
        Me.labPFs10.ForeColor = System.Drawing.Color.White
        Me.labPFs10.Location = New System.Drawing.Point(892, 140)
        Me.labPFs10.Name = "labPFs10"
        Me.labPFs10.Size = New System.Drawing.Size(94, 16)
        Me.labPFs10.TabIndex = 26
        '
        'imgVSlider3
        '
        Me.imgVSlider3.BackColor = System.Drawing.Color.Transparent
        Me.imgVSlider3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVSlider3.TabStop = False
        Me.imgVSlider3.Location = New System.Drawing.Point(795, 281)
        Me.imgVSlider3.Name = "imgVSlider3"
        Me.imgVSlider3.Size = New System.Drawing.Size(190, 14)
        Me.imgVSlider3.TabIndex = 27
        '
        'labPFs9
        '
        Me.labPFs9.BackColor = System.Drawing.Color.Transparent
        Me.labPFs9.ForeColor = System.Drawing.Color.White
        Me.labPFs9.Location = New System.Drawing.Point(794, 140)
        Me.labPFs9.Name = "labPFs9"
        Me.labPFs9.Size = New System.Drawing.Size(94, 16)
        Me.labPFs9.TabIndex = 28
        '
        'imgVSlider2
        '
        Me.imgVSlider2.BackColor = System.Drawing.Color.Transparent
        Me.imgVSlider2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVSlider2.TabStop = False
        Me.imgVSlider2.Location = New System.Drawing.Point(795, 255)
        Me.imgVSlider2.Name = "imgVSlider2"
        Me.imgVSlider2.Size = New System.Drawing.Size(190, 14)
        Me.imgVSlider2.TabIndex = 29
        '
        'labPFs8
        '
        Me.labPFs8.BackColor = System.Drawing.Color.Transparent
        Me.labPFs8.ForeColor = System.Drawing.Color.White
        Me.labPFs8.Location = New System.Drawing.Point(696, 140)
        Me.labPFs8.Name = "labPFs8"
        Me.labPFs8.Size = New System.Drawing.Size(94, 16)
        Me.labPFs8.TabIndex = 30
        '
        'imgVSlider1
        '
        Me.imgVSlider1.BackColor = System.Drawing.Color.Transparent
        Me.imgVSlider1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVSlider1.TabStop = False
        Me.imgVSlider1.Location = New System.Drawing.Point(795, 229)
        Me.imgVSlider1.Name = "imgVSlider1"
        Me.imgVSlider1.Size = New System.Drawing.Size(190, 14)
        Me.imgVSlider1.TabIndex = 31
        '
        'labPFs7
        '
        Me.labPFs7.BackColor = System.Drawing.Color.Transparent
        Me.labPFs7.ForeColor = System.Drawing.Color.White
        Me.labPFs7.Location = New System.Drawing.Point(598, 140)
        Me.labPFs7.Name = "labPFs7"
        Me.labPFs7.Size = New System.Drawing.Size(94, 16)
        Me.labPFs7.TabIndex = 32
        '
        'chkAwayDouble5
        '
        Me.chkAwayDouble5.ForeColor = System.Drawing.Color.White
        Me.chkAwayDouble5.BackColor = System.Drawing.Color.Transparent
        Me.chkAwayDouble5.Text = "Double"
        Me.chkAwayDouble5.Location = New System.Drawing.Point(892, 182)
        Me.chkAwayDouble5.Name = "chkAwayDouble5"
        Me.chkAwayDouble5.Size = New System.Drawing.Size(94, 18)
        Me.chkAwayDouble5.TabIndex = 33
        '
        'labPFs6
        '
        Me.labPFs6.BackColor = System.Drawing.Color.Transparent
        Me.labPFs6.ForeColor = System.Drawing.Color.White
        Me.labPFs6.Location = New System.Drawing.Point(500, 140)
        Me.labPFs6.Name = "labPFs6"
        Me.labPFs6.Size = New System.Drawing.Size(94, 16)
        Me.labPFs6.TabIndex = 34
        '
        'cmbAwayDefender5
        '
        Me.cmbAwayDefender5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayDefender5.FormattingEnabled = True
        Me.cmbAwayDefender5.Location = New System.Drawing.Point(892, 158)
        Me.cmbAwayDefender5.Name = "cmbAwayDefender5"
        Me.cmbAwayDefender5.Size = New System.Drawing.Size(94, 21)
        Me.cmbAwayDefender5.TabIndex = 35
        '
        'labPlayerName10
        '
        Me.labPlayerName10.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName10.ForeColor = System.Drawing.Color.White
        Me.labPlayerName10.Location = New System.Drawing.Point(892, 114)
        Me.labPlayerName10.Name = "labPlayerName10"
        Me.labPlayerName10.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName10.TabIndex = 36
        '
        'labOppPlayer10
        '
        Me.labOppPlayer10.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer10.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer10.Location = New System.Drawing.Point(892, 202)
        Me.labOppPlayer10.Name = "labOppPlayer10"
        Me.labOppPlayer10.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer10.TabIndex = 37
        '
        'labPlayerName9
        '
        Me.labPlayerName9.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName9.ForeColor = System.Drawing.Color.White
        Me.labPlayerName9.Location = New System.Drawing.Point(794, 114)
        Me.labPlayerName9.Name = "labPlayerName9"
        Me.labPlayerName9.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName9.TabIndex = 38
        '
        'chkAwayDouble4
        '
        Me.chkAwayDouble4.ForeColor = System.Drawing.Color.White
        Me.chkAwayDouble4.BackColor = System.Drawing.Color.Transparent
        Me.chkAwayDouble4.Text = "Double"
        Me.chkAwayDouble4.Location = New System.Drawing.Point(794, 182)
        Me.chkAwayDouble4.Name = "chkAwayDouble4"
        Me.chkAwayDouble4.Size = New System.Drawing.Size(94, 18)
        Me.chkAwayDouble4.TabIndex = 39
        '
        'labPlayerName8
        '
        Me.labPlayerName8.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName8.ForeColor = System.Drawing.Color.White
        Me.labPlayerName8.Location = New System.Drawing.Point(696, 114)
        Me.labPlayerName8.Name = "labPlayerName8"
        Me.labPlayerName8.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName8.TabIndex = 40
        '
        'cmbAwayDefender4
        '
        Me.cmbAwayDefender4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayDefender4.FormattingEnabled = True
        Me.cmbAwayDefender4.Location = New System.Drawing.Point(794, 158)
        Me.cmbAwayDefender4.Name = "cmbAwayDefender4"
        Me.cmbAwayDefender4.Size = New System.Drawing.Size(94, 21)
        Me.cmbAwayDefender4.TabIndex = 41
        '
        'labPlayerName7
        '
        Me.labPlayerName7.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName7.ForeColor = System.Drawing.Color.White
        Me.labPlayerName7.Location = New System.Drawing.Point(598, 114)
        Me.labPlayerName7.Name = "labPlayerName7"
        Me.labPlayerName7.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName7.TabIndex = 42
        '
        'labOppPlayer9
        '
        Me.labOppPlayer9.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer9.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer9.Location = New System.Drawing.Point(794, 202)
        Me.labOppPlayer9.Name = "labOppPlayer9"
        Me.labOppPlayer9.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer9.TabIndex = 43
        '
        'labPlayerName6
        '
        Me.labPlayerName6.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName6.ForeColor = System.Drawing.Color.White
        Me.labPlayerName6.Location = New System.Drawing.Point(500, 114)
        Me.labPlayerName6.Name = "labPlayerName6"
        Me.labPlayerName6.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName6.TabIndex = 44
        '
        'chkAwayDouble3
        '
        Me.chkAwayDouble3.ForeColor = System.Drawing.Color.White
        Me.chkAwayDouble3.BackColor = System.Drawing.Color.Transparent
        Me.chkAwayDouble3.Text = "Double"
        Me.chkAwayDouble3.Location = New System.Drawing.Point(696, 182)
        Me.chkAwayDouble3.Name = "chkAwayDouble3"
        Me.chkAwayDouble3.Size = New System.Drawing.Size(94, 18)
        Me.chkAwayDouble3.TabIndex = 45
        '
        'imgPlayer10
        '
        Me.imgPlayer10.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer10.TabStop = False
        Me.imgPlayer10.Location = New System.Drawing.Point(892, 32)
        Me.imgPlayer10.Name = "imgPlayer10"
        Me.imgPlayer10.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer10.TabIndex = 46
        '
        'cmbAwayDefender3
        '
        Me.cmbAwayDefender3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayDefender3.FormattingEnabled = True
        Me.cmbAwayDefender3.Location = New System.Drawing.Point(696, 158)
        Me.cmbAwayDefender3.Name = "cmbAwayDefender3"
        Me.cmbAwayDefender3.Size = New System.Drawing.Size(94, 21)
        Me.cmbAwayDefender3.TabIndex = 47
        '
        'imgPlayer9
        '
        Me.imgPlayer9.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer9.TabStop = False
        Me.imgPlayer9.Location = New System.Drawing.Point(794, 32)
        Me.imgPlayer9.Name = "imgPlayer9"
        Me.imgPlayer9.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer9.TabIndex = 48
        '
        'labOppPlayer8
        '
        Me.labOppPlayer8.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer8.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer8.Location = New System.Drawing.Point(696, 202)
        Me.labOppPlayer8.Name = "labOppPlayer8"
        Me.labOppPlayer8.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer8.TabIndex = 49
        '
        'imgPlayer8
        '
        Me.imgPlayer8.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer8.TabStop = False
        Me.imgPlayer8.Location = New System.Drawing.Point(696, 32)
        Me.imgPlayer8.Name = "imgPlayer8"
        Me.imgPlayer8.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer8.TabIndex = 50
        '
        'chkAwayDouble2
        '
        Me.chkAwayDouble2.ForeColor = System.Drawing.Color.White
        Me.chkAwayDouble2.BackColor = System.Drawing.Color.Transparent
        Me.chkAwayDouble2.Text = "Double"
        Me.chkAwayDouble2.Location = New System.Drawing.Point(598, 182)
        Me.chkAwayDouble2.Name = "chkAwayDouble2"
        Me.chkAwayDouble2.Size = New System.Drawing.Size(94, 18)
        Me.chkAwayDouble2.TabIndex = 51
        '
        'imgPlayer7
        '
        Me.imgPlayer7.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer7.TabStop = False
        Me.imgPlayer7.Location = New System.Drawing.Point(598, 32)
        Me.imgPlayer7.Name = "imgPlayer7"
        Me.imgPlayer7.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer7.TabIndex = 52
        '
        'cmbAwayDefender2
        '
        Me.cmbAwayDefender2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayDefender2.FormattingEnabled = True
        Me.cmbAwayDefender2.Location = New System.Drawing.Point(598, 158)
        Me.cmbAwayDefender2.Name = "cmbAwayDefender2"
        Me.cmbAwayDefender2.Size = New System.Drawing.Size(94, 21)
        Me.cmbAwayDefender2.TabIndex = 53
        '
        'imgPlayer6
        '
        Me.imgPlayer6.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer6.TabStop = False
        Me.imgPlayer6.Location = New System.Drawing.Point(500, 32)
        Me.imgPlayer6.Name = "imgPlayer6"
        Me.imgPlayer6.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer6.TabIndex = 54
        '
        'labOppPlayer7
        '
        Me.labOppPlayer7.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer7.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer7.Location = New System.Drawing.Point(598, 202)
        Me.labOppPlayer7.Name = "labOppPlayer7"
        Me.labOppPlayer7.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer7.TabIndex = 55
        '
        'chkAwayDouble1
        '
        Me.chkAwayDouble1.ForeColor = System.Drawing.Color.White
        Me.chkAwayDouble1.BackColor = System.Drawing.Color.Transparent
        Me.chkAwayDouble1.Text = "Double"
        Me.chkAwayDouble1.Location = New System.Drawing.Point(500, 182)
        Me.chkAwayDouble1.Name = "chkAwayDouble1"
        Me.chkAwayDouble1.Size = New System.Drawing.Size(94, 18)
        Me.chkAwayDouble1.TabIndex = 56
        '
        'cmbAwayDefender1
        '
        Me.cmbAwayDefender1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayDefender1.FormattingEnabled = True
        Me.cmbAwayDefender1.Location = New System.Drawing.Point(500, 158)
        Me.cmbAwayDefender1.Name = "cmbAwayDefender1"
        Me.cmbAwayDefender1.Size = New System.Drawing.Size(94, 21)
        Me.cmbAwayDefender1.TabIndex = 57
        '
        'labOppPlayer6
        '
        Me.labOppPlayer6.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer6.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer6.Location = New System.Drawing.Point(500, 202)
        Me.labOppPlayer6.Name = "labOppPlayer6"
        Me.labOppPlayer6.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer6.TabIndex = 58
        '
        'chkFoul1
        '
        Me.chkFoul1.ForeColor = System.Drawing.Color.White
        Me.chkFoul1.BackColor = System.Drawing.Color.Transparent
        Me.chkFoul1.Text = "Foul"
        Me.chkFoul1.Location = New System.Drawing.Point(500, 535)
        Me.chkFoul1.Name = "chkFoul1"
        Me.chkFoul1.Size = New System.Drawing.Size(120, 20)
        Me.chkFoul1.TabIndex = 59
        '
        'chkLastShot1
        '
        Me.chkLastShot1.ForeColor = System.Drawing.Color.White
        Me.chkLastShot1.BackColor = System.Drawing.Color.Transparent
        Me.chkLastShot1.Text = "Last Shot"
        Me.chkLastShot1.Location = New System.Drawing.Point(620, 535)
        Me.chkLastShot1.Name = "chkLastShot1"
        Me.chkLastShot1.Size = New System.Drawing.Size(120, 20)
        Me.chkLastShot1.TabIndex = 60
        '
        'chk2For11
        '
        Me.chk2For11.ForeColor = System.Drawing.Color.White
        Me.chk2For11.BackColor = System.Drawing.Color.Transparent
        Me.chk2For11.Text = "2 for 1"
        Me.chk2For11.Location = New System.Drawing.Point(740, 535)
        Me.chk2For11.Name = "chk2For11"
        Me.chk2For11.Size = New System.Drawing.Size(120, 20)
        Me.chk2For11.TabIndex = 61
        '
        'chkShootThrees1
        '
        Me.chkShootThrees1.ForeColor = System.Drawing.Color.White
        Me.chkShootThrees1.BackColor = System.Drawing.Color.Transparent
        Me.chkShootThrees1.Text = "Shoot Threes"
        Me.chkShootThrees1.Location = New System.Drawing.Point(860, 535)
        Me.chkShootThrees1.Name = "chkShootThrees1"
        Me.chkShootThrees1.Size = New System.Drawing.Size(130, 20)
        Me.chkShootThrees1.TabIndex = 62
        '
        'txtDefIntensity1
        '
        Me.txtDefIntensity1.Location = New System.Drawing.Point(750, 330)
        Me.txtDefIntensity1.Name = "txtDefIntensity1"
        Me.txtDefIntensity1.Size = New System.Drawing.Size(40, 20)
        Me.txtDefIntensity1.TabIndex = 63
        '
        'txtFullCtD1
        '
        Me.txtFullCtD1.Location = New System.Drawing.Point(750, 356)
        Me.txtFullCtD1.Name = "txtFullCtD1"
        Me.txtFullCtD1.Size = New System.Drawing.Size(40, 20)
        Me.txtFullCtD1.TabIndex = 64
        '
        'txtCrashDefReb1
        '
        Me.txtCrashDefReb1.Location = New System.Drawing.Point(750, 304)
        Me.txtCrashDefReb1.Name = "txtCrashDefReb1"
        Me.txtCrashDefReb1.Size = New System.Drawing.Size(40, 20)
        Me.txtCrashDefReb1.TabIndex = 65
        '
        'txtCrashOffReb1
        '
        Me.txtCrashOffReb1.Location = New System.Drawing.Point(750, 278)
        Me.txtCrashOffReb1.Name = "txtCrashOffReb1"
        Me.txtCrashOffReb1.Size = New System.Drawing.Size(40, 20)
        Me.txtCrashOffReb1.TabIndex = 66
        '
        'txtOffPace1
        '
        Me.txtOffPace1.Location = New System.Drawing.Point(750, 226)
        Me.txtOffPace1.Name = "txtOffPace1"
        Me.txtOffPace1.Size = New System.Drawing.Size(40, 20)
        Me.txtOffPace1.TabIndex = 67
        '
        'cmbOffSet1
        '
        Me.cmbOffSet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffSet1.FormattingEnabled = True
        Me.cmbOffSet1.Location = New System.Drawing.Point(500, 426)
        Me.cmbOffSet1.Name = "cmbOffSet1"
        Me.cmbOffSet1.Size = New System.Drawing.Size(240, 21)
        Me.cmbOffSet1.TabIndex = 68
        '
        'butOtherTeamStrategy1
        '
        Me.butOtherTeamStrategy1.Text = "Other Team"
        Me.butOtherTeamStrategy1.Location = New System.Drawing.Point(370, 600)
        Me.butOtherTeamStrategy1.Name = "butOtherTeamStrategy1"
        Me.butOtherTeamStrategy1.Size = New System.Drawing.Size(120, 30)
        Me.butOtherTeamStrategy1.TabIndex = 69
        '
        'labAwayPlay9
        '
        Me.labAwayPlay9.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay9.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay9.Location = New System.Drawing.Point(500, 379)
        Me.labAwayPlay9.Name = "labAwayPlay9"
        Me.labAwayPlay9.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay9.TabIndex = 70
        '
        'labAwayPlay8
        '
        Me.labAwayPlay8.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay8.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay8.Location = New System.Drawing.Point(500, 362)
        Me.labAwayPlay8.Name = "labAwayPlay8"
        Me.labAwayPlay8.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay8.TabIndex = 71
        '
        'labAwayPlay7
        '
        Me.labAwayPlay7.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay7.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay7.Location = New System.Drawing.Point(500, 345)
        Me.labAwayPlay7.Name = "labAwayPlay7"
        Me.labAwayPlay7.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay7.TabIndex = 72
        '
        'labAwayPlay6
        '
        Me.labAwayPlay6.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay6.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay6.Location = New System.Drawing.Point(500, 328)
        Me.labAwayPlay6.Name = "labAwayPlay6"
        Me.labAwayPlay6.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay6.TabIndex = 73
        '
        'labAwayPlay5
        '
        Me.labAwayPlay5.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay5.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay5.Location = New System.Drawing.Point(500, 311)
        Me.labAwayPlay5.Name = "labAwayPlay5"
        Me.labAwayPlay5.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay5.TabIndex = 74
        '
        'labAwayPlay4
        '
        Me.labAwayPlay4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay4.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay4.Location = New System.Drawing.Point(500, 294)
        Me.labAwayPlay4.Name = "labAwayPlay4"
        Me.labAwayPlay4.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay4.TabIndex = 75
        '
        'labAwayPlay3
        '
        Me.labAwayPlay3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay3.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay3.Location = New System.Drawing.Point(500, 277)
        Me.labAwayPlay3.Name = "labAwayPlay3"
        Me.labAwayPlay3.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay3.TabIndex = 76
        '
        'labAwayPlay2
        '
        Me.labAwayPlay2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay2.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay2.Location = New System.Drawing.Point(500, 260)
        Me.labAwayPlay2.Name = "labAwayPlay2"
        Me.labAwayPlay2.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay2.TabIndex = 77
        '
        'labAwayPlay1
        '
        Me.labAwayPlay1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay1.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay1.Location = New System.Drawing.Point(500, 243)
        Me.labAwayPlay1.Name = "labAwayPlay1"
        Me.labAwayPlay1.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay1.TabIndex = 78
        '
        'labAwayPlay0
        '
        Me.labAwayPlay0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlay0.ForeColor = System.Drawing.Color.White
        Me.labAwayPlay0.Location = New System.Drawing.Point(500, 226)
        Me.labAwayPlay0.Name = "labAwayPlay0"
        Me.labAwayPlay0.Size = New System.Drawing.Size(240, 16)
        Me.labAwayPlay0.TabIndex = 79
        '
        'fraStrategy0
        '
        Me.fraStrategy0.Controls.Add(Me.picStratCover0)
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
        Me.fraStrategy0.Controls.Add(Me.cmbOffFocus0)
        Me.fraStrategy0.Controls.Add(Me.txtTransOff0)
        Me.fraStrategy0.Controls.Add(Me.cmbPressureSet0)
        Me.fraStrategy0.Controls.Add(Me.cmbDefSet0)
        Me.fraStrategy0.Controls.Add(Me.cmbTarget0)
        Me.fraStrategy0.Controls.Add(Me.cmbApproach0)
        Me.fraStrategy0.Controls.Add(Me.butMotivate0)
        Me.fraStrategy0.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraStrategy0.Visible = False
        Me.fraStrategy0.Location = New System.Drawing.Point(7, 0)
        Me.fraStrategy0.Name = "fraStrategy0"
        Me.fraStrategy0.Size = New System.Drawing.Size(1000, 640)
        Me.fraStrategy0.TabIndex = 80
        '
        'picStratCover0
        '
        Me.picStratCover0.BackColor = System.Drawing.Color.Transparent
        Me.picStratCover0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStratCover0.TabStop = False
        Me.picStratCover0.Visible = False
        Me.picStratCover0.Location = New System.Drawing.Point(0, 0)
        Me.picStratCover0.Name = "picStratCover0"
        Me.picStratCover0.Size = New System.Drawing.Size(1000, 640)
        Me.picStratCover0.TabIndex = 81
        '
        'picTimeOutCover0
        '
        Me.picTimeOutCover0.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.picTimeOutCover0.Visible = False
        Me.picTimeOutCover0.Location = New System.Drawing.Point(500, 0)
        Me.picTimeOutCover0.Name = "picTimeOutCover0"
        Me.picTimeOutCover0.Size = New System.Drawing.Size(500, 640)
        Me.picTimeOutCover0.TabIndex = 82
        '
        'cmbPlayer20
        '
        Me.cmbPlayer20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer20.FormattingEnabled = True
        Me.cmbPlayer20.Location = New System.Drawing.Point(870, 400)
        Me.cmbPlayer20.Name = "cmbPlayer20"
        Me.cmbPlayer20.Size = New System.Drawing.Size(115, 21)
        Me.cmbPlayer20.TabIndex = 83
        '
        'cmbPlayer10
        '
        Me.cmbPlayer10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayer10.FormattingEnabled = True
        Me.cmbPlayer10.Location = New System.Drawing.Point(750, 400)
        Me.cmbPlayer10.Name = "cmbPlayer10"
        Me.cmbPlayer10.Size = New System.Drawing.Size(115, 21)
        Me.cmbPlayer10.TabIndex = 84
        '
        'cmbChoosePlay0
        '
        Me.cmbChoosePlay0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChoosePlay0.FormattingEnabled = True
        Me.cmbChoosePlay0.Location = New System.Drawing.Point(500, 400)
        Me.cmbChoosePlay0.Name = "cmbChoosePlay0"
        Me.cmbChoosePlay0.Size = New System.Drawing.Size(240, 21)
        Me.cmbChoosePlay0.TabIndex = 85
        '
        'butCloseStrategy0
        '
        Me.butCloseStrategy0.Text = "Close"
        Me.butCloseStrategy0.Location = New System.Drawing.Point(10, 600)
        Me.butCloseStrategy0.Name = "butCloseStrategy0"
        Me.butCloseStrategy0.Size = New System.Drawing.Size(110, 30)
        Me.butCloseStrategy0.TabIndex = 86
        '
        'butStats0
        '
        Me.butStats0.Text = "Stats"
        Me.butStats0.Location = New System.Drawing.Point(130, 600)
        Me.butStats0.Name = "butStats0"
        Me.butStats0.Size = New System.Drawing.Size(110, 30)
        Me.butStats0.TabIndex = 87
        '
        'butRatings0
        '
        Me.butRatings0.Text = "Ratings"
        Me.butRatings0.Location = New System.Drawing.Point(250, 600)
        Me.butRatings0.Name = "butRatings0"
        Me.butRatings0.Size = New System.Drawing.Size(110, 30)
        Me.butRatings0.TabIndex = 88
        '
        'HomeRosterGrid
        '
        Me.HomeRosterGrid.AllowUserToAddRows = False
        Me.HomeRosterGrid.AllowUserToDeleteRows = False
        Me.HomeRosterGrid.ReadOnly = True
        Me.HomeRosterGrid.RowHeadersVisible = False
        Me.HomeRosterGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HomeRosterGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HomeRosterGrid.Location = New System.Drawing.Point(10, 32)
        Me.HomeRosterGrid.Name = "HomeRosterGrid"
        Me.HomeRosterGrid.Size = New System.Drawing.Size(480, 300)
        Me.HomeRosterGrid.TabIndex = 89
        '
        'HomeStatsGrid
        '
        Me.HomeStatsGrid.AllowUserToAddRows = False
        Me.HomeStatsGrid.AllowUserToDeleteRows = False
        Me.HomeStatsGrid.ReadOnly = True
        Me.HomeStatsGrid.RowHeadersVisible = False
        Me.HomeStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HomeStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HomeStatsGrid.Location = New System.Drawing.Point(10, 340)
        Me.HomeStatsGrid.Name = "HomeStatsGrid"
        Me.HomeStatsGrid.Size = New System.Drawing.Size(480, 250)
        Me.HomeStatsGrid.TabIndex = 90
        '
        'imgEN5
        '
        Me.imgEN5.BackColor = System.Drawing.Color.Transparent
        Me.imgEN5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN5.TabStop = False
        Me.imgEN5.Location = New System.Drawing.Point(892, 132)
        Me.imgEN5.Name = "imgEN5"
        Me.imgEN5.Size = New System.Drawing.Size(100, 6)
        Me.imgEN5.TabIndex = 91
        '
        'imgEN4
        '
        Me.imgEN4.BackColor = System.Drawing.Color.Transparent
        Me.imgEN4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN4.TabStop = False
        Me.imgEN4.Location = New System.Drawing.Point(794, 132)
        Me.imgEN4.Name = "imgEN4"
        Me.imgEN4.Size = New System.Drawing.Size(100, 6)
        Me.imgEN4.TabIndex = 92
        '
        'imgEN3
        '
        Me.imgEN3.BackColor = System.Drawing.Color.Transparent
        Me.imgEN3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN3.TabStop = False
        Me.imgEN3.Location = New System.Drawing.Point(696, 132)
        Me.imgEN3.Name = "imgEN3"
        Me.imgEN3.Size = New System.Drawing.Size(100, 6)
        Me.imgEN3.TabIndex = 93
        '
        'imgEN2
        '
        Me.imgEN2.BackColor = System.Drawing.Color.Transparent
        Me.imgEN2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN2.TabStop = False
        Me.imgEN2.Location = New System.Drawing.Point(598, 132)
        Me.imgEN2.Name = "imgEN2"
        Me.imgEN2.Size = New System.Drawing.Size(100, 6)
        Me.imgEN2.TabIndex = 94
        '
        'imgEN1
        '
        Me.imgEN1.BackColor = System.Drawing.Color.Transparent
        Me.imgEN1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgEN1.TabStop = False
        Me.imgEN1.Location = New System.Drawing.Point(500, 132)
        Me.imgEN1.Name = "imgEN1"
        Me.imgEN1.Size = New System.Drawing.Size(100, 6)
        Me.imgEN1.TabIndex = 95
        '
        'labPFs5
        '
        Me.labPFs5.BackColor = System.Drawing.Color.Transparent
        Me.labPFs5.ForeColor = System.Drawing.Color.White
        Me.labPFs5.Location = New System.Drawing.Point(892, 140)
        Me.labPFs5.Name = "labPFs5"
        Me.labPFs5.Size = New System.Drawing.Size(94, 16)
        Me.labPFs5.TabIndex = 96
        '
        'labPFs4
        '
        Me.labPFs4.BackColor = System.Drawing.Color.Transparent
        Me.labPFs4.ForeColor = System.Drawing.Color.White
        Me.labPFs4.Location = New System.Drawing.Point(794, 140)
        Me.labPFs4.Name = "labPFs4"
        Me.labPFs4.Size = New System.Drawing.Size(94, 16)
        Me.labPFs4.TabIndex = 97
        '
        'labPFs3
        '
        Me.labPFs3.BackColor = System.Drawing.Color.Transparent
        Me.labPFs3.ForeColor = System.Drawing.Color.White
        Me.labPFs3.Location = New System.Drawing.Point(696, 140)
        Me.labPFs3.Name = "labPFs3"
        Me.labPFs3.Size = New System.Drawing.Size(94, 16)
        Me.labPFs3.TabIndex = 98
        '
        'labPFs2
        '
        Me.labPFs2.BackColor = System.Drawing.Color.Transparent
        Me.labPFs2.ForeColor = System.Drawing.Color.White
        Me.labPFs2.Location = New System.Drawing.Point(598, 140)
        Me.labPFs2.Name = "labPFs2"
        Me.labPFs2.Size = New System.Drawing.Size(94, 16)
        Me.labPFs2.TabIndex = 99
        '
        'labPFs1
        '
        Me.labPFs1.BackColor = System.Drawing.Color.Transparent
        Me.labPFs1.ForeColor = System.Drawing.Color.White
        Me.labPFs1.Location = New System.Drawing.Point(500, 140)
        Me.labPFs1.Name = "labPFs1"
        Me.labPFs1.Size = New System.Drawing.Size(94, 16)
        Me.labPFs1.TabIndex = 100
        '
        'imgHSlider6
        '
        Me.imgHSlider6.BackColor = System.Drawing.Color.Transparent
        Me.imgHSlider6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHSlider6.TabStop = False
        Me.imgHSlider6.Location = New System.Drawing.Point(795, 359)
        Me.imgHSlider6.Name = "imgHSlider6"
        Me.imgHSlider6.Size = New System.Drawing.Size(190, 14)
        Me.imgHSlider6.TabIndex = 101
        '
        'labPlayerName5
        '
        Me.labPlayerName5.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName5.ForeColor = System.Drawing.Color.White
        Me.labPlayerName5.Location = New System.Drawing.Point(892, 114)
        Me.labPlayerName5.Name = "labPlayerName5"
        Me.labPlayerName5.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName5.TabIndex = 102
        '
        'labPlayerName4
        '
        Me.labPlayerName4.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName4.ForeColor = System.Drawing.Color.White
        Me.labPlayerName4.Location = New System.Drawing.Point(794, 114)
        Me.labPlayerName4.Name = "labPlayerName4"
        Me.labPlayerName4.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName4.TabIndex = 103
        '
        'imgHSlider5
        '
        Me.imgHSlider5.BackColor = System.Drawing.Color.Transparent
        Me.imgHSlider5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHSlider5.TabStop = False
        Me.imgHSlider5.Location = New System.Drawing.Point(795, 333)
        Me.imgHSlider5.Name = "imgHSlider5"
        Me.imgHSlider5.Size = New System.Drawing.Size(190, 14)
        Me.imgHSlider5.TabIndex = 104
        '
        'labPlayerName3
        '
        Me.labPlayerName3.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName3.ForeColor = System.Drawing.Color.White
        Me.labPlayerName3.Location = New System.Drawing.Point(696, 114)
        Me.labPlayerName3.Name = "labPlayerName3"
        Me.labPlayerName3.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName3.TabIndex = 105
        '
        'labPlayerName2
        '
        Me.labPlayerName2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName2.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2.Location = New System.Drawing.Point(598, 114)
        Me.labPlayerName2.Name = "labPlayerName2"
        Me.labPlayerName2.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName2.TabIndex = 106
        '
        'imgHSlider4
        '
        Me.imgHSlider4.BackColor = System.Drawing.Color.Transparent
        Me.imgHSlider4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHSlider4.TabStop = False
        Me.imgHSlider4.Location = New System.Drawing.Point(795, 307)
        Me.imgHSlider4.Name = "imgHSlider4"
        Me.imgHSlider4.Size = New System.Drawing.Size(190, 14)
        Me.imgHSlider4.TabIndex = 107
        '
        'labPlayerName1
        '
        Me.labPlayerName1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName1.ForeColor = System.Drawing.Color.White
        Me.labPlayerName1.Location = New System.Drawing.Point(500, 114)
        Me.labPlayerName1.Name = "labPlayerName1"
        Me.labPlayerName1.Size = New System.Drawing.Size(94, 16)
        Me.labPlayerName1.TabIndex = 108
        '
        'imgPlayer5
        '
        Me.imgPlayer5.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer5.TabStop = False
        Me.imgPlayer5.Location = New System.Drawing.Point(892, 32)
        Me.imgPlayer5.Name = "imgPlayer5"
        Me.imgPlayer5.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer5.TabIndex = 109
        '
        'imgHSlider3
        '
        Me.imgHSlider3.BackColor = System.Drawing.Color.Transparent
        Me.imgHSlider3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHSlider3.TabStop = False
        Me.imgHSlider3.Location = New System.Drawing.Point(795, 281)
        Me.imgHSlider3.Name = "imgHSlider3"
        Me.imgHSlider3.Size = New System.Drawing.Size(190, 14)
        Me.imgHSlider3.TabIndex = 110
        '
        'imgPlayer4
        '
        Me.imgPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer4.TabStop = False
        Me.imgPlayer4.Location = New System.Drawing.Point(794, 32)
        Me.imgPlayer4.Name = "imgPlayer4"
        Me.imgPlayer4.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer4.TabIndex = 111
        '
        'imgHSlider2
        '
        Me.imgHSlider2.BackColor = System.Drawing.Color.Transparent
        Me.imgHSlider2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHSlider2.TabStop = False
        Me.imgHSlider2.Location = New System.Drawing.Point(795, 255)
        Me.imgHSlider2.Name = "imgHSlider2"
        Me.imgHSlider2.Size = New System.Drawing.Size(190, 14)
        Me.imgHSlider2.TabIndex = 112
        '
        'imgPlayer3
        '
        Me.imgPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer3.TabStop = False
        Me.imgPlayer3.Location = New System.Drawing.Point(696, 32)
        Me.imgPlayer3.Name = "imgPlayer3"
        Me.imgPlayer3.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer3.TabIndex = 113
        '
        'imgHSlider1
        '
        Me.imgHSlider1.BackColor = System.Drawing.Color.Transparent
        Me.imgHSlider1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHSlider1.TabStop = False
        Me.imgHSlider1.Location = New System.Drawing.Point(795, 229)
        Me.imgHSlider1.Name = "imgHSlider1"
        Me.imgHSlider1.Size = New System.Drawing.Size(190, 14)
        Me.imgHSlider1.TabIndex = 114
        '
        'imgPlayer2
        '
        Me.imgPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer2.TabStop = False
        Me.imgPlayer2.Location = New System.Drawing.Point(598, 32)
        Me.imgPlayer2.Name = "imgPlayer2"
        Me.imgPlayer2.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer2.TabIndex = 115
        '
        'chkHomeDouble5
        '
        Me.chkHomeDouble5.ForeColor = System.Drawing.Color.White
        Me.chkHomeDouble5.BackColor = System.Drawing.Color.Transparent
        Me.chkHomeDouble5.Text = "Double"
        Me.chkHomeDouble5.Location = New System.Drawing.Point(892, 182)
        Me.chkHomeDouble5.Name = "chkHomeDouble5"
        Me.chkHomeDouble5.Size = New System.Drawing.Size(94, 18)
        Me.chkHomeDouble5.TabIndex = 116
        '
        'imgPlayer1
        '
        Me.imgPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer1.TabStop = False
        Me.imgPlayer1.Location = New System.Drawing.Point(500, 32)
        Me.imgPlayer1.Name = "imgPlayer1"
        Me.imgPlayer1.Size = New System.Drawing.Size(80, 80)
        Me.imgPlayer1.TabIndex = 117
        '
        'cmbHomeDefender5
        '
        Me.cmbHomeDefender5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeDefender5.FormattingEnabled = True
        Me.cmbHomeDefender5.Location = New System.Drawing.Point(892, 158)
        Me.cmbHomeDefender5.Name = "cmbHomeDefender5"
        Me.cmbHomeDefender5.Size = New System.Drawing.Size(94, 21)
        Me.cmbHomeDefender5.TabIndex = 118
        '
        'labOppPlayer5
        '
        Me.labOppPlayer5.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer5.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer5.Location = New System.Drawing.Point(892, 202)
        Me.labOppPlayer5.Name = "labOppPlayer5"
        Me.labOppPlayer5.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer5.TabIndex = 119
        '
        'chkHomeDouble4
        '
        Me.chkHomeDouble4.ForeColor = System.Drawing.Color.White
        Me.chkHomeDouble4.BackColor = System.Drawing.Color.Transparent
        Me.chkHomeDouble4.Text = "Double"
        Me.chkHomeDouble4.Location = New System.Drawing.Point(794, 182)
        Me.chkHomeDouble4.Name = "chkHomeDouble4"
        Me.chkHomeDouble4.Size = New System.Drawing.Size(94, 18)
        Me.chkHomeDouble4.TabIndex = 120
        '
        'cmbHomeDefender4
        '
        Me.cmbHomeDefender4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeDefender4.FormattingEnabled = True
        Me.cmbHomeDefender4.Location = New System.Drawing.Point(794, 158)
        Me.cmbHomeDefender4.Name = "cmbHomeDefender4"
        Me.cmbHomeDefender4.Size = New System.Drawing.Size(94, 21)
        Me.cmbHomeDefender4.TabIndex = 121
        '
        'labOppPlayer4
        '
        Me.labOppPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer4.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer4.Location = New System.Drawing.Point(794, 202)
        Me.labOppPlayer4.Name = "labOppPlayer4"
        Me.labOppPlayer4.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer4.TabIndex = 122
        '
        'chkHomeDouble3
        '
        Me.chkHomeDouble3.ForeColor = System.Drawing.Color.White
        Me.chkHomeDouble3.BackColor = System.Drawing.Color.Transparent
        Me.chkHomeDouble3.Text = "Double"
        Me.chkHomeDouble3.Location = New System.Drawing.Point(696, 182)
        Me.chkHomeDouble3.Name = "chkHomeDouble3"
        Me.chkHomeDouble3.Size = New System.Drawing.Size(94, 18)
        Me.chkHomeDouble3.TabIndex = 123
        '
        'cmbHomeDefender3
        '
        Me.cmbHomeDefender3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeDefender3.FormattingEnabled = True
        Me.cmbHomeDefender3.Location = New System.Drawing.Point(696, 158)
        Me.cmbHomeDefender3.Name = "cmbHomeDefender3"
        Me.cmbHomeDefender3.Size = New System.Drawing.Size(94, 21)
        Me.cmbHomeDefender3.TabIndex = 124
        '
        'labOppPlayer3
        '
        Me.labOppPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer3.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer3.Location = New System.Drawing.Point(696, 202)
        Me.labOppPlayer3.Name = "labOppPlayer3"
        Me.labOppPlayer3.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer3.TabIndex = 125
        '
        'chkHomeDouble2
        '
        Me.chkHomeDouble2.ForeColor = System.Drawing.Color.White
        Me.chkHomeDouble2.BackColor = System.Drawing.Color.Transparent
        Me.chkHomeDouble2.Text = "Double"
        Me.chkHomeDouble2.Location = New System.Drawing.Point(598, 182)
        Me.chkHomeDouble2.Name = "chkHomeDouble2"
        Me.chkHomeDouble2.Size = New System.Drawing.Size(94, 18)
        Me.chkHomeDouble2.TabIndex = 126
        '
        'cmbHomeDefender2
        '
        Me.cmbHomeDefender2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeDefender2.FormattingEnabled = True
        Me.cmbHomeDefender2.Location = New System.Drawing.Point(598, 158)
        Me.cmbHomeDefender2.Name = "cmbHomeDefender2"
        Me.cmbHomeDefender2.Size = New System.Drawing.Size(94, 21)
        Me.cmbHomeDefender2.TabIndex = 127
        '
        'labOppPlayer2
        '
        Me.labOppPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer2.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer2.Location = New System.Drawing.Point(598, 202)
        Me.labOppPlayer2.Name = "labOppPlayer2"
        Me.labOppPlayer2.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer2.TabIndex = 128
        '
        'chkHomeDouble1
        '
        Me.chkHomeDouble1.ForeColor = System.Drawing.Color.White
        Me.chkHomeDouble1.BackColor = System.Drawing.Color.Transparent
        Me.chkHomeDouble1.Text = "Double"
        Me.chkHomeDouble1.Location = New System.Drawing.Point(500, 182)
        Me.chkHomeDouble1.Name = "chkHomeDouble1"
        Me.chkHomeDouble1.Size = New System.Drawing.Size(94, 18)
        Me.chkHomeDouble1.TabIndex = 129
        '
        'cmbHomeDefender1
        '
        Me.cmbHomeDefender1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeDefender1.FormattingEnabled = True
        Me.cmbHomeDefender1.Location = New System.Drawing.Point(500, 158)
        Me.cmbHomeDefender1.Name = "cmbHomeDefender1"
        Me.cmbHomeDefender1.Size = New System.Drawing.Size(94, 21)
        Me.cmbHomeDefender1.TabIndex = 130
        '
        'labOppPlayer1
        '
        Me.labOppPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.labOppPlayer1.ForeColor = System.Drawing.Color.White
        Me.labOppPlayer1.Location = New System.Drawing.Point(500, 202)
        Me.labOppPlayer1.Name = "labOppPlayer1"
        Me.labOppPlayer1.Size = New System.Drawing.Size(94, 16)
        Me.labOppPlayer1.TabIndex = 131
        '
        'chkFoul0
        '
        Me.chkFoul0.ForeColor = System.Drawing.Color.White
        Me.chkFoul0.BackColor = System.Drawing.Color.Transparent
        Me.chkFoul0.Text = "Foul"
        Me.chkFoul0.Location = New System.Drawing.Point(500, 535)
        Me.chkFoul0.Name = "chkFoul0"
        Me.chkFoul0.Size = New System.Drawing.Size(120, 20)
        Me.chkFoul0.TabIndex = 132
        '
        'chkLastShot0
        '
        Me.chkLastShot0.ForeColor = System.Drawing.Color.White
        Me.chkLastShot0.BackColor = System.Drawing.Color.Transparent
        Me.chkLastShot0.Text = "Last Shot"
        Me.chkLastShot0.Location = New System.Drawing.Point(620, 535)
        Me.chkLastShot0.Name = "chkLastShot0"
        Me.chkLastShot0.Size = New System.Drawing.Size(120, 20)
        Me.chkLastShot0.TabIndex = 133
        '
        'chk2For10
        '
        Me.chk2For10.ForeColor = System.Drawing.Color.White
        Me.chk2For10.BackColor = System.Drawing.Color.Transparent
        Me.chk2For10.Text = "2 for 1"
        Me.chk2For10.Location = New System.Drawing.Point(740, 535)
        Me.chk2For10.Name = "chk2For10"
        Me.chk2For10.Size = New System.Drawing.Size(120, 20)
        Me.chk2For10.TabIndex = 134
        '
        'chkShootThrees0
        '
        Me.chkShootThrees0.ForeColor = System.Drawing.Color.White
        Me.chkShootThrees0.BackColor = System.Drawing.Color.Transparent
        Me.chkShootThrees0.Text = "Shoot Threes"
        Me.chkShootThrees0.Location = New System.Drawing.Point(860, 535)
        Me.chkShootThrees0.Name = "chkShootThrees0"
        Me.chkShootThrees0.Size = New System.Drawing.Size(130, 20)
        Me.chkShootThrees0.TabIndex = 135
        '
        'txtDefIntensity0
        '
        Me.txtDefIntensity0.Location = New System.Drawing.Point(750, 330)
        Me.txtDefIntensity0.Name = "txtDefIntensity0"
        Me.txtDefIntensity0.Size = New System.Drawing.Size(40, 20)
        Me.txtDefIntensity0.TabIndex = 136
        '
        'txtFullCtD0
        '
        Me.txtFullCtD0.Location = New System.Drawing.Point(750, 356)
        Me.txtFullCtD0.Name = "txtFullCtD0"
        Me.txtFullCtD0.Size = New System.Drawing.Size(40, 20)
        Me.txtFullCtD0.TabIndex = 137
        '
        'txtCrashDefReb0
        '
        Me.txtCrashDefReb0.Location = New System.Drawing.Point(750, 304)
        Me.txtCrashDefReb0.Name = "txtCrashDefReb0"
        Me.txtCrashDefReb0.Size = New System.Drawing.Size(40, 20)
        Me.txtCrashDefReb0.TabIndex = 138
        '
        'txtCrashOffReb0
        '
        Me.txtCrashOffReb0.Location = New System.Drawing.Point(750, 278)
        Me.txtCrashOffReb0.Name = "txtCrashOffReb0"
        Me.txtCrashOffReb0.Size = New System.Drawing.Size(40, 20)
        Me.txtCrashOffReb0.TabIndex = 139
        '
        'txtOffPace0
        '
        Me.txtOffPace0.Location = New System.Drawing.Point(750, 226)
        Me.txtOffPace0.Name = "txtOffPace0"
        Me.txtOffPace0.Size = New System.Drawing.Size(40, 20)
        Me.txtOffPace0.TabIndex = 140
        '
        'cmbOffSet0
        '
        Me.cmbOffSet0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffSet0.FormattingEnabled = True
        Me.cmbOffSet0.Location = New System.Drawing.Point(500, 426)
        Me.cmbOffSet0.Name = "cmbOffSet0"
        Me.cmbOffSet0.Size = New System.Drawing.Size(240, 21)
        Me.cmbOffSet0.TabIndex = 141
        '
        'butOtherTeamStrategy0
        '
        Me.butOtherTeamStrategy0.Text = "Other Team"
        Me.butOtherTeamStrategy0.Location = New System.Drawing.Point(370, 600)
        Me.butOtherTeamStrategy0.Name = "butOtherTeamStrategy0"
        Me.butOtherTeamStrategy0.Size = New System.Drawing.Size(120, 30)
        Me.butOtherTeamStrategy0.TabIndex = 142
        '
        'labHomeHeader0
        '
        Me.labHomeHeader0.BackColor = System.Drawing.Color.Transparent
        Me.labHomeHeader0.ForeColor = System.Drawing.Color.White
        Me.labHomeHeader0.Location = New System.Drawing.Point(10, 8)
        Me.labHomeHeader0.Name = "labHomeHeader0"
        Me.labHomeHeader0.Size = New System.Drawing.Size(480, 20)
        Me.labHomeHeader0.TabIndex = 143
        '
        'labHomePlay9
        '
        Me.labHomePlay9.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay9.ForeColor = System.Drawing.Color.White
        Me.labHomePlay9.Location = New System.Drawing.Point(500, 379)
        Me.labHomePlay9.Name = "labHomePlay9"
        Me.labHomePlay9.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay9.TabIndex = 144
        '
        'labHomePlay8
        '
        Me.labHomePlay8.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay8.ForeColor = System.Drawing.Color.White
        Me.labHomePlay8.Location = New System.Drawing.Point(500, 362)
        Me.labHomePlay8.Name = "labHomePlay8"
        Me.labHomePlay8.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay8.TabIndex = 145
        '
        'labHomePlay7
        '
        Me.labHomePlay7.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay7.ForeColor = System.Drawing.Color.White
        Me.labHomePlay7.Location = New System.Drawing.Point(500, 345)
        Me.labHomePlay7.Name = "labHomePlay7"
        Me.labHomePlay7.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay7.TabIndex = 146
        '
        'labHomePlay6
        '
        Me.labHomePlay6.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay6.ForeColor = System.Drawing.Color.White
        Me.labHomePlay6.Location = New System.Drawing.Point(500, 328)
        Me.labHomePlay6.Name = "labHomePlay6"
        Me.labHomePlay6.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay6.TabIndex = 147
        '
        'labHomePlay5
        '
        Me.labHomePlay5.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay5.ForeColor = System.Drawing.Color.White
        Me.labHomePlay5.Location = New System.Drawing.Point(500, 311)
        Me.labHomePlay5.Name = "labHomePlay5"
        Me.labHomePlay5.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay5.TabIndex = 148
        '
        'labHomePlay4
        '
        Me.labHomePlay4.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay4.ForeColor = System.Drawing.Color.White
        Me.labHomePlay4.Location = New System.Drawing.Point(500, 294)
        Me.labHomePlay4.Name = "labHomePlay4"
        Me.labHomePlay4.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay4.TabIndex = 149
        '
        'labHomePlay3
        '
        Me.labHomePlay3.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay3.ForeColor = System.Drawing.Color.White
        Me.labHomePlay3.Location = New System.Drawing.Point(500, 277)
        Me.labHomePlay3.Name = "labHomePlay3"
        Me.labHomePlay3.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay3.TabIndex = 150
        '
        'labHomePlay2
        '
        Me.labHomePlay2.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay2.ForeColor = System.Drawing.Color.White
        Me.labHomePlay2.Location = New System.Drawing.Point(500, 260)
        Me.labHomePlay2.Name = "labHomePlay2"
        Me.labHomePlay2.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay2.TabIndex = 151
        '
        'labHomePlay1
        '
        Me.labHomePlay1.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay1.ForeColor = System.Drawing.Color.White
        Me.labHomePlay1.Location = New System.Drawing.Point(500, 243)
        Me.labHomePlay1.Name = "labHomePlay1"
        Me.labHomePlay1.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay1.TabIndex = 152
        '
        'labHomePlay0
        '
        Me.labHomePlay0.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlay0.ForeColor = System.Drawing.Color.White
        Me.labHomePlay0.Location = New System.Drawing.Point(500, 226)
        Me.labHomePlay0.Name = "labHomePlay0"
        Me.labHomePlay0.Size = New System.Drawing.Size(240, 16)
        Me.labHomePlay0.TabIndex = 153
        '
        'cmbOffFocus0
        '
        Me.cmbOffFocus0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffFocus0.FormattingEnabled = True
        Me.cmbOffFocus0.Location = New System.Drawing.Point(500, 452)
        Me.cmbOffFocus0.Name = "cmbOffFocus0"
        Me.cmbOffFocus0.Size = New System.Drawing.Size(240, 21)
        Me.cmbOffFocus0.TabIndex = 154
        '
        'cmbOffFocus1
        '
        Me.cmbOffFocus1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffFocus1.FormattingEnabled = True
        Me.cmbOffFocus1.Location = New System.Drawing.Point(500, 452)
        Me.cmbOffFocus1.Name = "cmbOffFocus1"
        Me.cmbOffFocus1.Size = New System.Drawing.Size(240, 21)
        Me.cmbOffFocus1.TabIndex = 155
        '
        'txtTransOff0
        '
        Me.txtTransOff0.Location = New System.Drawing.Point(750, 252)
        Me.txtTransOff0.Name = "txtTransOff0"
        Me.txtTransOff0.Size = New System.Drawing.Size(40, 20)
        Me.txtTransOff0.TabIndex = 156
        '
        'txtTransOff1
        '
        Me.txtTransOff1.Location = New System.Drawing.Point(750, 252)
        Me.txtTransOff1.Name = "txtTransOff1"
        Me.txtTransOff1.Size = New System.Drawing.Size(40, 20)
        Me.txtTransOff1.TabIndex = 157
        '
        'cmbPressureSet0
        '
        Me.cmbPressureSet0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPressureSet0.FormattingEnabled = True
        Me.cmbPressureSet0.Location = New System.Drawing.Point(500, 504)
        Me.cmbPressureSet0.Name = "cmbPressureSet0"
        Me.cmbPressureSet0.Size = New System.Drawing.Size(240, 21)
        Me.cmbPressureSet0.TabIndex = 158
        '
        'cmbDefSet0
        '
        Me.cmbDefSet0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefSet0.FormattingEnabled = True
        Me.cmbDefSet0.Location = New System.Drawing.Point(500, 478)
        Me.cmbDefSet0.Name = "cmbDefSet0"
        Me.cmbDefSet0.Size = New System.Drawing.Size(240, 21)
        Me.cmbDefSet0.TabIndex = 159
        '
        'cmbPressureSet1
        '
        Me.cmbPressureSet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPressureSet1.FormattingEnabled = True
        Me.cmbPressureSet1.Location = New System.Drawing.Point(500, 504)
        Me.cmbPressureSet1.Name = "cmbPressureSet1"
        Me.cmbPressureSet1.Size = New System.Drawing.Size(240, 21)
        Me.cmbPressureSet1.TabIndex = 160
        '
        'cmbDefSet1
        '
        Me.cmbDefSet1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDefSet1.FormattingEnabled = True
        Me.cmbDefSet1.Location = New System.Drawing.Point(500, 478)
        Me.cmbDefSet1.Name = "cmbDefSet1"
        Me.cmbDefSet1.Size = New System.Drawing.Size(240, 21)
        Me.cmbDefSet1.TabIndex = 161
        '
        'cmbTarget0
        '
        Me.cmbTarget0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTarget0.FormattingEnabled = True
        Me.cmbTarget0.Location = New System.Drawing.Point(750, 426)
        Me.cmbTarget0.Name = "cmbTarget0"
        Me.cmbTarget0.Size = New System.Drawing.Size(115, 21)
        Me.cmbTarget0.TabIndex = 162
        '
        'cmbApproach0
        '
        Me.cmbApproach0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbApproach0.FormattingEnabled = True
        Me.cmbApproach0.Location = New System.Drawing.Point(870, 426)
        Me.cmbApproach0.Name = "cmbApproach0"
        Me.cmbApproach0.Size = New System.Drawing.Size(115, 21)
        Me.cmbApproach0.TabIndex = 163
        '
        'butMotivate0
        '
        Me.butMotivate0.Text = "Motivate"
        Me.butMotivate0.Location = New System.Drawing.Point(750, 452)
        Me.butMotivate0.Name = "butMotivate0"
        Me.butMotivate0.Size = New System.Drawing.Size(235, 26)
        Me.butMotivate0.TabIndex = 164
        '
        'cmbTarget1
        '
        Me.cmbTarget1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTarget1.FormattingEnabled = True
        Me.cmbTarget1.Location = New System.Drawing.Point(750, 426)
        Me.cmbTarget1.Name = "cmbTarget1"
        Me.cmbTarget1.Size = New System.Drawing.Size(115, 21)
        Me.cmbTarget1.TabIndex = 165
        '
        'cmbApproach1
        '
        Me.cmbApproach1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbApproach1.FormattingEnabled = True
        Me.cmbApproach1.Location = New System.Drawing.Point(870, 426)
        Me.cmbApproach1.Name = "cmbApproach1"
        Me.cmbApproach1.Size = New System.Drawing.Size(115, 21)
        Me.cmbApproach1.TabIndex = 166
        '
        'butMotivate1
        '
        Me.butMotivate1.Text = "Motivate"
        Me.butMotivate1.Location = New System.Drawing.Point(750, 452)
        Me.butMotivate1.Name = "butMotivate1"
        Me.butMotivate1.Size = New System.Drawing.Size(235, 26)
        Me.butMotivate1.TabIndex = 167
        '
        'TickerTimer
        '
        Me.TickerTimer.Interval = 3000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'HalfTimer
        '
        Me.HalfTimer.Interval = 1000
        '
        'MoveTimer
        '
        Me.MoveTimer.Interval = 100
        '
        'PopupTimer
        '
        Me.PopupTimer.Interval = 4000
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
        'imgCourt
        '
        Me.imgCourt.Controls.Add(Me.imgRef_travel)
        Me.imgCourt.Controls.Add(Me.imgRef_timeout)
        Me.imgCourt.Controls.Add(Me.imgRef_offfoul)
        Me.imgCourt.Controls.Add(Me.imgRef_tech)
        Me.imgCourt.Controls.Add(Me.imgRef_kicked)
        Me.imgCourt.Controls.Add(Me.imgRef_deffoul)
        Me.imgCourt.Controls.Add(Me.imgRef_dead)
        Me.imgCourt.Controls.Add(Me.imgRef_10sec)
        Me.imgCourt.Controls.Add(Me.imgRef)
        Me.imgCourt.Controls.Add(Me.fraMomentum)
        Me.imgCourt.Controls.Add(Me.txtInPlay)
        Me.imgCourt.Controls.Add(Me.imgBall)
        Me.imgCourt.Controls.Add(Me.imgAwayEN2)
        Me.imgCourt.Controls.Add(Me.imgAwayEN1)
        Me.imgCourt.Controls.Add(Me.imgAwayEN3)
        Me.imgCourt.Controls.Add(Me.imgAwayEN5)
        Me.imgCourt.Controls.Add(Me.imgAwayEN4)
        Me.imgCourt.Controls.Add(Me.imgHomeEN4)
        Me.imgCourt.Controls.Add(Me.imgHomeEN5)
        Me.imgCourt.Controls.Add(Me.imgHomeEN3)
        Me.imgCourt.Controls.Add(Me.imgHomeEN2)
        Me.imgCourt.Controls.Add(Me.imgHomeEN1)
        Me.imgCourt.Controls.Add(Me.labAwayNumber4)
        Me.imgCourt.Controls.Add(Me.labAwayNumber5)
        Me.imgCourt.Controls.Add(Me.labHomeNumber1)
        Me.imgCourt.Controls.Add(Me.labHomeNumber2)
        Me.imgCourt.Controls.Add(Me.labHomeNumber5)
        Me.imgCourt.Controls.Add(Me.labAwayNumber1)
        Me.imgCourt.Controls.Add(Me.labHomeNumber3)
        Me.imgCourt.Controls.Add(Me.labAwayNumber2)
        Me.imgCourt.Controls.Add(Me.imgHome1)
        Me.imgCourt.Controls.Add(Me.labAwayNumber3)
        Me.imgCourt.Controls.Add(Me.imgHome2)
        Me.imgCourt.Controls.Add(Me.labHomeNumber4)
        Me.imgCourt.Controls.Add(Me.imgHome3)
        Me.imgCourt.Controls.Add(Me.imgHome4)
        Me.imgCourt.Controls.Add(Me.imgHome5)
        Me.imgCourt.Controls.Add(Me.imgAway1)
        Me.imgCourt.Controls.Add(Me.imgAway4)
        Me.imgCourt.Controls.Add(Me.imgAway2)
        Me.imgCourt.Controls.Add(Me.imgAway5)
        Me.imgCourt.Controls.Add(Me.imgAway3)
        Me.imgCourt.Controls.Add(Me.imgRedBox)
        Me.imgCourt.Controls.Add(Me.imgGreenBox)
        Me.imgCourt.Controls.Add(Me.picWithBall)
        Me.imgCourt.BackColor = System.Drawing.Color.Transparent
        Me.imgCourt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCourt.TabStop = False
        Me.imgCourt.Location = New System.Drawing.Point(0, 0)
        Me.imgCourt.Name = "imgCourt"
        Me.imgCourt.Size = New System.Drawing.Size(1015, 640)
        Me.imgCourt.TabIndex = 168
        '
        'imgRef_travel
        '
        Me.imgRef_travel.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_travel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_travel.TabStop = False
        Me.imgRef_travel.Visible = False
        Me.imgRef_travel.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_travel.Name = "imgRef_travel"
        Me.imgRef_travel.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_travel.TabIndex = 169
        '
        'imgRef_timeout
        '
        Me.imgRef_timeout.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_timeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_timeout.TabStop = False
        Me.imgRef_timeout.Visible = False
        Me.imgRef_timeout.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_timeout.Name = "imgRef_timeout"
        Me.imgRef_timeout.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_timeout.TabIndex = 170
        '
        'imgRef_offfoul
        '
        Me.imgRef_offfoul.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_offfoul.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_offfoul.TabStop = False
        Me.imgRef_offfoul.Visible = False
        Me.imgRef_offfoul.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_offfoul.Name = "imgRef_offfoul"
        Me.imgRef_offfoul.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_offfoul.TabIndex = 171
        '
        'imgRef_tech
        '
        Me.imgRef_tech.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_tech.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_tech.TabStop = False
        Me.imgRef_tech.Visible = False
        Me.imgRef_tech.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_tech.Name = "imgRef_tech"
        Me.imgRef_tech.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_tech.TabIndex = 172
        '
        'imgRef_kicked
        '
        Me.imgRef_kicked.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_kicked.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_kicked.TabStop = False
        Me.imgRef_kicked.Visible = False
        Me.imgRef_kicked.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_kicked.Name = "imgRef_kicked"
        Me.imgRef_kicked.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_kicked.TabIndex = 173
        '
        'imgRef_deffoul
        '
        Me.imgRef_deffoul.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_deffoul.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_deffoul.TabStop = False
        Me.imgRef_deffoul.Visible = False
        Me.imgRef_deffoul.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_deffoul.Name = "imgRef_deffoul"
        Me.imgRef_deffoul.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_deffoul.TabIndex = 174
        '
        'imgRef_dead
        '
        Me.imgRef_dead.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_dead.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_dead.TabStop = False
        Me.imgRef_dead.Visible = False
        Me.imgRef_dead.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_dead.Name = "imgRef_dead"
        Me.imgRef_dead.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_dead.TabIndex = 175
        '
        'imgRef_10sec
        '
        Me.imgRef_10sec.BackColor = System.Drawing.Color.Transparent
        Me.imgRef_10sec.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef_10sec.TabStop = False
        Me.imgRef_10sec.Visible = False
        Me.imgRef_10sec.Location = New System.Drawing.Point(490, 40)
        Me.imgRef_10sec.Name = "imgRef_10sec"
        Me.imgRef_10sec.Size = New System.Drawing.Size(30, 30)
        Me.imgRef_10sec.TabIndex = 176
        '
        'imgRef
        '
        Me.imgRef.BackColor = System.Drawing.Color.Transparent
        Me.imgRef.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRef.TabStop = False
        Me.imgRef.Location = New System.Drawing.Point(490, 40)
        Me.imgRef.Name = "imgRef"
        Me.imgRef.Size = New System.Drawing.Size(30, 30)
        Me.imgRef.TabIndex = 177
        '
        'fraMomentum
        '
        Me.fraMomentum.Controls.Add(Me.picMo)
        Me.fraMomentum.Controls.Add(Me.imgMo)
        Me.fraMomentum.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.fraMomentum.Location = New System.Drawing.Point(407, 8)
        Me.fraMomentum.Name = "fraMomentum"
        Me.fraMomentum.Size = New System.Drawing.Size(200, 14)
        Me.fraMomentum.TabIndex = 178
        '
        'picMo
        '
        Me.picMo.BackColor = System.Drawing.Color.Transparent
        Me.picMo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picMo.TabStop = False
        Me.picMo.Location = New System.Drawing.Point(0, 0)
        Me.picMo.Name = "picMo"
        Me.picMo.Size = New System.Drawing.Size(200, 14)
        Me.picMo.TabIndex = 179
        '
        'imgMo
        '
        Me.imgMo.BackColor = System.Drawing.Color.Transparent
        Me.imgMo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMo.TabStop = False
        Me.imgMo.Location = New System.Drawing.Point(96, 0)
        Me.imgMo.Name = "imgMo"
        Me.imgMo.Size = New System.Drawing.Size(8, 14)
        Me.imgMo.TabIndex = 180
        '
        'txtInPlay
        '
        Me.txtInPlay.Visible = False
        Me.txtInPlay.Location = New System.Drawing.Point(407, 600)
        Me.txtInPlay.Name = "txtInPlay"
        Me.txtInPlay.Size = New System.Drawing.Size(200, 20)
        Me.txtInPlay.TabIndex = 181
        '
        'imgBall
        '
        Me.imgBall.BackColor = System.Drawing.Color.Transparent
        Me.imgBall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBall.TabStop = False
        Me.imgBall.Location = New System.Drawing.Point(500, 312)
        Me.imgBall.Name = "imgBall"
        Me.imgBall.Size = New System.Drawing.Size(14, 14)
        Me.imgBall.TabIndex = 182
        '
        'imgAwayEN2
        '
        Me.imgAwayEN2.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayEN2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayEN2.TabStop = False
        Me.imgAwayEN2.Location = New System.Drawing.Point(280, 306)
        Me.imgAwayEN2.Name = "imgAwayEN2"
        Me.imgAwayEN2.Size = New System.Drawing.Size(30, 4)
        Me.imgAwayEN2.TabIndex = 183
        '
        'imgAwayEN1
        '
        Me.imgAwayEN1.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayEN1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayEN1.TabStop = False
        Me.imgAwayEN1.Location = New System.Drawing.Point(240, 276)
        Me.imgAwayEN1.Name = "imgAwayEN1"
        Me.imgAwayEN1.Size = New System.Drawing.Size(30, 4)
        Me.imgAwayEN1.TabIndex = 184
        '
        'imgAwayEN3
        '
        Me.imgAwayEN3.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayEN3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayEN3.TabStop = False
        Me.imgAwayEN3.Location = New System.Drawing.Point(320, 336)
        Me.imgAwayEN3.Name = "imgAwayEN3"
        Me.imgAwayEN3.Size = New System.Drawing.Size(30, 4)
        Me.imgAwayEN3.TabIndex = 185
        '
        'imgAwayEN5
        '
        Me.imgAwayEN5.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayEN5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayEN5.TabStop = False
        Me.imgAwayEN5.Location = New System.Drawing.Point(400, 396)
        Me.imgAwayEN5.Name = "imgAwayEN5"
        Me.imgAwayEN5.Size = New System.Drawing.Size(30, 4)
        Me.imgAwayEN5.TabIndex = 186
        '
        'imgAwayEN4
        '
        Me.imgAwayEN4.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayEN4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayEN4.TabStop = False
        Me.imgAwayEN4.Location = New System.Drawing.Point(360, 366)
        Me.imgAwayEN4.Name = "imgAwayEN4"
        Me.imgAwayEN4.Size = New System.Drawing.Size(30, 4)
        Me.imgAwayEN4.TabIndex = 187
        '
        'imgHomeEN4
        '
        Me.imgHomeEN4.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeEN4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeEN4.TabStop = False
        Me.imgHomeEN4.Location = New System.Drawing.Point(720, 366)
        Me.imgHomeEN4.Name = "imgHomeEN4"
        Me.imgHomeEN4.Size = New System.Drawing.Size(30, 4)
        Me.imgHomeEN4.TabIndex = 188
        '
        'imgHomeEN5
        '
        Me.imgHomeEN5.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeEN5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeEN5.TabStop = False
        Me.imgHomeEN5.Location = New System.Drawing.Point(760, 396)
        Me.imgHomeEN5.Name = "imgHomeEN5"
        Me.imgHomeEN5.Size = New System.Drawing.Size(30, 4)
        Me.imgHomeEN5.TabIndex = 189
        '
        'imgHomeEN3
        '
        Me.imgHomeEN3.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeEN3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeEN3.TabStop = False
        Me.imgHomeEN3.Location = New System.Drawing.Point(680, 336)
        Me.imgHomeEN3.Name = "imgHomeEN3"
        Me.imgHomeEN3.Size = New System.Drawing.Size(30, 4)
        Me.imgHomeEN3.TabIndex = 190
        '
        'imgHomeEN2
        '
        Me.imgHomeEN2.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeEN2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeEN2.TabStop = False
        Me.imgHomeEN2.Location = New System.Drawing.Point(640, 306)
        Me.imgHomeEN2.Name = "imgHomeEN2"
        Me.imgHomeEN2.Size = New System.Drawing.Size(30, 4)
        Me.imgHomeEN2.TabIndex = 191
        '
        'imgHomeEN1
        '
        Me.imgHomeEN1.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeEN1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeEN1.TabStop = False
        Me.imgHomeEN1.Location = New System.Drawing.Point(600, 276)
        Me.imgHomeEN1.Name = "imgHomeEN1"
        Me.imgHomeEN1.Size = New System.Drawing.Size(30, 4)
        Me.imgHomeEN1.TabIndex = 192
        '
        'labAwayNumber4
        '
        Me.labAwayNumber4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNumber4.ForeColor = System.Drawing.Color.White
        Me.labAwayNumber4.Location = New System.Drawing.Point(360, 352)
        Me.labAwayNumber4.Name = "labAwayNumber4"
        Me.labAwayNumber4.Size = New System.Drawing.Size(30, 14)
        Me.labAwayNumber4.TabIndex = 193
        '
        'labAwayNumber5
        '
        Me.labAwayNumber5.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNumber5.ForeColor = System.Drawing.Color.White
        Me.labAwayNumber5.Location = New System.Drawing.Point(400, 382)
        Me.labAwayNumber5.Name = "labAwayNumber5"
        Me.labAwayNumber5.Size = New System.Drawing.Size(30, 14)
        Me.labAwayNumber5.TabIndex = 194
        '
        'labHomeNumber1
        '
        Me.labHomeNumber1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNumber1.ForeColor = System.Drawing.Color.White
        Me.labHomeNumber1.Location = New System.Drawing.Point(600, 262)
        Me.labHomeNumber1.Name = "labHomeNumber1"
        Me.labHomeNumber1.Size = New System.Drawing.Size(30, 14)
        Me.labHomeNumber1.TabIndex = 195
        '
        'labHomeNumber2
        '
        Me.labHomeNumber2.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNumber2.ForeColor = System.Drawing.Color.White
        Me.labHomeNumber2.Location = New System.Drawing.Point(640, 292)
        Me.labHomeNumber2.Name = "labHomeNumber2"
        Me.labHomeNumber2.Size = New System.Drawing.Size(30, 14)
        Me.labHomeNumber2.TabIndex = 196
        '
        'imgPopUp
        '
        Me.imgPopUp.Controls.Add(Me.imgPopupLogo)
        Me.imgPopUp.Controls.Add(Me.labPopUp1)
        Me.imgPopUp.BackColor = System.Drawing.Color.Transparent
        Me.imgPopUp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPopUp.TabStop = False
        Me.imgPopUp.Visible = False
        Me.imgPopUp.Location = New System.Drawing.Point(33, 543)
        Me.imgPopUp.Name = "imgPopUp"
        Me.imgPopUp.Size = New System.Drawing.Size(950, 90)
        Me.imgPopUp.TabIndex = 197
        '
        'labHomeNumber5
        '
        Me.labHomeNumber5.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNumber5.ForeColor = System.Drawing.Color.White
        Me.labHomeNumber5.Location = New System.Drawing.Point(760, 382)
        Me.labHomeNumber5.Name = "labHomeNumber5"
        Me.labHomeNumber5.Size = New System.Drawing.Size(30, 14)
        Me.labHomeNumber5.TabIndex = 198
        '
        'labAwayNumber1
        '
        Me.labAwayNumber1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNumber1.ForeColor = System.Drawing.Color.White
        Me.labAwayNumber1.Location = New System.Drawing.Point(240, 262)
        Me.labAwayNumber1.Name = "labAwayNumber1"
        Me.labAwayNumber1.Size = New System.Drawing.Size(30, 14)
        Me.labAwayNumber1.TabIndex = 199
        '
        'labHomeNumber3
        '
        Me.labHomeNumber3.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNumber3.ForeColor = System.Drawing.Color.White
        Me.labHomeNumber3.Location = New System.Drawing.Point(680, 322)
        Me.labHomeNumber3.Name = "labHomeNumber3"
        Me.labHomeNumber3.Size = New System.Drawing.Size(30, 14)
        Me.labHomeNumber3.TabIndex = 200
        '
        'labAwayNumber2
        '
        Me.labAwayNumber2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNumber2.ForeColor = System.Drawing.Color.White
        Me.labAwayNumber2.Location = New System.Drawing.Point(280, 292)
        Me.labAwayNumber2.Name = "labAwayNumber2"
        Me.labAwayNumber2.Size = New System.Drawing.Size(30, 14)
        Me.labAwayNumber2.TabIndex = 201
        '
        'imgHome1
        '
        Me.imgHome1.BackColor = System.Drawing.Color.Transparent
        Me.imgHome1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome1.TabStop = False
        Me.imgHome1.Location = New System.Drawing.Point(600, 230)
        Me.imgHome1.Name = "imgHome1"
        Me.imgHome1.Size = New System.Drawing.Size(30, 30)
        Me.imgHome1.TabIndex = 202
        '
        'labAwayNumber3
        '
        Me.labAwayNumber3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNumber3.ForeColor = System.Drawing.Color.White
        Me.labAwayNumber3.Location = New System.Drawing.Point(320, 322)
        Me.labAwayNumber3.Name = "labAwayNumber3"
        Me.labAwayNumber3.Size = New System.Drawing.Size(30, 14)
        Me.labAwayNumber3.TabIndex = 203
        '
        'imgHome2
        '
        Me.imgHome2.BackColor = System.Drawing.Color.Transparent
        Me.imgHome2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome2.TabStop = False
        Me.imgHome2.Location = New System.Drawing.Point(640, 260)
        Me.imgHome2.Name = "imgHome2"
        Me.imgHome2.Size = New System.Drawing.Size(30, 30)
        Me.imgHome2.TabIndex = 204
        '
        'labHomeNumber4
        '
        Me.labHomeNumber4.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNumber4.ForeColor = System.Drawing.Color.White
        Me.labHomeNumber4.Location = New System.Drawing.Point(720, 352)
        Me.labHomeNumber4.Name = "labHomeNumber4"
        Me.labHomeNumber4.Size = New System.Drawing.Size(30, 14)
        Me.labHomeNumber4.TabIndex = 205
        '
        'imgHome3
        '
        Me.imgHome3.BackColor = System.Drawing.Color.Transparent
        Me.imgHome3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome3.TabStop = False
        Me.imgHome3.Location = New System.Drawing.Point(680, 290)
        Me.imgHome3.Name = "imgHome3"
        Me.imgHome3.Size = New System.Drawing.Size(30, 30)
        Me.imgHome3.TabIndex = 206
        '
        'imgHome4
        '
        Me.imgHome4.BackColor = System.Drawing.Color.Transparent
        Me.imgHome4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome4.TabStop = False
        Me.imgHome4.Location = New System.Drawing.Point(720, 320)
        Me.imgHome4.Name = "imgHome4"
        Me.imgHome4.Size = New System.Drawing.Size(30, 30)
        Me.imgHome4.TabIndex = 207
        '
        'imgHome5
        '
        Me.imgHome5.BackColor = System.Drawing.Color.Transparent
        Me.imgHome5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome5.TabStop = False
        Me.imgHome5.Location = New System.Drawing.Point(760, 350)
        Me.imgHome5.Name = "imgHome5"
        Me.imgHome5.Size = New System.Drawing.Size(30, 30)
        Me.imgHome5.TabIndex = 208
        '
        'imgAway1
        '
        Me.imgAway1.BackColor = System.Drawing.Color.Transparent
        Me.imgAway1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAway1.TabStop = False
        Me.imgAway1.Location = New System.Drawing.Point(240, 230)
        Me.imgAway1.Name = "imgAway1"
        Me.imgAway1.Size = New System.Drawing.Size(30, 30)
        Me.imgAway1.TabIndex = 209
        '
        'imgAway4
        '
        Me.imgAway4.BackColor = System.Drawing.Color.Transparent
        Me.imgAway4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAway4.TabStop = False
        Me.imgAway4.Location = New System.Drawing.Point(360, 320)
        Me.imgAway4.Name = "imgAway4"
        Me.imgAway4.Size = New System.Drawing.Size(30, 30)
        Me.imgAway4.TabIndex = 210
        '
        'imgAway2
        '
        Me.imgAway2.BackColor = System.Drawing.Color.Transparent
        Me.imgAway2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAway2.TabStop = False
        Me.imgAway2.Location = New System.Drawing.Point(280, 260)
        Me.imgAway2.Name = "imgAway2"
        Me.imgAway2.Size = New System.Drawing.Size(30, 30)
        Me.imgAway2.TabIndex = 211
        '
        'imgAway5
        '
        Me.imgAway5.BackColor = System.Drawing.Color.Transparent
        Me.imgAway5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAway5.TabStop = False
        Me.imgAway5.Location = New System.Drawing.Point(400, 350)
        Me.imgAway5.Name = "imgAway5"
        Me.imgAway5.Size = New System.Drawing.Size(30, 30)
        Me.imgAway5.TabIndex = 212
        '
        'imgAway3
        '
        Me.imgAway3.BackColor = System.Drawing.Color.Transparent
        Me.imgAway3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAway3.TabStop = False
        Me.imgAway3.Location = New System.Drawing.Point(320, 290)
        Me.imgAway3.Name = "imgAway3"
        Me.imgAway3.Size = New System.Drawing.Size(30, 30)
        Me.imgAway3.TabIndex = 213
        '
        'imgRedBox
        '
        Me.imgRedBox.BackColor = System.Drawing.Color.Transparent
        Me.imgRedBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRedBox.TabStop = False
        Me.imgRedBox.Visible = False
        Me.imgRedBox.Location = New System.Drawing.Point(0, 0)
        Me.imgRedBox.Name = "imgRedBox"
        Me.imgRedBox.Size = New System.Drawing.Size(34, 34)
        Me.imgRedBox.TabIndex = 214
        '
        'imgGreenBox
        '
        Me.imgGreenBox.BackColor = System.Drawing.Color.Transparent
        Me.imgGreenBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgGreenBox.TabStop = False
        Me.imgGreenBox.Visible = False
        Me.imgGreenBox.Location = New System.Drawing.Point(0, 0)
        Me.imgGreenBox.Name = "imgGreenBox"
        Me.imgGreenBox.Size = New System.Drawing.Size(34, 34)
        Me.imgGreenBox.TabIndex = 215
        '
        'picWithBall
        '
        Me.picWithBall.BackColor = System.Drawing.Color.Transparent
        Me.picWithBall.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picWithBall.TabStop = False
        Me.picWithBall.Visible = False
        Me.picWithBall.Location = New System.Drawing.Point(0, 0)
        Me.picWithBall.Name = "picWithBall"
        Me.picWithBall.Size = New System.Drawing.Size(10, 10)
        Me.picWithBall.TabIndex = 216
        '
        'imgPopupLogo
        '
        Me.imgPopupLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgPopupLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPopupLogo.TabStop = False
        Me.imgPopupLogo.Location = New System.Drawing.Point(5, 5)
        Me.imgPopupLogo.Name = "imgPopupLogo"
        Me.imgPopupLogo.Size = New System.Drawing.Size(80, 80)
        Me.imgPopupLogo.TabIndex = 217
        '
        'labPopUp1
        '
        Me.labPopUp1.BackColor = System.Drawing.Color.Transparent
        Me.labPopUp1.ForeColor = System.Drawing.Color.White
        Me.labPopUp1.Location = New System.Drawing.Point(95, 10)
        Me.labPopUp1.Name = "labPopUp1"
        Me.labPopUp1.Size = New System.Drawing.Size(840, 70)
        Me.labPopUp1.TabIndex = 218
        '
        'labPlay1
        '
        Me.labPlay1.BackColor = System.Drawing.Color.Transparent
        Me.labPlay1.ForeColor = System.Drawing.Color.White
        Me.labPlay1.Location = New System.Drawing.Point(46, 26)
        Me.labPlay1.Name = "labPlay1"
        Me.labPlay1.Size = New System.Drawing.Size(388, 16)
        Me.labPlay1.TabIndex = 219
        '
        'labPlay0
        '
        Me.labPlay0.BackColor = System.Drawing.Color.Transparent
        Me.labPlay0.ForeColor = System.Drawing.Color.White
        Me.labPlay0.Location = New System.Drawing.Point(46, 110)
        Me.labPlay0.Name = "labPlay0"
        Me.labPlay0.Size = New System.Drawing.Size(388, 16)
        Me.labPlay0.TabIndex = 220
        '
        'fraGameScreenMod
        '
        Me.fraGameScreenMod.Controls.Add(Me.labPlay1)
        Me.fraGameScreenMod.Controls.Add(Me.labPlay0)
        Me.fraGameScreenMod.Controls.Add(Me.labFouls1)
        Me.fraGameScreenMod.Controls.Add(Me.labFouls0)
        Me.fraGameScreenMod.Controls.Add(Me.labTeam1)
        Me.fraGameScreenMod.Controls.Add(Me.labTeam0)
        Me.fraGameScreenMod.Controls.Add(Me.lab3PPct1)
        Me.fraGameScreenMod.Controls.Add(Me.lab3P1)
        Me.fraGameScreenMod.Controls.Add(Me.labFTPct1)
        Me.fraGameScreenMod.Controls.Add(Me.labFT1)
        Me.fraGameScreenMod.Controls.Add(Me.labFGPct1)
        Me.fraGameScreenMod.Controls.Add(Me.labFG1)
        Me.fraGameScreenMod.Controls.Add(Me.labTurnovers1)
        Me.fraGameScreenMod.Controls.Add(Me.labSteals1)
        Me.fraGameScreenMod.Controls.Add(Me.labBlocks1)
        Me.fraGameScreenMod.Controls.Add(Me.labRebs1)
        Me.fraGameScreenMod.Controls.Add(Me.labOffRebs1)
        Me.fraGameScreenMod.Controls.Add(Me.lab3PPct0)
        Me.fraGameScreenMod.Controls.Add(Me.lab3P0)
        Me.fraGameScreenMod.Controls.Add(Me.labFTPct0)
        Me.fraGameScreenMod.Controls.Add(Me.labFT0)
        Me.fraGameScreenMod.Controls.Add(Me.labFGPct0)
        Me.fraGameScreenMod.Controls.Add(Me.labFG0)
        Me.fraGameScreenMod.Controls.Add(Me.labTurnovers0)
        Me.fraGameScreenMod.Controls.Add(Me.labSteals0)
        Me.fraGameScreenMod.Controls.Add(Me.labBlocks0)
        Me.fraGameScreenMod.Controls.Add(Me.labRebs0)
        Me.fraGameScreenMod.Controls.Add(Me.labOffRebs0)
        Me.fraGameScreenMod.Controls.Add(Me.imgHomeLogo)
        Me.fraGameScreenMod.Controls.Add(Me.imgAwayLogo)
        Me.fraGameScreenMod.Controls.Add(Me.ModAwayStatsGrid)
        Me.fraGameScreenMod.Controls.Add(Me.ModHomeStatsGrid)
        Me.fraGameScreenMod.Controls.Add(Me.labHomeStats)
        Me.fraGameScreenMod.Controls.Add(Me.labAwayStats)
        Me.fraGameScreenMod.Controls.Add(Me.txtPBP)
        Me.fraGameScreenMod.Controls.Add(Me.picAwayStripe1)
        Me.fraGameScreenMod.Controls.Add(Me.picHomeStripe1)
        Me.fraGameScreenMod.BackColor = System.Drawing.Color.FromArgb(CType(CType(16, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraGameScreenMod.Location = New System.Drawing.Point(1015, 0)
        Me.fraGameScreenMod.Name = "fraGameScreenMod"
        Me.fraGameScreenMod.Size = New System.Drawing.Size(439, 640)
        Me.fraGameScreenMod.TabIndex = 221
        '
        'HomeSource
        '
        '
        'AwaySource
        '
        '
        'labFouls1
        '
        Me.labFouls1.BackColor = System.Drawing.Color.Transparent
        Me.labFouls1.ForeColor = System.Drawing.Color.White
        Me.labFouls1.Location = New System.Drawing.Point(401, 48)
        Me.labFouls1.Name = "labFouls1"
        Me.labFouls1.Size = New System.Drawing.Size(34, 16)
        Me.labFouls1.TabIndex = 222
        '
        'labFouls0
        '
        Me.labFouls0.BackColor = System.Drawing.Color.Transparent
        Me.labFouls0.ForeColor = System.Drawing.Color.White
        Me.labFouls0.Location = New System.Drawing.Point(401, 132)
        Me.labFouls0.Name = "labFouls0"
        Me.labFouls0.Size = New System.Drawing.Size(34, 16)
        Me.labFouls0.TabIndex = 223
        '
        'labTeam1
        '
        Me.labTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labTeam1.ForeColor = System.Drawing.Color.White
        Me.labTeam1.Location = New System.Drawing.Point(46, 8)
        Me.labTeam1.Name = "labTeam1"
        Me.labTeam1.Size = New System.Drawing.Size(388, 18)
        Me.labTeam1.TabIndex = 224
        '
        'labTeam0
        '
        Me.labTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labTeam0.ForeColor = System.Drawing.Color.White
        Me.labTeam0.Location = New System.Drawing.Point(46, 92)
        Me.labTeam0.Name = "labTeam0"
        Me.labTeam0.Size = New System.Drawing.Size(388, 18)
        Me.labTeam0.TabIndex = 225
        '
        'lab3PPct1
        '
        Me.lab3PPct1.BackColor = System.Drawing.Color.Transparent
        Me.lab3PPct1.ForeColor = System.Drawing.Color.White
        Me.lab3PPct1.Location = New System.Drawing.Point(365, 48)
        Me.lab3PPct1.Name = "lab3PPct1"
        Me.lab3PPct1.Size = New System.Drawing.Size(34, 16)
        Me.lab3PPct1.TabIndex = 226
        '
        'lab3P1
        '
        Me.lab3P1.BackColor = System.Drawing.Color.Transparent
        Me.lab3P1.ForeColor = System.Drawing.Color.White
        Me.lab3P1.Location = New System.Drawing.Point(329, 48)
        Me.lab3P1.Name = "lab3P1"
        Me.lab3P1.Size = New System.Drawing.Size(34, 16)
        Me.lab3P1.TabIndex = 227
        '
        'labFTPct1
        '
        Me.labFTPct1.BackColor = System.Drawing.Color.Transparent
        Me.labFTPct1.ForeColor = System.Drawing.Color.White
        Me.labFTPct1.Location = New System.Drawing.Point(293, 48)
        Me.labFTPct1.Name = "labFTPct1"
        Me.labFTPct1.Size = New System.Drawing.Size(34, 16)
        Me.labFTPct1.TabIndex = 228
        '
        'labFT1
        '
        Me.labFT1.BackColor = System.Drawing.Color.Transparent
        Me.labFT1.ForeColor = System.Drawing.Color.White
        Me.labFT1.Location = New System.Drawing.Point(257, 48)
        Me.labFT1.Name = "labFT1"
        Me.labFT1.Size = New System.Drawing.Size(34, 16)
        Me.labFT1.TabIndex = 229
        '
        'labFGPct1
        '
        Me.labFGPct1.BackColor = System.Drawing.Color.Transparent
        Me.labFGPct1.ForeColor = System.Drawing.Color.White
        Me.labFGPct1.Location = New System.Drawing.Point(221, 48)
        Me.labFGPct1.Name = "labFGPct1"
        Me.labFGPct1.Size = New System.Drawing.Size(34, 16)
        Me.labFGPct1.TabIndex = 230
        '
        'labFG1
        '
        Me.labFG1.BackColor = System.Drawing.Color.Transparent
        Me.labFG1.ForeColor = System.Drawing.Color.White
        Me.labFG1.Location = New System.Drawing.Point(185, 48)
        Me.labFG1.Name = "labFG1"
        Me.labFG1.Size = New System.Drawing.Size(34, 16)
        Me.labFG1.TabIndex = 231
        '
        'labTurnovers1
        '
        Me.labTurnovers1.BackColor = System.Drawing.Color.Transparent
        Me.labTurnovers1.ForeColor = System.Drawing.Color.White
        Me.labTurnovers1.Location = New System.Drawing.Point(149, 48)
        Me.labTurnovers1.Name = "labTurnovers1"
        Me.labTurnovers1.Size = New System.Drawing.Size(34, 16)
        Me.labTurnovers1.TabIndex = 232
        '
        'labSteals1
        '
        Me.labSteals1.BackColor = System.Drawing.Color.Transparent
        Me.labSteals1.ForeColor = System.Drawing.Color.White
        Me.labSteals1.Location = New System.Drawing.Point(113, 48)
        Me.labSteals1.Name = "labSteals1"
        Me.labSteals1.Size = New System.Drawing.Size(34, 16)
        Me.labSteals1.TabIndex = 233
        '
        'labBlocks1
        '
        Me.labBlocks1.BackColor = System.Drawing.Color.Transparent
        Me.labBlocks1.ForeColor = System.Drawing.Color.White
        Me.labBlocks1.Location = New System.Drawing.Point(77, 48)
        Me.labBlocks1.Name = "labBlocks1"
        Me.labBlocks1.Size = New System.Drawing.Size(34, 16)
        Me.labBlocks1.TabIndex = 234
        '
        'labRebs1
        '
        Me.labRebs1.BackColor = System.Drawing.Color.Transparent
        Me.labRebs1.ForeColor = System.Drawing.Color.White
        Me.labRebs1.Location = New System.Drawing.Point(41, 48)
        Me.labRebs1.Name = "labRebs1"
        Me.labRebs1.Size = New System.Drawing.Size(34, 16)
        Me.labRebs1.TabIndex = 235
        '
        'labOffRebs1
        '
        Me.labOffRebs1.BackColor = System.Drawing.Color.Transparent
        Me.labOffRebs1.ForeColor = System.Drawing.Color.White
        Me.labOffRebs1.Location = New System.Drawing.Point(5, 48)
        Me.labOffRebs1.Name = "labOffRebs1"
        Me.labOffRebs1.Size = New System.Drawing.Size(34, 16)
        Me.labOffRebs1.TabIndex = 236
        '
        'lab3PPct0
        '
        Me.lab3PPct0.BackColor = System.Drawing.Color.Transparent
        Me.lab3PPct0.ForeColor = System.Drawing.Color.White
        Me.lab3PPct0.Location = New System.Drawing.Point(365, 132)
        Me.lab3PPct0.Name = "lab3PPct0"
        Me.lab3PPct0.Size = New System.Drawing.Size(34, 16)
        Me.lab3PPct0.TabIndex = 237
        '
        'lab3P0
        '
        Me.lab3P0.BackColor = System.Drawing.Color.Transparent
        Me.lab3P0.ForeColor = System.Drawing.Color.White
        Me.lab3P0.Location = New System.Drawing.Point(329, 132)
        Me.lab3P0.Name = "lab3P0"
        Me.lab3P0.Size = New System.Drawing.Size(34, 16)
        Me.lab3P0.TabIndex = 238
        '
        'labFTPct0
        '
        Me.labFTPct0.BackColor = System.Drawing.Color.Transparent
        Me.labFTPct0.ForeColor = System.Drawing.Color.White
        Me.labFTPct0.Location = New System.Drawing.Point(293, 132)
        Me.labFTPct0.Name = "labFTPct0"
        Me.labFTPct0.Size = New System.Drawing.Size(34, 16)
        Me.labFTPct0.TabIndex = 239
        '
        'labFT0
        '
        Me.labFT0.BackColor = System.Drawing.Color.Transparent
        Me.labFT0.ForeColor = System.Drawing.Color.White
        Me.labFT0.Location = New System.Drawing.Point(257, 132)
        Me.labFT0.Name = "labFT0"
        Me.labFT0.Size = New System.Drawing.Size(34, 16)
        Me.labFT0.TabIndex = 240
        '
        'labFGPct0
        '
        Me.labFGPct0.BackColor = System.Drawing.Color.Transparent
        Me.labFGPct0.ForeColor = System.Drawing.Color.White
        Me.labFGPct0.Location = New System.Drawing.Point(221, 132)
        Me.labFGPct0.Name = "labFGPct0"
        Me.labFGPct0.Size = New System.Drawing.Size(34, 16)
        Me.labFGPct0.TabIndex = 241
        '
        'labFG0
        '
        Me.labFG0.BackColor = System.Drawing.Color.Transparent
        Me.labFG0.ForeColor = System.Drawing.Color.White
        Me.labFG0.Location = New System.Drawing.Point(185, 132)
        Me.labFG0.Name = "labFG0"
        Me.labFG0.Size = New System.Drawing.Size(34, 16)
        Me.labFG0.TabIndex = 242
        '
        'labTurnovers0
        '
        Me.labTurnovers0.BackColor = System.Drawing.Color.Transparent
        Me.labTurnovers0.ForeColor = System.Drawing.Color.White
        Me.labTurnovers0.Location = New System.Drawing.Point(149, 132)
        Me.labTurnovers0.Name = "labTurnovers0"
        Me.labTurnovers0.Size = New System.Drawing.Size(34, 16)
        Me.labTurnovers0.TabIndex = 243
        '
        'labSteals0
        '
        Me.labSteals0.BackColor = System.Drawing.Color.Transparent
        Me.labSteals0.ForeColor = System.Drawing.Color.White
        Me.labSteals0.Location = New System.Drawing.Point(113, 132)
        Me.labSteals0.Name = "labSteals0"
        Me.labSteals0.Size = New System.Drawing.Size(34, 16)
        Me.labSteals0.TabIndex = 244
        '
        'labBlocks0
        '
        Me.labBlocks0.BackColor = System.Drawing.Color.Transparent
        Me.labBlocks0.ForeColor = System.Drawing.Color.White
        Me.labBlocks0.Location = New System.Drawing.Point(77, 132)
        Me.labBlocks0.Name = "labBlocks0"
        Me.labBlocks0.Size = New System.Drawing.Size(34, 16)
        Me.labBlocks0.TabIndex = 245
        '
        'labRebs0
        '
        Me.labRebs0.BackColor = System.Drawing.Color.Transparent
        Me.labRebs0.ForeColor = System.Drawing.Color.White
        Me.labRebs0.Location = New System.Drawing.Point(41, 132)
        Me.labRebs0.Name = "labRebs0"
        Me.labRebs0.Size = New System.Drawing.Size(34, 16)
        Me.labRebs0.TabIndex = 246
        '
        'labOffRebs0
        '
        Me.labOffRebs0.BackColor = System.Drawing.Color.Transparent
        Me.labOffRebs0.ForeColor = System.Drawing.Color.White
        Me.labOffRebs0.Location = New System.Drawing.Point(5, 132)
        Me.labOffRebs0.Name = "labOffRebs0"
        Me.labOffRebs0.Size = New System.Drawing.Size(34, 16)
        Me.labOffRebs0.TabIndex = 247
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo.TabStop = False
        Me.imgHomeLogo.Location = New System.Drawing.Point(5, 92)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(36, 36)
        Me.imgHomeLogo.TabIndex = 248
        '
        'imgAwayLogo
        '
        Me.imgAwayLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayLogo.TabStop = False
        Me.imgAwayLogo.Location = New System.Drawing.Point(5, 8)
        Me.imgAwayLogo.Name = "imgAwayLogo"
        Me.imgAwayLogo.Size = New System.Drawing.Size(36, 36)
        Me.imgAwayLogo.TabIndex = 249
        '
        'ModAwayStatsGrid
        '
        Me.ModAwayStatsGrid.AllowUserToAddRows = False
        Me.ModAwayStatsGrid.AllowUserToDeleteRows = False
        Me.ModAwayStatsGrid.ReadOnly = True
        Me.ModAwayStatsGrid.RowHeadersVisible = False
        Me.ModAwayStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ModAwayStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ModAwayStatsGrid.Location = New System.Drawing.Point(5, 178)
        Me.ModAwayStatsGrid.Name = "ModAwayStatsGrid"
        Me.ModAwayStatsGrid.Size = New System.Drawing.Size(212, 200)
        Me.ModAwayStatsGrid.TabIndex = 250
        Me.ModAwayStatsGrid.ColumnCount = 12
        Me.ModAwayStatsGrid.Columns(0).HeaderText = "#"
        Me.ModAwayStatsGrid.Columns(0).Width = 22
        Me.ModAwayStatsGrid.Columns(1).HeaderText = "PLAYER"
        Me.ModAwayStatsGrid.Columns(1).Width = 60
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
        'ModHomeStatsGrid
        '
        Me.ModHomeStatsGrid.AllowUserToAddRows = False
        Me.ModHomeStatsGrid.AllowUserToDeleteRows = False
        Me.ModHomeStatsGrid.ReadOnly = True
        Me.ModHomeStatsGrid.RowHeadersVisible = False
        Me.ModHomeStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ModHomeStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ModHomeStatsGrid.Location = New System.Drawing.Point(222, 178)
        Me.ModHomeStatsGrid.Name = "ModHomeStatsGrid"
        Me.ModHomeStatsGrid.Size = New System.Drawing.Size(212, 200)
        Me.ModHomeStatsGrid.TabIndex = 251
        Me.ModHomeStatsGrid.ColumnCount = 12
        Me.ModHomeStatsGrid.Columns(0).HeaderText = "#"
        Me.ModHomeStatsGrid.Columns(0).Width = 22
        Me.ModHomeStatsGrid.Columns(1).HeaderText = "PLAYER"
        Me.ModHomeStatsGrid.Columns(1).Width = 60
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
        Me.labHomeStats.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStats.ForeColor = System.Drawing.Color.White
        Me.labHomeStats.Location = New System.Drawing.Point(222, 160)
        Me.labHomeStats.Name = "labHomeStats"
        Me.labHomeStats.Size = New System.Drawing.Size(212, 16)
        Me.labHomeStats.TabIndex = 252
        '
        'labAwayStats
        '
        Me.labAwayStats.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStats.ForeColor = System.Drawing.Color.White
        Me.labAwayStats.Location = New System.Drawing.Point(5, 160)
        Me.labAwayStats.Name = "labAwayStats"
        Me.labAwayStats.Size = New System.Drawing.Size(212, 16)
        Me.labAwayStats.TabIndex = 253
        '
        'txtPBP
        '
        Me.txtPBP.Multiline = True
        Me.txtPBP.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPBP.ReadOnly = True
        Me.txtPBP.Location = New System.Drawing.Point(5, 386)
        Me.txtPBP.Name = "txtPBP"
        Me.txtPBP.Size = New System.Drawing.Size(429, 248)
        Me.txtPBP.TabIndex = 254
        '
        'picAwayStripe1
        '
        Me.picAwayStripe1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.picAwayStripe1.Location = New System.Drawing.Point(0, 0)
        Me.picAwayStripe1.Name = "picAwayStripe1"
        Me.picAwayStripe1.Size = New System.Drawing.Size(439, 4)
        Me.picAwayStripe1.TabIndex = 255
        '
        'picHomeStripe1
        '
        Me.picHomeStripe1.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.picHomeStripe1.Location = New System.Drawing.Point(0, 84)
        Me.picHomeStripe1.Name = "picHomeStripe1"
        Me.picHomeStripe1.Size = New System.Drawing.Size(439, 4)
        Me.picHomeStripe1.TabIndex = 256
        '
        'frmGameScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1454, 640)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Text = "Game"
        Me.Controls.Add(Me.fraGameScreenMod)
        Me.Controls.Add(Me.imgPopUp)
        Me.Controls.Add(Me.imgCourt)
        Me.Controls.Add(Me.fraStrategy0)
        Me.Controls.Add(Me.fraStrategy1)
        Me.Controls.Add(Me.fraOptions)
        Me.Name = "frmGameScreen"
        CType(Me.ModHomeStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModAwayStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwaySource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPopupLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWithBall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGreenBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRedBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPopUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeEN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeEN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeEN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeEN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeEN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayEN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayEN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayEN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayEN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayEN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBall, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_10sec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_dead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_deffoul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_kicked, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_tech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_offfoul, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_timeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRef_travel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCourt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayStatsSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayRosterSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeStatsSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeRosterSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHSlider6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeRosterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStratCover0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVSlider6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEN10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorRosterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStratCover1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraOptions.ResumeLayout(False)
        Me.fraStrategy1.ResumeLayout(False)
        Me.picTimeOutCover1.ResumeLayout(False)
        Me.fraStrategy0.ResumeLayout(False)
        Me.picTimeOutCover0.ResumeLayout(False)
        Me.imgCourt.ResumeLayout(False)
        Me.fraMomentum.ResumeLayout(False)
        Me.imgPopUp.ResumeLayout(False)
        Me.fraGameScreenMod.ResumeLayout(False)
        Me.picAwayStripe1.ResumeLayout(False)
        Me.picHomeStripe1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
