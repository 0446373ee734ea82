<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRoster
    Inherits LoadOnceForm

    Friend WithEvents labRedshirt As System.Windows.Forms.Label

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.txtRosterOption = New System.Windows.Forms.TextBox()
        Me.butKey = New System.Windows.Forms.Button()
        Me.butSubMatrix = New System.Windows.Forms.Button()
        Me.butDepthChart = New System.Windows.Forms.Button()
        Me.butTeamInfo = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.fraTeamInfo = New System.Windows.Forms.Panel()
        Me.labConference = New System.Windows.Forms.Label()
        Me.labAwayRecord = New System.Windows.Forms.Label()
        Me.labHomeRecord = New System.Windows.Forms.Label()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.labMascotName = New System.Windows.Forms.Label()
        Me.labSchoolName = New System.Windows.Forms.Label()
        Me.imgTeamLogo0 = New System.Windows.Forms.PictureBox()
        Me.fraKey = New System.Windows.Forms.Panel()
        Me.fraDepthChart = New System.Windows.Forms.Panel()
        Me.txtSubOut15 = New System.Windows.Forms.TextBox()
        Me.txtSubOut14 = New System.Windows.Forms.TextBox()
        Me.txtSubOut13 = New System.Windows.Forms.TextBox()
        Me.txtSubOut12 = New System.Windows.Forms.TextBox()
        Me.txtSubOut11 = New System.Windows.Forms.TextBox()
        Me.txtSubOut10 = New System.Windows.Forms.TextBox()
        Me.txtSubOut9 = New System.Windows.Forms.TextBox()
        Me.txtSubOut8 = New System.Windows.Forms.TextBox()
        Me.txtSubOut7 = New System.Windows.Forms.TextBox()
        Me.txtSubOut6 = New System.Windows.Forms.TextBox()
        Me.txtSubOut5 = New System.Windows.Forms.TextBox()
        Me.txtSubOut4 = New System.Windows.Forms.TextBox()
        Me.txtSubOut3 = New System.Windows.Forms.TextBox()
        Me.txtSubOut2 = New System.Windows.Forms.TextBox()
        Me.txtSubOut1 = New System.Windows.Forms.TextBox()
        Me.chkC15 = New System.Windows.Forms.CheckBox()
        Me.chkPF15 = New System.Windows.Forms.CheckBox()
        Me.chkSF15 = New System.Windows.Forms.CheckBox()
        Me.chkSG15 = New System.Windows.Forms.CheckBox()
        Me.chkPG15 = New System.Windows.Forms.CheckBox()
        Me.chkC14 = New System.Windows.Forms.CheckBox()
        Me.chkPF14 = New System.Windows.Forms.CheckBox()
        Me.chkSF14 = New System.Windows.Forms.CheckBox()
        Me.chkSG14 = New System.Windows.Forms.CheckBox()
        Me.chkPG14 = New System.Windows.Forms.CheckBox()
        Me.chkC13 = New System.Windows.Forms.CheckBox()
        Me.chkPF13 = New System.Windows.Forms.CheckBox()
        Me.chkSF13 = New System.Windows.Forms.CheckBox()
        Me.chkSG13 = New System.Windows.Forms.CheckBox()
        Me.chkPG13 = New System.Windows.Forms.CheckBox()
        Me.chkC12 = New System.Windows.Forms.CheckBox()
        Me.chkPF12 = New System.Windows.Forms.CheckBox()
        Me.chkSF12 = New System.Windows.Forms.CheckBox()
        Me.chkSG12 = New System.Windows.Forms.CheckBox()
        Me.chkPG12 = New System.Windows.Forms.CheckBox()
        Me.chkC11 = New System.Windows.Forms.CheckBox()
        Me.chkPF11 = New System.Windows.Forms.CheckBox()
        Me.chkSF11 = New System.Windows.Forms.CheckBox()
        Me.chkSG11 = New System.Windows.Forms.CheckBox()
        Me.chkPG11 = New System.Windows.Forms.CheckBox()
        Me.chkC10 = New System.Windows.Forms.CheckBox()
        Me.chkPF10 = New System.Windows.Forms.CheckBox()
        Me.chkSF10 = New System.Windows.Forms.CheckBox()
        Me.chkSG10 = New System.Windows.Forms.CheckBox()
        Me.chkPG10 = New System.Windows.Forms.CheckBox()
        Me.chkC9 = New System.Windows.Forms.CheckBox()
        Me.chkPF9 = New System.Windows.Forms.CheckBox()
        Me.chkSF9 = New System.Windows.Forms.CheckBox()
        Me.chkSG9 = New System.Windows.Forms.CheckBox()
        Me.chkPG9 = New System.Windows.Forms.CheckBox()
        Me.chkC8 = New System.Windows.Forms.CheckBox()
        Me.chkPF8 = New System.Windows.Forms.CheckBox()
        Me.chkSF8 = New System.Windows.Forms.CheckBox()
        Me.chkSG8 = New System.Windows.Forms.CheckBox()
        Me.chkPG8 = New System.Windows.Forms.CheckBox()
        Me.chkC7 = New System.Windows.Forms.CheckBox()
        Me.chkPF7 = New System.Windows.Forms.CheckBox()
        Me.chkSF7 = New System.Windows.Forms.CheckBox()
        Me.chkSG7 = New System.Windows.Forms.CheckBox()
        Me.chkPG7 = New System.Windows.Forms.CheckBox()
        Me.chkC6 = New System.Windows.Forms.CheckBox()
        Me.chkPF6 = New System.Windows.Forms.CheckBox()
        Me.chkSF6 = New System.Windows.Forms.CheckBox()
        Me.chkSG6 = New System.Windows.Forms.CheckBox()
        Me.chkPG6 = New System.Windows.Forms.CheckBox()
        Me.chkC5 = New System.Windows.Forms.CheckBox()
        Me.chkPF5 = New System.Windows.Forms.CheckBox()
        Me.chkSF5 = New System.Windows.Forms.CheckBox()
        Me.chkSG5 = New System.Windows.Forms.CheckBox()
        Me.chkPG5 = New System.Windows.Forms.CheckBox()
        Me.chkC4 = New System.Windows.Forms.CheckBox()
        Me.chkPF4 = New System.Windows.Forms.CheckBox()
        Me.chkSF4 = New System.Windows.Forms.CheckBox()
        Me.chkSG4 = New System.Windows.Forms.CheckBox()
        Me.chkPG4 = New System.Windows.Forms.CheckBox()
        Me.chkC3 = New System.Windows.Forms.CheckBox()
        Me.chkPF3 = New System.Windows.Forms.CheckBox()
        Me.chkSF3 = New System.Windows.Forms.CheckBox()
        Me.chkSG3 = New System.Windows.Forms.CheckBox()
        Me.chkPG3 = New System.Windows.Forms.CheckBox()
        Me.chkC2 = New System.Windows.Forms.CheckBox()
        Me.chkPF2 = New System.Windows.Forms.CheckBox()
        Me.chkSF2 = New System.Windows.Forms.CheckBox()
        Me.chkSG2 = New System.Windows.Forms.CheckBox()
        Me.chkPG2 = New System.Windows.Forms.CheckBox()
        Me.chkC1 = New System.Windows.Forms.CheckBox()
        Me.chkPF1 = New System.Windows.Forms.CheckBox()
        Me.chkSF1 = New System.Windows.Forms.CheckBox()
        Me.chkSG1 = New System.Windows.Forms.CheckBox()
        Me.chkPG1 = New System.Windows.Forms.CheckBox()
        Me.labPlayer15 = New System.Windows.Forms.Label()
        Me.labPlayer14 = New System.Windows.Forms.Label()
        Me.labPlayer13 = New System.Windows.Forms.Label()
        Me.labPlayer12 = New System.Windows.Forms.Label()
        Me.labPlayer11 = New System.Windows.Forms.Label()
        Me.labPlayer10 = New System.Windows.Forms.Label()
        Me.labPlayer9 = New System.Windows.Forms.Label()
        Me.labPlayer8 = New System.Windows.Forms.Label()
        Me.labPlayer7 = New System.Windows.Forms.Label()
        Me.labPlayer6 = New System.Windows.Forms.Label()
        Me.labPlayer5 = New System.Windows.Forms.Label()
        Me.labPlayer4 = New System.Windows.Forms.Label()
        Me.labPlayer3 = New System.Windows.Forms.Label()
        Me.labPlayer2 = New System.Windows.Forms.Label()
        Me.labPlayer1 = New System.Windows.Forms.Label()
        Me.fraSubMatrix = New System.Windows.Forms.Panel()
        Me.butRestore = New System.Windows.Forms.Button()
        Me.butLock = New System.Windows.Forms.Button()
        Me.labCNum5 = New System.Windows.Forms.Label()
        Me.labCName5 = New System.Windows.Forms.Label()
        Me.labPFNum5 = New System.Windows.Forms.Label()
        Me.labPFName5 = New System.Windows.Forms.Label()
        Me.labSFNum5 = New System.Windows.Forms.Label()
        Me.labSFName5 = New System.Windows.Forms.Label()
        Me.labSGNum5 = New System.Windows.Forms.Label()
        Me.labSGName5 = New System.Windows.Forms.Label()
        Me.labPGNum5 = New System.Windows.Forms.Label()
        Me.labPGName5 = New System.Windows.Forms.Label()
        Me.labCNum4 = New System.Windows.Forms.Label()
        Me.labCName4 = New System.Windows.Forms.Label()
        Me.labPFNum4 = New System.Windows.Forms.Label()
        Me.labPFName4 = New System.Windows.Forms.Label()
        Me.labSFNum4 = New System.Windows.Forms.Label()
        Me.labSFName4 = New System.Windows.Forms.Label()
        Me.labSGNum4 = New System.Windows.Forms.Label()
        Me.labSGName4 = New System.Windows.Forms.Label()
        Me.labPGNum4 = New System.Windows.Forms.Label()
        Me.labPGName4 = New System.Windows.Forms.Label()
        Me.labCNum3 = New System.Windows.Forms.Label()
        Me.labCName3 = New System.Windows.Forms.Label()
        Me.labPFNum3 = New System.Windows.Forms.Label()
        Me.labPFName3 = New System.Windows.Forms.Label()
        Me.labSFNum3 = New System.Windows.Forms.Label()
        Me.labSFName3 = New System.Windows.Forms.Label()
        Me.labSGNum3 = New System.Windows.Forms.Label()
        Me.labSGName3 = New System.Windows.Forms.Label()
        Me.labPGNum3 = New System.Windows.Forms.Label()
        Me.labPGName3 = New System.Windows.Forms.Label()
        Me.labCNum2 = New System.Windows.Forms.Label()
        Me.labCName2 = New System.Windows.Forms.Label()
        Me.labPFNum2 = New System.Windows.Forms.Label()
        Me.labPFName2 = New System.Windows.Forms.Label()
        Me.labSFNum2 = New System.Windows.Forms.Label()
        Me.labSFName2 = New System.Windows.Forms.Label()
        Me.labSGNum2 = New System.Windows.Forms.Label()
        Me.labSGName2 = New System.Windows.Forms.Label()
        Me.labPGNum2 = New System.Windows.Forms.Label()
        Me.labPGName2 = New System.Windows.Forms.Label()
        Me.labCNum1 = New System.Windows.Forms.Label()
        Me.labCName1 = New System.Windows.Forms.Label()
        Me.labPFNum1 = New System.Windows.Forms.Label()
        Me.labPFName1 = New System.Windows.Forms.Label()
        Me.labSFNum1 = New System.Windows.Forms.Label()
        Me.labSFName1 = New System.Windows.Forms.Label()
        Me.labSGNum1 = New System.Windows.Forms.Label()
        Me.labSGName1 = New System.Windows.Forms.Label()
        Me.labPGNum1 = New System.Windows.Forms.Label()
        Me.labPGName1 = New System.Windows.Forms.Label()
        Me.labMatrixPlayer = New System.Windows.Forms.Label()
        Me.cmbSituation = New System.Windows.Forms.ComboBox()
        Me.butAISuggest = New System.Windows.Forms.Button()
        Me.labRPI = New System.Windows.Forms.Label()
        Me.labRank = New System.Windows.Forms.Label()
        Me.imgHelp = New System.Windows.Forms.PictureBox()
        Me.butRedshirt = New System.Windows.Forms.Button()
        Me.butCutPlayer = New System.Windows.Forms.Button()
        Me.imgStatsType3Tab1 = New System.Windows.Forms.Button()
        Me.imgStatsType2Tab1 = New System.Windows.Forms.Button()
        Me.imgStatsType1Tab1 = New System.Windows.Forms.Button()
        Me.imgStats3Tab1 = New System.Windows.Forms.Button()
        Me.imgStats2Tab1 = New System.Windows.Forms.Button()
        Me.imgStats1Tab1 = New System.Windows.Forms.Button()
        Me.imgStatsType3Tab2 = New System.Windows.Forms.Button()
        Me.imgStatsType2Tab2 = New System.Windows.Forms.Button()
        Me.imgStatsType1Tab2 = New System.Windows.Forms.Button()
        Me.imgStats3Tab2 = New System.Windows.Forms.Button()
        Me.imgStats2Tab2 = New System.Windows.Forms.Button()
        Me.imgStats1Tab2 = New System.Windows.Forms.Button()
        Me.imgStatsPostSeasonTab1 = New System.Windows.Forms.Button()
        Me.imgStatsSeasonTab1 = New System.Windows.Forms.Button()
        Me.imgStatsPostSeasonTab2 = New System.Windows.Forms.Button()
        Me.imgStatsSeasonTab2 = New System.Windows.Forms.Button()
        Me.StatsGrid3Source = New System.Windows.Forms.BindingSource(Me.components)
        Me.RatingsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatsGrid2Source = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatsGrid1Source = New System.Windows.Forms.BindingSource(Me.components)
        Me.GeneralGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TeamStatsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraInjuryReport = New System.Windows.Forms.Panel()
        Me.labInjuries = New System.Windows.Forms.Label()
        Me.fraCutWarning = New System.Windows.Forms.Panel()
        Me.butNoCut = New System.Windows.Forms.Button()
        Me.butCut = New System.Windows.Forms.Button()
        Me.labCut = New System.Windows.Forms.Label()
        Me.labRedshirt = New System.Windows.Forms.Label()
        Me.fraRedshirtWarning = New System.Windows.Forms.Panel()
        Me.butNoRedshirt = New System.Windows.Forms.Button()
        Me.butRedshirtOK = New System.Windows.Forms.Button()
        Me.butInjury = New System.Windows.Forms.Button()
        Me.butRatingsDIS = New System.Windows.Forms.Button()
        Me.butStrategyDIS = New System.Windows.Forms.Button()
        Me.butTeamStats = New System.Windows.Forms.Button()
        Me.butStrategy = New System.Windows.Forms.Button()
        Me.butStats = New System.Windows.Forms.Button()
        Me.butRatings = New System.Windows.Forms.Button()
        Me.butRoster = New System.Windows.Forms.Button()
        Me.StatsGrid3 = New System.Windows.Forms.DataGridView()
        Me.StatsGrid2 = New System.Windows.Forms.DataGridView()
        Me.StatsGrid1 = New System.Windows.Forms.DataGridView()
        Me.RatingsGrid = New System.Windows.Forms.DataGridView()
        Me.TeamStatsGrid = New System.Windows.Forms.DataGridView()
        Me.GeneralGrid = New System.Windows.Forms.DataGridView()
        Me.fraStrategies = New System.Windows.Forms.Panel()
        Me.cmbOffFocus = New System.Windows.Forms.ComboBox()
        Me.cmbTransOff = New System.Windows.Forms.ComboBox()
        Me.cmbNormalOff = New System.Windows.Forms.ComboBox()
        Me.txtDefSet10 = New System.Windows.Forms.TextBox()
        Me.txtDefSet9 = New System.Windows.Forms.TextBox()
        Me.txtDefSet8 = New System.Windows.Forms.TextBox()
        Me.txtDefSet7 = New System.Windows.Forms.TextBox()
        Me.txtDefSet6 = New System.Windows.Forms.TextBox()
        Me.txtDefSet5 = New System.Windows.Forms.TextBox()
        Me.txtDefSet4 = New System.Windows.Forms.TextBox()
        Me.txtDefSet3 = New System.Windows.Forms.TextBox()
        Me.txtDefSet2 = New System.Windows.Forms.TextBox()
        Me.txtDefSet1 = New System.Windows.Forms.TextBox()
        Me.labPressSets = New System.Windows.Forms.Label()
        Me.labDefSets = New System.Windows.Forms.Label()
        Me.cmbDefSet = New System.Windows.Forms.ComboBox()
        Me.cmbOffSet = New System.Windows.Forms.ComboBox()
        Me.labOffSets = New System.Windows.Forms.Label()
        Me.txtOffSet10 = New System.Windows.Forms.TextBox()
        Me.txtOffSet9 = New System.Windows.Forms.TextBox()
        Me.txtOffSet8 = New System.Windows.Forms.TextBox()
        Me.txtOffSet7 = New System.Windows.Forms.TextBox()
        Me.txtOffSet6 = New System.Windows.Forms.TextBox()
        Me.txtOffSet5 = New System.Windows.Forms.TextBox()
        Me.txtOffSet4 = New System.Windows.Forms.TextBox()
        Me.txtOffSet3 = New System.Windows.Forms.TextBox()
        Me.txtOffSet2 = New System.Windows.Forms.TextBox()
        Me.txtOffSet1 = New System.Windows.Forms.TextBox()
        Me.labDefDescription = New System.Windows.Forms.Label()
        Me.labOffDescription = New System.Windows.Forms.Label()
        Me.butRoster2 = New System.Windows.Forms.Button()
        Me.butRatings2 = New System.Windows.Forms.Button()
        Me.butStats2 = New System.Windows.Forms.Button()
        Me.butStrategy2 = New System.Windows.Forms.Button()
        Me.butTeamStats2 = New System.Windows.Forms.Button()
        Me.butInjury2 = New System.Windows.Forms.Button()
        Me.picMainInfo = New System.Windows.Forms.PictureBox()
        Me.fraHelp = New System.Windows.Forms.PictureBox()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatsGrid3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatsGrid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatsGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RatingsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TeamStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GeneralGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMainInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTeamInfo.SuspendLayout()
        Me.fraDepthChart.SuspendLayout()
        Me.fraSubMatrix.SuspendLayout()
        Me.fraInjuryReport.SuspendLayout()
        Me.fraCutWarning.SuspendLayout()
        Me.fraRedshirtWarning.SuspendLayout()
        Me.fraStrategies.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbTeams
        '
        Me.cmbTeams.Location = New System.Drawing.Point(10, 32)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(200, 21)
        Me.cmbTeams.TabIndex = 0
        '
        'cmbConferences
        '
        Me.cmbConferences.Location = New System.Drawing.Point(10, 8)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(200, 21)
        Me.cmbConferences.TabIndex = 1
        '
        'labTeamName
        '
        Me.labTeamName.Location = New System.Drawing.Point(560, 35)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(280, 24)
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.AutoSize = True
        '
        'imgLogo
        '
        Me.imgLogo.Location = New System.Drawing.Point(854, 10)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(80, 80)
        '
        'imgHeader
        '
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1024, 100)
        '
        'txtRosterOption
        '
        Me.txtRosterOption.Location = New System.Drawing.Point(220, 8)
        Me.txtRosterOption.Name = "txtRosterOption"
        Me.txtRosterOption.Size = New System.Drawing.Size(20, 20)
        Me.txtRosterOption.TabIndex = 2
        Me.txtRosterOption.Visible = False
        '
        'butKey
        '
        Me.butKey.Location = New System.Drawing.Point(900, 72)
        Me.butKey.Name = "butKey"
        Me.butKey.Size = New System.Drawing.Size(95, 22)
        Me.butKey.TabIndex = 3
        Me.butKey.Text = "Key"
        Me.butKey.ForeColor = System.Drawing.Color.Black
        '
        'butSubMatrix
        '
        Me.butSubMatrix.Location = New System.Drawing.Point(800, 72)
        Me.butSubMatrix.Name = "butSubMatrix"
        Me.butSubMatrix.Size = New System.Drawing.Size(95, 22)
        Me.butSubMatrix.TabIndex = 4
        Me.butSubMatrix.Text = "Sub Matrix"
        Me.butSubMatrix.ForeColor = System.Drawing.Color.Black
        '
        'butDepthChart
        '
        Me.butDepthChart.Location = New System.Drawing.Point(700, 72)
        Me.butDepthChart.Name = "butDepthChart"
        Me.butDepthChart.Size = New System.Drawing.Size(95, 22)
        Me.butDepthChart.TabIndex = 5
        Me.butDepthChart.Text = "Depth Chart"
        Me.butDepthChart.ForeColor = System.Drawing.Color.Black
        '
        'butTeamInfo
        '
        Me.butTeamInfo.Location = New System.Drawing.Point(600, 72)
        Me.butTeamInfo.Name = "butTeamInfo"
        Me.butTeamInfo.Size = New System.Drawing.Size(95, 22)
        Me.butTeamInfo.TabIndex = 6
        Me.butTeamInfo.Text = "Team Info"
        Me.butTeamInfo.ForeColor = System.Drawing.Color.Black
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(600, 72)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(95, 22)
        Me.Button4.TabIndex = 7
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Visible = False
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(700, 72)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(95, 22)
        Me.Button5.TabIndex = 8
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(800, 72)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(95, 22)
        Me.Button6.TabIndex = 9
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Visible = False
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(900, 72)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(95, 22)
        Me.Button7.TabIndex = 10
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Visible = False
        '
        'fraTeamInfo
        '
        Me.fraTeamInfo.Controls.Add(Me.labConference)
        Me.fraTeamInfo.Controls.Add(Me.labAwayRecord)
        Me.fraTeamInfo.Controls.Add(Me.labHomeRecord)
        Me.fraTeamInfo.Controls.Add(Me.labRecord)
        Me.fraTeamInfo.Controls.Add(Me.labMascotName)
        Me.fraTeamInfo.Controls.Add(Me.labSchoolName)
        Me.fraTeamInfo.Controls.Add(Me.imgTeamLogo0)
        Me.fraTeamInfo.Controls.Add(Me.labRPI)
        Me.fraTeamInfo.Controls.Add(Me.labRank)
        Me.fraTeamInfo.Location = New System.Drawing.Point(700, 110)
        Me.fraTeamInfo.Name = "fraTeamInfo"
        Me.fraTeamInfo.Size = New System.Drawing.Size(310, 370)
        '
        'labConference
        '
        Me.labConference.Location = New System.Drawing.Point(10, 204)
        Me.labConference.Name = "labConference"
        Me.labConference.Size = New System.Drawing.Size(290, 22)
        Me.labConference.BackColor = System.Drawing.Color.Transparent
        '
        'labAwayRecord
        '
        Me.labAwayRecord.Location = New System.Drawing.Point(10, 260)
        Me.labAwayRecord.Name = "labAwayRecord"
        Me.labAwayRecord.Size = New System.Drawing.Size(290, 22)
        Me.labAwayRecord.BackColor = System.Drawing.Color.Transparent
        '
        'labHomeRecord
        '
        Me.labHomeRecord.Location = New System.Drawing.Point(10, 232)
        Me.labHomeRecord.Name = "labHomeRecord"
        Me.labHomeRecord.Size = New System.Drawing.Size(290, 22)
        Me.labHomeRecord.BackColor = System.Drawing.Color.Transparent
        '
        'labRecord
        '
        Me.labRecord.Location = New System.Drawing.Point(10, 176)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(290, 22)
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        '
        'labMascotName
        '
        Me.labMascotName.Location = New System.Drawing.Point(10, 148)
        Me.labMascotName.Name = "labMascotName"
        Me.labMascotName.Size = New System.Drawing.Size(290, 22)
        Me.labMascotName.BackColor = System.Drawing.Color.Transparent
        '
        'labSchoolName
        '
        Me.labSchoolName.Location = New System.Drawing.Point(10, 120)
        Me.labSchoolName.Name = "labSchoolName"
        Me.labSchoolName.Size = New System.Drawing.Size(290, 22)
        Me.labSchoolName.BackColor = System.Drawing.Color.Transparent
        '
        'imgTeamLogo0
        '
        Me.imgTeamLogo0.Location = New System.Drawing.Point(105, 10)
        Me.imgTeamLogo0.Name = "imgTeamLogo0"
        Me.imgTeamLogo0.Size = New System.Drawing.Size(100, 100)
        '
        'fraKey
        '
        Me.fraKey.Location = New System.Drawing.Point(700, 110)
        Me.fraKey.Name = "fraKey"
        Me.fraKey.Size = New System.Drawing.Size(310, 370)
        Me.fraKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraKey.Visible = False
        '
        'fraDepthChart
        '
        Me.fraDepthChart.Controls.Add(Me.txtSubOut15)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut14)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut13)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut12)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut11)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut10)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut9)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut8)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut7)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut6)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut5)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut4)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut3)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut2)
        Me.fraDepthChart.Controls.Add(Me.txtSubOut1)
        Me.fraDepthChart.Controls.Add(Me.chkC15)
        Me.fraDepthChart.Controls.Add(Me.chkPF15)
        Me.fraDepthChart.Controls.Add(Me.chkSF15)
        Me.fraDepthChart.Controls.Add(Me.chkSG15)
        Me.fraDepthChart.Controls.Add(Me.chkPG15)
        Me.fraDepthChart.Controls.Add(Me.chkC14)
        Me.fraDepthChart.Controls.Add(Me.chkPF14)
        Me.fraDepthChart.Controls.Add(Me.chkSF14)
        Me.fraDepthChart.Controls.Add(Me.chkSG14)
        Me.fraDepthChart.Controls.Add(Me.chkPG14)
        Me.fraDepthChart.Controls.Add(Me.chkC13)
        Me.fraDepthChart.Controls.Add(Me.chkPF13)
        Me.fraDepthChart.Controls.Add(Me.chkSF13)
        Me.fraDepthChart.Controls.Add(Me.chkSG13)
        Me.fraDepthChart.Controls.Add(Me.chkPG13)
        Me.fraDepthChart.Controls.Add(Me.chkC12)
        Me.fraDepthChart.Controls.Add(Me.chkPF12)
        Me.fraDepthChart.Controls.Add(Me.chkSF12)
        Me.fraDepthChart.Controls.Add(Me.chkSG12)
        Me.fraDepthChart.Controls.Add(Me.chkPG12)
        Me.fraDepthChart.Controls.Add(Me.chkC11)
        Me.fraDepthChart.Controls.Add(Me.chkPF11)
        Me.fraDepthChart.Controls.Add(Me.chkSF11)
        Me.fraDepthChart.Controls.Add(Me.chkSG11)
        Me.fraDepthChart.Controls.Add(Me.chkPG11)
        Me.fraDepthChart.Controls.Add(Me.chkC10)
        Me.fraDepthChart.Controls.Add(Me.chkPF10)
        Me.fraDepthChart.Controls.Add(Me.chkSF10)
        Me.fraDepthChart.Controls.Add(Me.chkSG10)
        Me.fraDepthChart.Controls.Add(Me.chkPG10)
        Me.fraDepthChart.Controls.Add(Me.chkC9)
        Me.fraDepthChart.Controls.Add(Me.chkPF9)
        Me.fraDepthChart.Controls.Add(Me.chkSF9)
        Me.fraDepthChart.Controls.Add(Me.chkSG9)
        Me.fraDepthChart.Controls.Add(Me.chkPG9)
        Me.fraDepthChart.Controls.Add(Me.chkC8)
        Me.fraDepthChart.Controls.Add(Me.chkPF8)
        Me.fraDepthChart.Controls.Add(Me.chkSF8)
        Me.fraDepthChart.Controls.Add(Me.chkSG8)
        Me.fraDepthChart.Controls.Add(Me.chkPG8)
        Me.fraDepthChart.Controls.Add(Me.chkC7)
        Me.fraDepthChart.Controls.Add(Me.chkPF7)
        Me.fraDepthChart.Controls.Add(Me.chkSF7)
        Me.fraDepthChart.Controls.Add(Me.chkSG7)
        Me.fraDepthChart.Controls.Add(Me.chkPG7)
        Me.fraDepthChart.Controls.Add(Me.chkC6)
        Me.fraDepthChart.Controls.Add(Me.chkPF6)
        Me.fraDepthChart.Controls.Add(Me.chkSF6)
        Me.fraDepthChart.Controls.Add(Me.chkSG6)
        Me.fraDepthChart.Controls.Add(Me.chkPG6)
        Me.fraDepthChart.Controls.Add(Me.chkC5)
        Me.fraDepthChart.Controls.Add(Me.chkPF5)
        Me.fraDepthChart.Controls.Add(Me.chkSF5)
        Me.fraDepthChart.Controls.Add(Me.chkSG5)
        Me.fraDepthChart.Controls.Add(Me.chkPG5)
        Me.fraDepthChart.Controls.Add(Me.chkC4)
        Me.fraDepthChart.Controls.Add(Me.chkPF4)
        Me.fraDepthChart.Controls.Add(Me.chkSF4)
        Me.fraDepthChart.Controls.Add(Me.chkSG4)
        Me.fraDepthChart.Controls.Add(Me.chkPG4)
        Me.fraDepthChart.Controls.Add(Me.chkC3)
        Me.fraDepthChart.Controls.Add(Me.chkPF3)
        Me.fraDepthChart.Controls.Add(Me.chkSF3)
        Me.fraDepthChart.Controls.Add(Me.chkSG3)
        Me.fraDepthChart.Controls.Add(Me.chkPG3)
        Me.fraDepthChart.Controls.Add(Me.chkC2)
        Me.fraDepthChart.Controls.Add(Me.chkPF2)
        Me.fraDepthChart.Controls.Add(Me.chkSF2)
        Me.fraDepthChart.Controls.Add(Me.chkSG2)
        Me.fraDepthChart.Controls.Add(Me.chkPG2)
        Me.fraDepthChart.Controls.Add(Me.chkC1)
        Me.fraDepthChart.Controls.Add(Me.chkPF1)
        Me.fraDepthChart.Controls.Add(Me.chkSF1)
        Me.fraDepthChart.Controls.Add(Me.chkSG1)
        Me.fraDepthChart.Controls.Add(Me.chkPG1)
        Me.fraDepthChart.Controls.Add(Me.labPlayer15)
        Me.fraDepthChart.Controls.Add(Me.labPlayer14)
        Me.fraDepthChart.Controls.Add(Me.labPlayer13)
        Me.fraDepthChart.Controls.Add(Me.labPlayer12)
        Me.fraDepthChart.Controls.Add(Me.labPlayer11)
        Me.fraDepthChart.Controls.Add(Me.labPlayer10)
        Me.fraDepthChart.Controls.Add(Me.labPlayer9)
        Me.fraDepthChart.Controls.Add(Me.labPlayer8)
        Me.fraDepthChart.Controls.Add(Me.labPlayer7)
        Me.fraDepthChart.Controls.Add(Me.labPlayer6)
        Me.fraDepthChart.Controls.Add(Me.labPlayer5)
        Me.fraDepthChart.Controls.Add(Me.labPlayer4)
        Me.fraDepthChart.Controls.Add(Me.labPlayer3)
        Me.fraDepthChart.Controls.Add(Me.labPlayer2)
        Me.fraDepthChart.Controls.Add(Me.labPlayer1)
        Me.fraDepthChart.Location = New System.Drawing.Point(700, 110)
        Me.fraDepthChart.Name = "fraDepthChart"
        Me.fraDepthChart.Size = New System.Drawing.Size(310, 370)
        Me.fraDepthChart.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraDepthChart.Visible = False
        '
        'txtSubOut15
        '
        Me.txtSubOut15.Location = New System.Drawing.Point(255, 338)
        Me.txtSubOut15.Name = "txtSubOut15"
        Me.txtSubOut15.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut15.TabIndex = 11
        '
        'txtSubOut14
        '
        Me.txtSubOut14.Location = New System.Drawing.Point(255, 316)
        Me.txtSubOut14.Name = "txtSubOut14"
        Me.txtSubOut14.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut14.TabIndex = 12
        '
        'txtSubOut13
        '
        Me.txtSubOut13.Location = New System.Drawing.Point(255, 294)
        Me.txtSubOut13.Name = "txtSubOut13"
        Me.txtSubOut13.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut13.TabIndex = 13
        '
        'txtSubOut12
        '
        Me.txtSubOut12.Location = New System.Drawing.Point(255, 272)
        Me.txtSubOut12.Name = "txtSubOut12"
        Me.txtSubOut12.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut12.TabIndex = 14
        '
        'txtSubOut11
        '
        Me.txtSubOut11.Location = New System.Drawing.Point(255, 250)
        Me.txtSubOut11.Name = "txtSubOut11"
        Me.txtSubOut11.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut11.TabIndex = 15
        '
        'txtSubOut10
        '
        Me.txtSubOut10.Location = New System.Drawing.Point(255, 228)
        Me.txtSubOut10.Name = "txtSubOut10"
        Me.txtSubOut10.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut10.TabIndex = 16
        '
        'txtSubOut9
        '
        Me.txtSubOut9.Location = New System.Drawing.Point(255, 206)
        Me.txtSubOut9.Name = "txtSubOut9"
        Me.txtSubOut9.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut9.TabIndex = 17
        '
        'txtSubOut8
        '
        Me.txtSubOut8.Location = New System.Drawing.Point(255, 184)
        Me.txtSubOut8.Name = "txtSubOut8"
        Me.txtSubOut8.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut8.TabIndex = 18
        '
        'txtSubOut7
        '
        Me.txtSubOut7.Location = New System.Drawing.Point(255, 162)
        Me.txtSubOut7.Name = "txtSubOut7"
        Me.txtSubOut7.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut7.TabIndex = 19
        '
        'txtSubOut6
        '
        Me.txtSubOut6.Location = New System.Drawing.Point(255, 140)
        Me.txtSubOut6.Name = "txtSubOut6"
        Me.txtSubOut6.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut6.TabIndex = 20
        '
        'txtSubOut5
        '
        Me.txtSubOut5.Location = New System.Drawing.Point(255, 118)
        Me.txtSubOut5.Name = "txtSubOut5"
        Me.txtSubOut5.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut5.TabIndex = 21
        '
        'txtSubOut4
        '
        Me.txtSubOut4.Location = New System.Drawing.Point(255, 96)
        Me.txtSubOut4.Name = "txtSubOut4"
        Me.txtSubOut4.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut4.TabIndex = 22
        '
        'txtSubOut3
        '
        Me.txtSubOut3.Location = New System.Drawing.Point(255, 74)
        Me.txtSubOut3.Name = "txtSubOut3"
        Me.txtSubOut3.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut3.TabIndex = 23
        '
        'txtSubOut2
        '
        Me.txtSubOut2.Location = New System.Drawing.Point(255, 52)
        Me.txtSubOut2.Name = "txtSubOut2"
        Me.txtSubOut2.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut2.TabIndex = 24
        '
        'txtSubOut1
        '
        Me.txtSubOut1.Location = New System.Drawing.Point(255, 30)
        Me.txtSubOut1.Name = "txtSubOut1"
        Me.txtSubOut1.Size = New System.Drawing.Size(40, 20)
        Me.txtSubOut1.TabIndex = 25
        '
        'chkC15
        '
        Me.chkC15.Location = New System.Drawing.Point(226, 338)
        Me.chkC15.Name = "chkC15"
        Me.chkC15.Size = New System.Drawing.Size(20, 20)
        Me.chkC15.TabIndex = 26
        Me.chkC15.UseVisualStyleBackColor = True
        '
        'chkPF15
        '
        Me.chkPF15.Location = New System.Drawing.Point(202, 338)
        Me.chkPF15.Name = "chkPF15"
        Me.chkPF15.Size = New System.Drawing.Size(20, 20)
        Me.chkPF15.TabIndex = 27
        Me.chkPF15.UseVisualStyleBackColor = True
        '
        'chkSF15
        '
        Me.chkSF15.Location = New System.Drawing.Point(178, 338)
        Me.chkSF15.Name = "chkSF15"
        Me.chkSF15.Size = New System.Drawing.Size(20, 20)
        Me.chkSF15.TabIndex = 28
        Me.chkSF15.UseVisualStyleBackColor = True
        '
        'chkSG15
        '
        Me.chkSG15.Location = New System.Drawing.Point(154, 338)
        Me.chkSG15.Name = "chkSG15"
        Me.chkSG15.Size = New System.Drawing.Size(20, 20)
        Me.chkSG15.TabIndex = 29
        Me.chkSG15.UseVisualStyleBackColor = True
        '
        'chkPG15
        '
        Me.chkPG15.Location = New System.Drawing.Point(130, 338)
        Me.chkPG15.Name = "chkPG15"
        Me.chkPG15.Size = New System.Drawing.Size(20, 20)
        Me.chkPG15.TabIndex = 30
        Me.chkPG15.UseVisualStyleBackColor = True
        '
        'chkC14
        '
        Me.chkC14.Location = New System.Drawing.Point(226, 316)
        Me.chkC14.Name = "chkC14"
        Me.chkC14.Size = New System.Drawing.Size(20, 20)
        Me.chkC14.TabIndex = 31
        Me.chkC14.UseVisualStyleBackColor = True
        '
        'chkPF14
        '
        Me.chkPF14.Location = New System.Drawing.Point(202, 316)
        Me.chkPF14.Name = "chkPF14"
        Me.chkPF14.Size = New System.Drawing.Size(20, 20)
        Me.chkPF14.TabIndex = 32
        Me.chkPF14.UseVisualStyleBackColor = True
        '
        'chkSF14
        '
        Me.chkSF14.Location = New System.Drawing.Point(178, 316)
        Me.chkSF14.Name = "chkSF14"
        Me.chkSF14.Size = New System.Drawing.Size(20, 20)
        Me.chkSF14.TabIndex = 33
        Me.chkSF14.UseVisualStyleBackColor = True
        '
        'chkSG14
        '
        Me.chkSG14.Location = New System.Drawing.Point(154, 316)
        Me.chkSG14.Name = "chkSG14"
        Me.chkSG14.Size = New System.Drawing.Size(20, 20)
        Me.chkSG14.TabIndex = 34
        Me.chkSG14.UseVisualStyleBackColor = True
        '
        'chkPG14
        '
        Me.chkPG14.Location = New System.Drawing.Point(130, 316)
        Me.chkPG14.Name = "chkPG14"
        Me.chkPG14.Size = New System.Drawing.Size(20, 20)
        Me.chkPG14.TabIndex = 35
        Me.chkPG14.UseVisualStyleBackColor = True
        '
        'chkC13
        '
        Me.chkC13.Location = New System.Drawing.Point(226, 294)
        Me.chkC13.Name = "chkC13"
        Me.chkC13.Size = New System.Drawing.Size(20, 20)
        Me.chkC13.TabIndex = 36
        Me.chkC13.UseVisualStyleBackColor = True
        '
        'chkPF13
        '
        Me.chkPF13.Location = New System.Drawing.Point(202, 294)
        Me.chkPF13.Name = "chkPF13"
        Me.chkPF13.Size = New System.Drawing.Size(20, 20)
        Me.chkPF13.TabIndex = 37
        Me.chkPF13.UseVisualStyleBackColor = True
        '
        'chkSF13
        '
        Me.chkSF13.Location = New System.Drawing.Point(178, 294)
        Me.chkSF13.Name = "chkSF13"
        Me.chkSF13.Size = New System.Drawing.Size(20, 20)
        Me.chkSF13.TabIndex = 38
        Me.chkSF13.UseVisualStyleBackColor = True
        '
        'chkSG13
        '
        Me.chkSG13.Location = New System.Drawing.Point(154, 294)
        Me.chkSG13.Name = "chkSG13"
        Me.chkSG13.Size = New System.Drawing.Size(20, 20)
        Me.chkSG13.TabIndex = 39
        Me.chkSG13.UseVisualStyleBackColor = True
        '
        'chkPG13
        '
        Me.chkPG13.Location = New System.Drawing.Point(130, 294)
        Me.chkPG13.Name = "chkPG13"
        Me.chkPG13.Size = New System.Drawing.Size(20, 20)
        Me.chkPG13.TabIndex = 40
        Me.chkPG13.UseVisualStyleBackColor = True
        '
        'chkC12
        '
        Me.chkC12.Location = New System.Drawing.Point(226, 272)
        Me.chkC12.Name = "chkC12"
        Me.chkC12.Size = New System.Drawing.Size(20, 20)
        Me.chkC12.TabIndex = 41
        Me.chkC12.UseVisualStyleBackColor = True
        '
        'chkPF12
        '
        Me.chkPF12.Location = New System.Drawing.Point(202, 272)
        Me.chkPF12.Name = "chkPF12"
        Me.chkPF12.Size = New System.Drawing.Size(20, 20)
        Me.chkPF12.TabIndex = 42
        Me.chkPF12.UseVisualStyleBackColor = True
        '
        'chkSF12
        '
        Me.chkSF12.Location = New System.Drawing.Point(178, 272)
        Me.chkSF12.Name = "chkSF12"
        Me.chkSF12.Size = New System.Drawing.Size(20, 20)
        Me.chkSF12.TabIndex = 43
        Me.chkSF12.UseVisualStyleBackColor = True
        '
        'chkSG12
        '
        Me.chkSG12.Location = New System.Drawing.Point(154, 272)
        Me.chkSG12.Name = "chkSG12"
        Me.chkSG12.Size = New System.Drawing.Size(20, 20)
        Me.chkSG12.TabIndex = 44
        Me.chkSG12.UseVisualStyleBackColor = True
        '
        'chkPG12
        '
        Me.chkPG12.Location = New System.Drawing.Point(130, 272)
        Me.chkPG12.Name = "chkPG12"
        Me.chkPG12.Size = New System.Drawing.Size(20, 20)
        Me.chkPG12.TabIndex = 45
        Me.chkPG12.UseVisualStyleBackColor = True
        '
        'chkC11
        '
        Me.chkC11.Location = New System.Drawing.Point(226, 250)
        Me.chkC11.Name = "chkC11"
        Me.chkC11.Size = New System.Drawing.Size(20, 20)
        Me.chkC11.TabIndex = 46
        Me.chkC11.UseVisualStyleBackColor = True
        '
        'chkPF11
        '
        Me.chkPF11.Location = New System.Drawing.Point(202, 250)
        Me.chkPF11.Name = "chkPF11"
        Me.chkPF11.Size = New System.Drawing.Size(20, 20)
        Me.chkPF11.TabIndex = 47
        Me.chkPF11.UseVisualStyleBackColor = True
        '
        'chkSF11
        '
        Me.chkSF11.Location = New System.Drawing.Point(178, 250)
        Me.chkSF11.Name = "chkSF11"
        Me.chkSF11.Size = New System.Drawing.Size(20, 20)
        Me.chkSF11.TabIndex = 48
        Me.chkSF11.UseVisualStyleBackColor = True
        '
        'chkSG11
        '
        Me.chkSG11.Location = New System.Drawing.Point(154, 250)
        Me.chkSG11.Name = "chkSG11"
        Me.chkSG11.Size = New System.Drawing.Size(20, 20)
        Me.chkSG11.TabIndex = 49
        Me.chkSG11.UseVisualStyleBackColor = True
        '
        'chkPG11
        '
        Me.chkPG11.Location = New System.Drawing.Point(130, 250)
        Me.chkPG11.Name = "chkPG11"
        Me.chkPG11.Size = New System.Drawing.Size(20, 20)
        Me.chkPG11.TabIndex = 50
        Me.chkPG11.UseVisualStyleBackColor = True
        '
        'chkC10
        '
        Me.chkC10.Location = New System.Drawing.Point(226, 228)
        Me.chkC10.Name = "chkC10"
        Me.chkC10.Size = New System.Drawing.Size(20, 20)
        Me.chkC10.TabIndex = 51
        Me.chkC10.UseVisualStyleBackColor = True
        '
        'chkPF10
        '
        Me.chkPF10.Location = New System.Drawing.Point(202, 228)
        Me.chkPF10.Name = "chkPF10"
        Me.chkPF10.Size = New System.Drawing.Size(20, 20)
        Me.chkPF10.TabIndex = 52
        Me.chkPF10.UseVisualStyleBackColor = True
        '
        'chkSF10
        '
        Me.chkSF10.Location = New System.Drawing.Point(178, 228)
        Me.chkSF10.Name = "chkSF10"
        Me.chkSF10.Size = New System.Drawing.Size(20, 20)
        Me.chkSF10.TabIndex = 53
        Me.chkSF10.UseVisualStyleBackColor = True
        '
        'chkSG10
        '
        Me.chkSG10.Location = New System.Drawing.Point(154, 228)
        Me.chkSG10.Name = "chkSG10"
        Me.chkSG10.Size = New System.Drawing.Size(20, 20)
        Me.chkSG10.TabIndex = 54
        Me.chkSG10.UseVisualStyleBackColor = True
        '
        'chkPG10
        '
        Me.chkPG10.Location = New System.Drawing.Point(130, 228)
        Me.chkPG10.Name = "chkPG10"
        Me.chkPG10.Size = New System.Drawing.Size(20, 20)
        Me.chkPG10.TabIndex = 55
        Me.chkPG10.UseVisualStyleBackColor = True
        '
        'chkC9
        '
        Me.chkC9.Location = New System.Drawing.Point(226, 206)
        Me.chkC9.Name = "chkC9"
        Me.chkC9.Size = New System.Drawing.Size(20, 20)
        Me.chkC9.TabIndex = 56
        Me.chkC9.UseVisualStyleBackColor = True
        '
        'chkPF9
        '
        Me.chkPF9.Location = New System.Drawing.Point(202, 206)
        Me.chkPF9.Name = "chkPF9"
        Me.chkPF9.Size = New System.Drawing.Size(20, 20)
        Me.chkPF9.TabIndex = 57
        Me.chkPF9.UseVisualStyleBackColor = True
        '
        'chkSF9
        '
        Me.chkSF9.Location = New System.Drawing.Point(178, 206)
        Me.chkSF9.Name = "chkSF9"
        Me.chkSF9.Size = New System.Drawing.Size(20, 20)
        Me.chkSF9.TabIndex = 58
        Me.chkSF9.UseVisualStyleBackColor = True
        '
        'chkSG9
        '
        Me.chkSG9.Location = New System.Drawing.Point(154, 206)
        Me.chkSG9.Name = "chkSG9"
        Me.chkSG9.Size = New System.Drawing.Size(20, 20)
        Me.chkSG9.TabIndex = 59
        Me.chkSG9.UseVisualStyleBackColor = True
        '
        'chkPG9
        '
        Me.chkPG9.Location = New System.Drawing.Point(130, 206)
        Me.chkPG9.Name = "chkPG9"
        Me.chkPG9.Size = New System.Drawing.Size(20, 20)
        Me.chkPG9.TabIndex = 60
        Me.chkPG9.UseVisualStyleBackColor = True
        '
        'chkC8
        '
        Me.chkC8.Location = New System.Drawing.Point(226, 184)
        Me.chkC8.Name = "chkC8"
        Me.chkC8.Size = New System.Drawing.Size(20, 20)
        Me.chkC8.TabIndex = 61
        Me.chkC8.UseVisualStyleBackColor = True
        '
        'chkPF8
        '
        Me.chkPF8.Location = New System.Drawing.Point(202, 184)
        Me.chkPF8.Name = "chkPF8"
        Me.chkPF8.Size = New System.Drawing.Size(20, 20)
        Me.chkPF8.TabIndex = 62
        Me.chkPF8.UseVisualStyleBackColor = True
        '
        'chkSF8
        '
        Me.chkSF8.Location = New System.Drawing.Point(178, 184)
        Me.chkSF8.Name = "chkSF8"
        Me.chkSF8.Size = New System.Drawing.Size(20, 20)
        Me.chkSF8.TabIndex = 63
        Me.chkSF8.UseVisualStyleBackColor = True
        '
        'chkSG8
        '
        Me.chkSG8.Location = New System.Drawing.Point(154, 184)
        Me.chkSG8.Name = "chkSG8"
        Me.chkSG8.Size = New System.Drawing.Size(20, 20)
        Me.chkSG8.TabIndex = 64
        Me.chkSG8.UseVisualStyleBackColor = True
        '
        'chkPG8
        '
        Me.chkPG8.Location = New System.Drawing.Point(130, 184)
        Me.chkPG8.Name = "chkPG8"
        Me.chkPG8.Size = New System.Drawing.Size(20, 20)
        Me.chkPG8.TabIndex = 65
        Me.chkPG8.UseVisualStyleBackColor = True
        '
        'chkC7
        '
        Me.chkC7.Location = New System.Drawing.Point(226, 162)
        Me.chkC7.Name = "chkC7"
        Me.chkC7.Size = New System.Drawing.Size(20, 20)
        Me.chkC7.TabIndex = 66
        Me.chkC7.UseVisualStyleBackColor = True
        '
        'chkPF7
        '
        Me.chkPF7.Location = New System.Drawing.Point(202, 162)
        Me.chkPF7.Name = "chkPF7"
        Me.chkPF7.Size = New System.Drawing.Size(20, 20)
        Me.chkPF7.TabIndex = 67
        Me.chkPF7.UseVisualStyleBackColor = True
        '
        'chkSF7
        '
        Me.chkSF7.Location = New System.Drawing.Point(178, 162)
        Me.chkSF7.Name = "chkSF7"
        Me.chkSF7.Size = New System.Drawing.Size(20, 20)
        Me.chkSF7.TabIndex = 68
        Me.chkSF7.UseVisualStyleBackColor = True
        '
        'chkSG7
        '
        Me.chkSG7.Location = New System.Drawing.Point(154, 162)
        Me.chkSG7.Name = "chkSG7"
        Me.chkSG7.Size = New System.Drawing.Size(20, 20)
        Me.chkSG7.TabIndex = 69
        Me.chkSG7.UseVisualStyleBackColor = True
        '
        'chkPG7
        '
        Me.chkPG7.Location = New System.Drawing.Point(130, 162)
        Me.chkPG7.Name = "chkPG7"
        Me.chkPG7.Size = New System.Drawing.Size(20, 20)
        Me.chkPG7.TabIndex = 70
        Me.chkPG7.UseVisualStyleBackColor = True
        '
        'chkC6
        '
        Me.chkC6.Location = New System.Drawing.Point(226, 140)
        Me.chkC6.Name = "chkC6"
        Me.chkC6.Size = New System.Drawing.Size(20, 20)
        Me.chkC6.TabIndex = 71
        Me.chkC6.UseVisualStyleBackColor = True
        '
        'chkPF6
        '
        Me.chkPF6.Location = New System.Drawing.Point(202, 140)
        Me.chkPF6.Name = "chkPF6"
        Me.chkPF6.Size = New System.Drawing.Size(20, 20)
        Me.chkPF6.TabIndex = 72
        Me.chkPF6.UseVisualStyleBackColor = True
        '
        'chkSF6
        '
        Me.chkSF6.Location = New System.Drawing.Point(178, 140)
        Me.chkSF6.Name = "chkSF6"
        Me.chkSF6.Size = New System.Drawing.Size(20, 20)
        Me.chkSF6.TabIndex = 73
        Me.chkSF6.UseVisualStyleBackColor = True
        '
        'chkSG6
        '
        Me.chkSG6.Location = New System.Drawing.Point(154, 140)
        Me.chkSG6.Name = "chkSG6"
        Me.chkSG6.Size = New System.Drawing.Size(20, 20)
        Me.chkSG6.TabIndex = 74
        Me.chkSG6.UseVisualStyleBackColor = True
        '
        'chkPG6
        '
        Me.chkPG6.Location = New System.Drawing.Point(130, 140)
        Me.chkPG6.Name = "chkPG6"
        Me.chkPG6.Size = New System.Drawing.Size(20, 20)
        Me.chkPG6.TabIndex = 75
        Me.chkPG6.UseVisualStyleBackColor = True
        '
        'chkC5
        '
        Me.chkC5.Location = New System.Drawing.Point(226, 118)
        Me.chkC5.Name = "chkC5"
        Me.chkC5.Size = New System.Drawing.Size(20, 20)
        Me.chkC5.TabIndex = 76
        Me.chkC5.UseVisualStyleBackColor = True
        '
        'chkPF5
        '
        Me.chkPF5.Location = New System.Drawing.Point(202, 118)
        Me.chkPF5.Name = "chkPF5"
        Me.chkPF5.Size = New System.Drawing.Size(20, 20)
        Me.chkPF5.TabIndex = 77
        Me.chkPF5.UseVisualStyleBackColor = True
        '
        'chkSF5
        '
        Me.chkSF5.Location = New System.Drawing.Point(178, 118)
        Me.chkSF5.Name = "chkSF5"
        Me.chkSF5.Size = New System.Drawing.Size(20, 20)
        Me.chkSF5.TabIndex = 78
        Me.chkSF5.UseVisualStyleBackColor = True
        '
        'chkSG5
        '
        Me.chkSG5.Location = New System.Drawing.Point(154, 118)
        Me.chkSG5.Name = "chkSG5"
        Me.chkSG5.Size = New System.Drawing.Size(20, 20)
        Me.chkSG5.TabIndex = 79
        Me.chkSG5.UseVisualStyleBackColor = True
        '
        'chkPG5
        '
        Me.chkPG5.Location = New System.Drawing.Point(130, 118)
        Me.chkPG5.Name = "chkPG5"
        Me.chkPG5.Size = New System.Drawing.Size(20, 20)
        Me.chkPG5.TabIndex = 80
        Me.chkPG5.UseVisualStyleBackColor = True
        '
        'chkC4
        '
        Me.chkC4.Location = New System.Drawing.Point(226, 96)
        Me.chkC4.Name = "chkC4"
        Me.chkC4.Size = New System.Drawing.Size(20, 20)
        Me.chkC4.TabIndex = 81
        Me.chkC4.UseVisualStyleBackColor = True
        '
        'chkPF4
        '
        Me.chkPF4.Location = New System.Drawing.Point(202, 96)
        Me.chkPF4.Name = "chkPF4"
        Me.chkPF4.Size = New System.Drawing.Size(20, 20)
        Me.chkPF4.TabIndex = 82
        Me.chkPF4.UseVisualStyleBackColor = True
        '
        'chkSF4
        '
        Me.chkSF4.Location = New System.Drawing.Point(178, 96)
        Me.chkSF4.Name = "chkSF4"
        Me.chkSF4.Size = New System.Drawing.Size(20, 20)
        Me.chkSF4.TabIndex = 83
        Me.chkSF4.UseVisualStyleBackColor = True
        '
        'chkSG4
        '
        Me.chkSG4.Location = New System.Drawing.Point(154, 96)
        Me.chkSG4.Name = "chkSG4"
        Me.chkSG4.Size = New System.Drawing.Size(20, 20)
        Me.chkSG4.TabIndex = 84
        Me.chkSG4.UseVisualStyleBackColor = True
        '
        'chkPG4
        '
        Me.chkPG4.Location = New System.Drawing.Point(130, 96)
        Me.chkPG4.Name = "chkPG4"
        Me.chkPG4.Size = New System.Drawing.Size(20, 20)
        Me.chkPG4.TabIndex = 85
        Me.chkPG4.UseVisualStyleBackColor = True
        '
        'chkC3
        '
        Me.chkC3.Location = New System.Drawing.Point(226, 74)
        Me.chkC3.Name = "chkC3"
        Me.chkC3.Size = New System.Drawing.Size(20, 20)
        Me.chkC3.TabIndex = 86
        Me.chkC3.UseVisualStyleBackColor = True
        '
        'chkPF3
        '
        Me.chkPF3.Location = New System.Drawing.Point(202, 74)
        Me.chkPF3.Name = "chkPF3"
        Me.chkPF3.Size = New System.Drawing.Size(20, 20)
        Me.chkPF3.TabIndex = 87
        Me.chkPF3.UseVisualStyleBackColor = True
        '
        'chkSF3
        '
        Me.chkSF3.Location = New System.Drawing.Point(178, 74)
        Me.chkSF3.Name = "chkSF3"
        Me.chkSF3.Size = New System.Drawing.Size(20, 20)
        Me.chkSF3.TabIndex = 88
        Me.chkSF3.UseVisualStyleBackColor = True
        '
        'chkSG3
        '
        Me.chkSG3.Location = New System.Drawing.Point(154, 74)
        Me.chkSG3.Name = "chkSG3"
        Me.chkSG3.Size = New System.Drawing.Size(20, 20)
        Me.chkSG3.TabIndex = 89
        Me.chkSG3.UseVisualStyleBackColor = True
        '
        'chkPG3
        '
        Me.chkPG3.Location = New System.Drawing.Point(130, 74)
        Me.chkPG3.Name = "chkPG3"
        Me.chkPG3.Size = New System.Drawing.Size(20, 20)
        Me.chkPG3.TabIndex = 90
        Me.chkPG3.UseVisualStyleBackColor = True
        '
        'chkC2
        '
        Me.chkC2.Location = New System.Drawing.Point(226, 52)
        Me.chkC2.Name = "chkC2"
        Me.chkC2.Size = New System.Drawing.Size(20, 20)
        Me.chkC2.TabIndex = 91
        Me.chkC2.UseVisualStyleBackColor = True
        '
        'chkPF2
        '
        Me.chkPF2.Location = New System.Drawing.Point(202, 52)
        Me.chkPF2.Name = "chkPF2"
        Me.chkPF2.Size = New System.Drawing.Size(20, 20)
        Me.chkPF2.TabIndex = 92
        Me.chkPF2.UseVisualStyleBackColor = True
        '
        'chkSF2
        '
        Me.chkSF2.Location = New System.Drawing.Point(178, 52)
        Me.chkSF2.Name = "chkSF2"
        Me.chkSF2.Size = New System.Drawing.Size(20, 20)
        Me.chkSF2.TabIndex = 93
        Me.chkSF2.UseVisualStyleBackColor = True
        '
        'chkSG2
        '
        Me.chkSG2.Location = New System.Drawing.Point(154, 52)
        Me.chkSG2.Name = "chkSG2"
        Me.chkSG2.Size = New System.Drawing.Size(20, 20)
        Me.chkSG2.TabIndex = 94
        Me.chkSG2.UseVisualStyleBackColor = True
        '
        'chkPG2
        '
        Me.chkPG2.Location = New System.Drawing.Point(130, 52)
        Me.chkPG2.Name = "chkPG2"
        Me.chkPG2.Size = New System.Drawing.Size(20, 20)
        Me.chkPG2.TabIndex = 95
        Me.chkPG2.UseVisualStyleBackColor = True
        '
        'chkC1
        '
        Me.chkC1.Location = New System.Drawing.Point(226, 30)
        Me.chkC1.Name = "chkC1"
        Me.chkC1.Size = New System.Drawing.Size(20, 20)
        Me.chkC1.TabIndex = 96
        Me.chkC1.UseVisualStyleBackColor = True
        '
        'chkPF1
        '
        Me.chkPF1.Location = New System.Drawing.Point(202, 30)
        Me.chkPF1.Name = "chkPF1"
        Me.chkPF1.Size = New System.Drawing.Size(20, 20)
        Me.chkPF1.TabIndex = 97
        Me.chkPF1.UseVisualStyleBackColor = True
        '
        'chkSF1
        '
        Me.chkSF1.Location = New System.Drawing.Point(178, 30)
        Me.chkSF1.Name = "chkSF1"
        Me.chkSF1.Size = New System.Drawing.Size(20, 20)
        Me.chkSF1.TabIndex = 98
        Me.chkSF1.UseVisualStyleBackColor = True
        '
        'chkSG1
        '
        Me.chkSG1.Location = New System.Drawing.Point(154, 30)
        Me.chkSG1.Name = "chkSG1"
        Me.chkSG1.Size = New System.Drawing.Size(20, 20)
        Me.chkSG1.TabIndex = 99
        Me.chkSG1.UseVisualStyleBackColor = True
        '
        'chkPG1
        '
        Me.chkPG1.Location = New System.Drawing.Point(130, 30)
        Me.chkPG1.Name = "chkPG1"
        Me.chkPG1.Size = New System.Drawing.Size(20, 20)
        Me.chkPG1.TabIndex = 100
        Me.chkPG1.UseVisualStyleBackColor = True
        '
        'labPlayer15
        '
        Me.labPlayer15.Location = New System.Drawing.Point(5, 338)
        Me.labPlayer15.Name = "labPlayer15"
        Me.labPlayer15.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer15.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer15.AllowDrop = True
        '
        'labPlayer14
        '
        Me.labPlayer14.Location = New System.Drawing.Point(5, 316)
        Me.labPlayer14.Name = "labPlayer14"
        Me.labPlayer14.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer14.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer14.AllowDrop = True
        '
        'labPlayer13
        '
        Me.labPlayer13.Location = New System.Drawing.Point(5, 294)
        Me.labPlayer13.Name = "labPlayer13"
        Me.labPlayer13.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer13.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer13.AllowDrop = True
        '
        'labPlayer12
        '
        Me.labPlayer12.Location = New System.Drawing.Point(5, 272)
        Me.labPlayer12.Name = "labPlayer12"
        Me.labPlayer12.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer12.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer12.AllowDrop = True
        '
        'labPlayer11
        '
        Me.labPlayer11.Location = New System.Drawing.Point(5, 250)
        Me.labPlayer11.Name = "labPlayer11"
        Me.labPlayer11.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer11.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer11.AllowDrop = True
        '
        'labPlayer10
        '
        Me.labPlayer10.Location = New System.Drawing.Point(5, 228)
        Me.labPlayer10.Name = "labPlayer10"
        Me.labPlayer10.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer10.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer10.AllowDrop = True
        '
        'labPlayer9
        '
        Me.labPlayer9.Location = New System.Drawing.Point(5, 206)
        Me.labPlayer9.Name = "labPlayer9"
        Me.labPlayer9.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer9.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer9.AllowDrop = True
        '
        'labPlayer8
        '
        Me.labPlayer8.Location = New System.Drawing.Point(5, 184)
        Me.labPlayer8.Name = "labPlayer8"
        Me.labPlayer8.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer8.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer8.AllowDrop = True
        '
        'labPlayer7
        '
        Me.labPlayer7.Location = New System.Drawing.Point(5, 162)
        Me.labPlayer7.Name = "labPlayer7"
        Me.labPlayer7.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer7.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer7.AllowDrop = True
        '
        'labPlayer6
        '
        Me.labPlayer6.Location = New System.Drawing.Point(5, 140)
        Me.labPlayer6.Name = "labPlayer6"
        Me.labPlayer6.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer6.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer6.AllowDrop = True
        '
        'labPlayer5
        '
        Me.labPlayer5.Location = New System.Drawing.Point(5, 118)
        Me.labPlayer5.Name = "labPlayer5"
        Me.labPlayer5.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer5.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer5.AllowDrop = True
        '
        'labPlayer4
        '
        Me.labPlayer4.Location = New System.Drawing.Point(5, 96)
        Me.labPlayer4.Name = "labPlayer4"
        Me.labPlayer4.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer4.AllowDrop = True
        '
        'labPlayer3
        '
        Me.labPlayer3.Location = New System.Drawing.Point(5, 74)
        Me.labPlayer3.Name = "labPlayer3"
        Me.labPlayer3.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer3.AllowDrop = True
        '
        'labPlayer2
        '
        Me.labPlayer2.Location = New System.Drawing.Point(5, 52)
        Me.labPlayer2.Name = "labPlayer2"
        Me.labPlayer2.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer2.AllowDrop = True
        '
        'labPlayer1
        '
        Me.labPlayer1.Location = New System.Drawing.Point(5, 30)
        Me.labPlayer1.Name = "labPlayer1"
        Me.labPlayer1.Size = New System.Drawing.Size(120, 20)
        Me.labPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer1.AllowDrop = True
        '
        'fraSubMatrix
        '
        Me.fraSubMatrix.Controls.Add(Me.butRestore)
        Me.fraSubMatrix.Controls.Add(Me.butLock)
        Me.fraSubMatrix.Controls.Add(Me.labCNum5)
        Me.fraSubMatrix.Controls.Add(Me.labCName5)
        Me.fraSubMatrix.Controls.Add(Me.labPFNum5)
        Me.fraSubMatrix.Controls.Add(Me.labPFName5)
        Me.fraSubMatrix.Controls.Add(Me.labSFNum5)
        Me.fraSubMatrix.Controls.Add(Me.labSFName5)
        Me.fraSubMatrix.Controls.Add(Me.labSGNum5)
        Me.fraSubMatrix.Controls.Add(Me.labSGName5)
        Me.fraSubMatrix.Controls.Add(Me.labPGNum5)
        Me.fraSubMatrix.Controls.Add(Me.labPGName5)
        Me.fraSubMatrix.Controls.Add(Me.labCNum4)
        Me.fraSubMatrix.Controls.Add(Me.labCName4)
        Me.fraSubMatrix.Controls.Add(Me.labPFNum4)
        Me.fraSubMatrix.Controls.Add(Me.labPFName4)
        Me.fraSubMatrix.Controls.Add(Me.labSFNum4)
        Me.fraSubMatrix.Controls.Add(Me.labSFName4)
        Me.fraSubMatrix.Controls.Add(Me.labSGNum4)
        Me.fraSubMatrix.Controls.Add(Me.labSGName4)
        Me.fraSubMatrix.Controls.Add(Me.labPGNum4)
        Me.fraSubMatrix.Controls.Add(Me.labPGName4)
        Me.fraSubMatrix.Controls.Add(Me.labCNum3)
        Me.fraSubMatrix.Controls.Add(Me.labCName3)
        Me.fraSubMatrix.Controls.Add(Me.labPFNum3)
        Me.fraSubMatrix.Controls.Add(Me.labPFName3)
        Me.fraSubMatrix.Controls.Add(Me.labSFNum3)
        Me.fraSubMatrix.Controls.Add(Me.labSFName3)
        Me.fraSubMatrix.Controls.Add(Me.labSGNum3)
        Me.fraSubMatrix.Controls.Add(Me.labSGName3)
        Me.fraSubMatrix.Controls.Add(Me.labPGNum3)
        Me.fraSubMatrix.Controls.Add(Me.labPGName3)
        Me.fraSubMatrix.Controls.Add(Me.labCNum2)
        Me.fraSubMatrix.Controls.Add(Me.labCName2)
        Me.fraSubMatrix.Controls.Add(Me.labPFNum2)
        Me.fraSubMatrix.Controls.Add(Me.labPFName2)
        Me.fraSubMatrix.Controls.Add(Me.labSFNum2)
        Me.fraSubMatrix.Controls.Add(Me.labSFName2)
        Me.fraSubMatrix.Controls.Add(Me.labSGNum2)
        Me.fraSubMatrix.Controls.Add(Me.labSGName2)
        Me.fraSubMatrix.Controls.Add(Me.labPGNum2)
        Me.fraSubMatrix.Controls.Add(Me.labPGName2)
        Me.fraSubMatrix.Controls.Add(Me.labCNum1)
        Me.fraSubMatrix.Controls.Add(Me.labCName1)
        Me.fraSubMatrix.Controls.Add(Me.labPFNum1)
        Me.fraSubMatrix.Controls.Add(Me.labPFName1)
        Me.fraSubMatrix.Controls.Add(Me.labSFNum1)
        Me.fraSubMatrix.Controls.Add(Me.labSFName1)
        Me.fraSubMatrix.Controls.Add(Me.labSGNum1)
        Me.fraSubMatrix.Controls.Add(Me.labSGName1)
        Me.fraSubMatrix.Controls.Add(Me.labPGNum1)
        Me.fraSubMatrix.Controls.Add(Me.labPGName1)
        Me.fraSubMatrix.Controls.Add(Me.labMatrixPlayer)
        Me.fraSubMatrix.Controls.Add(Me.cmbSituation)
        Me.fraSubMatrix.Controls.Add(Me.butAISuggest)
        Me.fraSubMatrix.Location = New System.Drawing.Point(700, 110)
        Me.fraSubMatrix.Name = "fraSubMatrix"
        Me.fraSubMatrix.Size = New System.Drawing.Size(310, 370)
        Me.fraSubMatrix.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraSubMatrix.Visible = False
        '
        'butRestore
        '
        Me.butRestore.Location = New System.Drawing.Point(205, 330)
        Me.butRestore.Name = "butRestore"
        Me.butRestore.Size = New System.Drawing.Size(95, 24)
        Me.butRestore.TabIndex = 101
        Me.butRestore.Text = "Restore"
        Me.butRestore.ForeColor = System.Drawing.Color.Black
        '
        'butLock
        '
        Me.butLock.Location = New System.Drawing.Point(105, 330)
        Me.butLock.Name = "butLock"
        Me.butLock.Size = New System.Drawing.Size(95, 24)
        Me.butLock.TabIndex = 102
        Me.butLock.Text = "Lock"
        Me.butLock.ForeColor = System.Drawing.Color.Black
        '
        'labCNum5
        '
        Me.labCNum5.Location = New System.Drawing.Point(245, 248)
        Me.labCNum5.Name = "labCNum5"
        Me.labCNum5.Size = New System.Drawing.Size(58, 16)
        Me.labCNum5.BackColor = System.Drawing.Color.Transparent
        Me.labCNum5.AllowDrop = True
        '
        'labCName5
        '
        Me.labCName5.Location = New System.Drawing.Point(245, 266)
        Me.labCName5.Name = "labCName5"
        Me.labCName5.Size = New System.Drawing.Size(58, 16)
        Me.labCName5.BackColor = System.Drawing.Color.Transparent
        '
        'labPFNum5
        '
        Me.labPFNum5.Location = New System.Drawing.Point(245, 196)
        Me.labPFNum5.Name = "labPFNum5"
        Me.labPFNum5.Size = New System.Drawing.Size(58, 16)
        Me.labPFNum5.BackColor = System.Drawing.Color.Transparent
        Me.labPFNum5.AllowDrop = True
        '
        'labPFName5
        '
        Me.labPFName5.Location = New System.Drawing.Point(245, 214)
        Me.labPFName5.Name = "labPFName5"
        Me.labPFName5.Size = New System.Drawing.Size(58, 16)
        Me.labPFName5.BackColor = System.Drawing.Color.Transparent
        '
        'labSFNum5
        '
        Me.labSFNum5.Location = New System.Drawing.Point(245, 144)
        Me.labSFNum5.Name = "labSFNum5"
        Me.labSFNum5.Size = New System.Drawing.Size(58, 16)
        Me.labSFNum5.BackColor = System.Drawing.Color.Transparent
        Me.labSFNum5.AllowDrop = True
        '
        'labSFName5
        '
        Me.labSFName5.Location = New System.Drawing.Point(245, 162)
        Me.labSFName5.Name = "labSFName5"
        Me.labSFName5.Size = New System.Drawing.Size(58, 16)
        Me.labSFName5.BackColor = System.Drawing.Color.Transparent
        '
        'labSGNum5
        '
        Me.labSGNum5.Location = New System.Drawing.Point(245, 92)
        Me.labSGNum5.Name = "labSGNum5"
        Me.labSGNum5.Size = New System.Drawing.Size(58, 16)
        Me.labSGNum5.BackColor = System.Drawing.Color.Transparent
        Me.labSGNum5.AllowDrop = True
        '
        'labSGName5
        '
        Me.labSGName5.Location = New System.Drawing.Point(245, 110)
        Me.labSGName5.Name = "labSGName5"
        Me.labSGName5.Size = New System.Drawing.Size(58, 16)
        Me.labSGName5.BackColor = System.Drawing.Color.Transparent
        '
        'labPGNum5
        '
        Me.labPGNum5.Location = New System.Drawing.Point(245, 40)
        Me.labPGNum5.Name = "labPGNum5"
        Me.labPGNum5.Size = New System.Drawing.Size(58, 16)
        Me.labPGNum5.BackColor = System.Drawing.Color.Transparent
        Me.labPGNum5.AllowDrop = True
        '
        'labPGName5
        '
        Me.labPGName5.Location = New System.Drawing.Point(245, 58)
        Me.labPGName5.Name = "labPGName5"
        Me.labPGName5.Size = New System.Drawing.Size(58, 16)
        Me.labPGName5.BackColor = System.Drawing.Color.Transparent
        '
        'labCNum4
        '
        Me.labCNum4.Location = New System.Drawing.Point(185, 248)
        Me.labCNum4.Name = "labCNum4"
        Me.labCNum4.Size = New System.Drawing.Size(58, 16)
        Me.labCNum4.BackColor = System.Drawing.Color.Transparent
        Me.labCNum4.AllowDrop = True
        '
        'labCName4
        '
        Me.labCName4.Location = New System.Drawing.Point(185, 266)
        Me.labCName4.Name = "labCName4"
        Me.labCName4.Size = New System.Drawing.Size(58, 16)
        Me.labCName4.BackColor = System.Drawing.Color.Transparent
        '
        'labPFNum4
        '
        Me.labPFNum4.Location = New System.Drawing.Point(185, 196)
        Me.labPFNum4.Name = "labPFNum4"
        Me.labPFNum4.Size = New System.Drawing.Size(58, 16)
        Me.labPFNum4.BackColor = System.Drawing.Color.Transparent
        Me.labPFNum4.AllowDrop = True
        '
        'labPFName4
        '
        Me.labPFName4.Location = New System.Drawing.Point(185, 214)
        Me.labPFName4.Name = "labPFName4"
        Me.labPFName4.Size = New System.Drawing.Size(58, 16)
        Me.labPFName4.BackColor = System.Drawing.Color.Transparent
        '
        'labSFNum4
        '
        Me.labSFNum4.Location = New System.Drawing.Point(185, 144)
        Me.labSFNum4.Name = "labSFNum4"
        Me.labSFNum4.Size = New System.Drawing.Size(58, 16)
        Me.labSFNum4.BackColor = System.Drawing.Color.Transparent
        Me.labSFNum4.AllowDrop = True
        '
        'labSFName4
        '
        Me.labSFName4.Location = New System.Drawing.Point(185, 162)
        Me.labSFName4.Name = "labSFName4"
        Me.labSFName4.Size = New System.Drawing.Size(58, 16)
        Me.labSFName4.BackColor = System.Drawing.Color.Transparent
        '
        'labSGNum4
        '
        Me.labSGNum4.Location = New System.Drawing.Point(185, 92)
        Me.labSGNum4.Name = "labSGNum4"
        Me.labSGNum4.Size = New System.Drawing.Size(58, 16)
        Me.labSGNum4.BackColor = System.Drawing.Color.Transparent
        Me.labSGNum4.AllowDrop = True
        '
        'labSGName4
        '
        Me.labSGName4.Location = New System.Drawing.Point(185, 110)
        Me.labSGName4.Name = "labSGName4"
        Me.labSGName4.Size = New System.Drawing.Size(58, 16)
        Me.labSGName4.BackColor = System.Drawing.Color.Transparent
        '
        'labPGNum4
        '
        Me.labPGNum4.Location = New System.Drawing.Point(185, 40)
        Me.labPGNum4.Name = "labPGNum4"
        Me.labPGNum4.Size = New System.Drawing.Size(58, 16)
        Me.labPGNum4.BackColor = System.Drawing.Color.Transparent
        Me.labPGNum4.AllowDrop = True
        '
        'labPGName4
        '
        Me.labPGName4.Location = New System.Drawing.Point(185, 58)
        Me.labPGName4.Name = "labPGName4"
        Me.labPGName4.Size = New System.Drawing.Size(58, 16)
        Me.labPGName4.BackColor = System.Drawing.Color.Transparent
        '
        'labCNum3
        '
        Me.labCNum3.Location = New System.Drawing.Point(125, 248)
        Me.labCNum3.Name = "labCNum3"
        Me.labCNum3.Size = New System.Drawing.Size(58, 16)
        Me.labCNum3.BackColor = System.Drawing.Color.Transparent
        Me.labCNum3.AllowDrop = True
        '
        'labCName3
        '
        Me.labCName3.Location = New System.Drawing.Point(125, 266)
        Me.labCName3.Name = "labCName3"
        Me.labCName3.Size = New System.Drawing.Size(58, 16)
        Me.labCName3.BackColor = System.Drawing.Color.Transparent
        '
        'labPFNum3
        '
        Me.labPFNum3.Location = New System.Drawing.Point(125, 196)
        Me.labPFNum3.Name = "labPFNum3"
        Me.labPFNum3.Size = New System.Drawing.Size(58, 16)
        Me.labPFNum3.BackColor = System.Drawing.Color.Transparent
        Me.labPFNum3.AllowDrop = True
        '
        'labPFName3
        '
        Me.labPFName3.Location = New System.Drawing.Point(125, 214)
        Me.labPFName3.Name = "labPFName3"
        Me.labPFName3.Size = New System.Drawing.Size(58, 16)
        Me.labPFName3.BackColor = System.Drawing.Color.Transparent
        '
        'labSFNum3
        '
        Me.labSFNum3.Location = New System.Drawing.Point(125, 144)
        Me.labSFNum3.Name = "labSFNum3"
        Me.labSFNum3.Size = New System.Drawing.Size(58, 16)
        Me.labSFNum3.BackColor = System.Drawing.Color.Transparent
        Me.labSFNum3.AllowDrop = True
        '
        'labSFName3
        '
        Me.labSFName3.Location = New System.Drawing.Point(125, 162)
        Me.labSFName3.Name = "labSFName3"
        Me.labSFName3.Size = New System.Drawing.Size(58, 16)
        Me.labSFName3.BackColor = System.Drawing.Color.Transparent
        '
        'labSGNum3
        '
        Me.labSGNum3.Location = New System.Drawing.Point(125, 92)
        Me.labSGNum3.Name = "labSGNum3"
        Me.labSGNum3.Size = New System.Drawing.Size(58, 16)
        Me.labSGNum3.BackColor = System.Drawing.Color.Transparent
        Me.labSGNum3.AllowDrop = True
        '
        'labSGName3
        '
        Me.labSGName3.Location = New System.Drawing.Point(125, 110)
        Me.labSGName3.Name = "labSGName3"
        Me.labSGName3.Size = New System.Drawing.Size(58, 16)
        Me.labSGName3.BackColor = System.Drawing.Color.Transparent
        '
        'labPGNum3
        '
        Me.labPGNum3.Location = New System.Drawing.Point(125, 40)
        Me.labPGNum3.Name = "labPGNum3"
        Me.labPGNum3.Size = New System.Drawing.Size(58, 16)
        Me.labPGNum3.BackColor = System.Drawing.Color.Transparent
        Me.labPGNum3.AllowDrop = True
        '
        'labPGName3
        '
        Me.labPGName3.Location = New System.Drawing.Point(125, 58)
        Me.labPGName3.Name = "labPGName3"
        Me.labPGName3.Size = New System.Drawing.Size(58, 16)
        Me.labPGName3.BackColor = System.Drawing.Color.Transparent
        '
        'labCNum2
        '
        Me.labCNum2.Location = New System.Drawing.Point(65, 248)
        Me.labCNum2.Name = "labCNum2"
        Me.labCNum2.Size = New System.Drawing.Size(58, 16)
        Me.labCNum2.BackColor = System.Drawing.Color.Transparent
        Me.labCNum2.AllowDrop = True
        '
        'labCName2
        '
        Me.labCName2.Location = New System.Drawing.Point(65, 266)
        Me.labCName2.Name = "labCName2"
        Me.labCName2.Size = New System.Drawing.Size(58, 16)
        Me.labCName2.BackColor = System.Drawing.Color.Transparent
        '
        'labPFNum2
        '
        Me.labPFNum2.Location = New System.Drawing.Point(65, 196)
        Me.labPFNum2.Name = "labPFNum2"
        Me.labPFNum2.Size = New System.Drawing.Size(58, 16)
        Me.labPFNum2.BackColor = System.Drawing.Color.Transparent
        Me.labPFNum2.AllowDrop = True
        '
        'labPFName2
        '
        Me.labPFName2.Location = New System.Drawing.Point(65, 214)
        Me.labPFName2.Name = "labPFName2"
        Me.labPFName2.Size = New System.Drawing.Size(58, 16)
        Me.labPFName2.BackColor = System.Drawing.Color.Transparent
        '
        'labSFNum2
        '
        Me.labSFNum2.Location = New System.Drawing.Point(65, 144)
        Me.labSFNum2.Name = "labSFNum2"
        Me.labSFNum2.Size = New System.Drawing.Size(58, 16)
        Me.labSFNum2.BackColor = System.Drawing.Color.Transparent
        Me.labSFNum2.AllowDrop = True
        '
        'labSFName2
        '
        Me.labSFName2.Location = New System.Drawing.Point(65, 162)
        Me.labSFName2.Name = "labSFName2"
        Me.labSFName2.Size = New System.Drawing.Size(58, 16)
        Me.labSFName2.BackColor = System.Drawing.Color.Transparent
        '
        'labSGNum2
        '
        Me.labSGNum2.Location = New System.Drawing.Point(65, 92)
        Me.labSGNum2.Name = "labSGNum2"
        Me.labSGNum2.Size = New System.Drawing.Size(58, 16)
        Me.labSGNum2.BackColor = System.Drawing.Color.Transparent
        Me.labSGNum2.AllowDrop = True
        '
        'labSGName2
        '
        Me.labSGName2.Location = New System.Drawing.Point(65, 110)
        Me.labSGName2.Name = "labSGName2"
        Me.labSGName2.Size = New System.Drawing.Size(58, 16)
        Me.labSGName2.BackColor = System.Drawing.Color.Transparent
        '
        'labPGNum2
        '
        Me.labPGNum2.Location = New System.Drawing.Point(65, 40)
        Me.labPGNum2.Name = "labPGNum2"
        Me.labPGNum2.Size = New System.Drawing.Size(58, 16)
        Me.labPGNum2.BackColor = System.Drawing.Color.Transparent
        Me.labPGNum2.AllowDrop = True
        '
        'labPGName2
        '
        Me.labPGName2.Location = New System.Drawing.Point(65, 58)
        Me.labPGName2.Name = "labPGName2"
        Me.labPGName2.Size = New System.Drawing.Size(58, 16)
        Me.labPGName2.BackColor = System.Drawing.Color.Transparent
        '
        'labCNum1
        '
        Me.labCNum1.Location = New System.Drawing.Point(5, 248)
        Me.labCNum1.Name = "labCNum1"
        Me.labCNum1.Size = New System.Drawing.Size(58, 16)
        Me.labCNum1.BackColor = System.Drawing.Color.Transparent
        Me.labCNum1.AllowDrop = True
        '
        'labCName1
        '
        Me.labCName1.Location = New System.Drawing.Point(5, 266)
        Me.labCName1.Name = "labCName1"
        Me.labCName1.Size = New System.Drawing.Size(58, 16)
        Me.labCName1.BackColor = System.Drawing.Color.Transparent
        '
        'labPFNum1
        '
        Me.labPFNum1.Location = New System.Drawing.Point(5, 196)
        Me.labPFNum1.Name = "labPFNum1"
        Me.labPFNum1.Size = New System.Drawing.Size(58, 16)
        Me.labPFNum1.BackColor = System.Drawing.Color.Transparent
        Me.labPFNum1.AllowDrop = True
        '
        'labPFName1
        '
        Me.labPFName1.Location = New System.Drawing.Point(5, 214)
        Me.labPFName1.Name = "labPFName1"
        Me.labPFName1.Size = New System.Drawing.Size(58, 16)
        Me.labPFName1.BackColor = System.Drawing.Color.Transparent
        '
        'labSFNum1
        '
        Me.labSFNum1.Location = New System.Drawing.Point(5, 144)
        Me.labSFNum1.Name = "labSFNum1"
        Me.labSFNum1.Size = New System.Drawing.Size(58, 16)
        Me.labSFNum1.BackColor = System.Drawing.Color.Transparent
        Me.labSFNum1.AllowDrop = True
        '
        'labSFName1
        '
        Me.labSFName1.Location = New System.Drawing.Point(5, 162)
        Me.labSFName1.Name = "labSFName1"
        Me.labSFName1.Size = New System.Drawing.Size(58, 16)
        Me.labSFName1.BackColor = System.Drawing.Color.Transparent
        '
        'labSGNum1
        '
        Me.labSGNum1.Location = New System.Drawing.Point(5, 92)
        Me.labSGNum1.Name = "labSGNum1"
        Me.labSGNum1.Size = New System.Drawing.Size(58, 16)
        Me.labSGNum1.BackColor = System.Drawing.Color.Transparent
        Me.labSGNum1.AllowDrop = True
        '
        'labSGName1
        '
        Me.labSGName1.Location = New System.Drawing.Point(5, 110)
        Me.labSGName1.Name = "labSGName1"
        Me.labSGName1.Size = New System.Drawing.Size(58, 16)
        Me.labSGName1.BackColor = System.Drawing.Color.Transparent
        '
        'labPGNum1
        '
        Me.labPGNum1.Location = New System.Drawing.Point(5, 40)
        Me.labPGNum1.Name = "labPGNum1"
        Me.labPGNum1.Size = New System.Drawing.Size(58, 16)
        Me.labPGNum1.BackColor = System.Drawing.Color.Transparent
        Me.labPGNum1.AllowDrop = True
        '
        'labPGName1
        '
        Me.labPGName1.Location = New System.Drawing.Point(5, 58)
        Me.labPGName1.Name = "labPGName1"
        Me.labPGName1.Size = New System.Drawing.Size(58, 16)
        Me.labPGName1.BackColor = System.Drawing.Color.Transparent
        '
        'labMatrixPlayer
        '
        Me.labMatrixPlayer.Location = New System.Drawing.Point(160, 10)
        Me.labMatrixPlayer.Name = "labMatrixPlayer"
        Me.labMatrixPlayer.Size = New System.Drawing.Size(145, 16)
        Me.labMatrixPlayer.BackColor = System.Drawing.Color.Transparent
        '
        'cmbSituation
        '
        Me.cmbSituation.Location = New System.Drawing.Point(5, 8)
        Me.cmbSituation.Name = "cmbSituation"
        Me.cmbSituation.Size = New System.Drawing.Size(150, 21)
        Me.cmbSituation.TabIndex = 103
        '
        'butAISuggest
        '
        Me.butAISuggest.Location = New System.Drawing.Point(5, 330)
        Me.butAISuggest.Name = "butAISuggest"
        Me.butAISuggest.Size = New System.Drawing.Size(95, 24)
        Me.butAISuggest.TabIndex = 104
        Me.butAISuggest.Text = "Suggest"
        Me.butAISuggest.ForeColor = System.Drawing.Color.Black
        '
        'labRPI
        '
        Me.labRPI.Location = New System.Drawing.Point(10, 316)
        Me.labRPI.Name = "labRPI"
        Me.labRPI.Size = New System.Drawing.Size(290, 22)
        Me.labRPI.BackColor = System.Drawing.Color.Transparent
        '
        'labRank
        '
        Me.labRank.Location = New System.Drawing.Point(10, 288)
        Me.labRank.Name = "labRank"
        Me.labRank.Size = New System.Drawing.Size(290, 22)
        Me.labRank.BackColor = System.Drawing.Color.Transparent
        '
        'imgHelp
        '
        Me.imgHelp.Location = New System.Drawing.Point(990, 8)
        Me.imgHelp.Name = "imgHelp"
        Me.imgHelp.Size = New System.Drawing.Size(24, 24)
        '
        'butRedshirt
        '
        Me.butRedshirt.Location = New System.Drawing.Point(605, 450)
        Me.butRedshirt.Name = "butRedshirt"
        Me.butRedshirt.Size = New System.Drawing.Size(80, 22)
        Me.butRedshirt.TabIndex = 105
        Me.butRedshirt.Text = "Redshirt"
        Me.butRedshirt.ForeColor = System.Drawing.Color.Black
        '
        'butCutPlayer
        '
        Me.butCutPlayer.Location = New System.Drawing.Point(520, 450)
        Me.butCutPlayer.Name = "butCutPlayer"
        Me.butCutPlayer.Size = New System.Drawing.Size(80, 22)
        Me.butCutPlayer.TabIndex = 106
        Me.butCutPlayer.Text = "Cut"
        Me.butCutPlayer.ForeColor = System.Drawing.Color.Black
        '
        'imgStatsType3Tab1
        '
        Me.imgStatsType3Tab1.Visible = False
        Me.imgStatsType3Tab1.Location = New System.Drawing.Point(263, 450)
        Me.imgStatsType3Tab1.Name = "imgStatsType3Tab1"
        Me.imgStatsType3Tab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsType3Tab1.TabIndex = 107
        Me.imgStatsType3Tab1.Text = "Per 40"
        Me.imgStatsType3Tab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStatsType2Tab1
        '
        Me.imgStatsType2Tab1.Visible = False
        Me.imgStatsType2Tab1.Location = New System.Drawing.Point(201, 450)
        Me.imgStatsType2Tab1.Name = "imgStatsType2Tab1"
        Me.imgStatsType2Tab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsType2Tab1.TabIndex = 108
        Me.imgStatsType2Tab1.Text = "Totals"
        Me.imgStatsType2Tab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStatsType1Tab1
        '
        Me.imgStatsType1Tab1.Visible = False
        Me.imgStatsType1Tab1.Location = New System.Drawing.Point(139, 450)
        Me.imgStatsType1Tab1.Name = "imgStatsType1Tab1"
        Me.imgStatsType1Tab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsType1Tab1.TabIndex = 109
        Me.imgStatsType1Tab1.Text = "Per Game"
        Me.imgStatsType1Tab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStats3Tab1
        '
        Me.imgStats3Tab1.Visible = False
        Me.imgStats3Tab1.Location = New System.Drawing.Point(449, 450)
        Me.imgStats3Tab1.Name = "imgStats3Tab1"
        Me.imgStats3Tab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStats3Tab1.TabIndex = 110
        Me.imgStats3Tab1.Text = "Stats 3"
        Me.imgStats3Tab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStats2Tab1
        '
        Me.imgStats2Tab1.Visible = False
        Me.imgStats2Tab1.Location = New System.Drawing.Point(387, 450)
        Me.imgStats2Tab1.Name = "imgStats2Tab1"
        Me.imgStats2Tab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStats2Tab1.TabIndex = 111
        Me.imgStats2Tab1.Text = "Stats 2"
        Me.imgStats2Tab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStats1Tab1
        '
        Me.imgStats1Tab1.Visible = False
        Me.imgStats1Tab1.Location = New System.Drawing.Point(325, 450)
        Me.imgStats1Tab1.Name = "imgStats1Tab1"
        Me.imgStats1Tab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStats1Tab1.TabIndex = 112
        Me.imgStats1Tab1.Text = "Stats 1"
        Me.imgStats1Tab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStatsType3Tab2
        '
        Me.imgStatsType3Tab2.Location = New System.Drawing.Point(263, 450)
        Me.imgStatsType3Tab2.Name = "imgStatsType3Tab2"
        Me.imgStatsType3Tab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsType3Tab2.TabIndex = 113
        Me.imgStatsType3Tab2.Text = "Per 40"
        Me.imgStatsType3Tab2.ForeColor = System.Drawing.Color.Black
        Me.imgStatsType3Tab2.Visible = False
        '
        'imgStatsType2Tab2
        '
        Me.imgStatsType2Tab2.Location = New System.Drawing.Point(201, 450)
        Me.imgStatsType2Tab2.Name = "imgStatsType2Tab2"
        Me.imgStatsType2Tab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsType2Tab2.TabIndex = 114
        Me.imgStatsType2Tab2.Text = "Totals"
        Me.imgStatsType2Tab2.ForeColor = System.Drawing.Color.Black
        Me.imgStatsType2Tab2.Visible = False
        '
        'imgStatsType1Tab2
        '
        Me.imgStatsType1Tab2.Location = New System.Drawing.Point(139, 450)
        Me.imgStatsType1Tab2.Name = "imgStatsType1Tab2"
        Me.imgStatsType1Tab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsType1Tab2.TabIndex = 115
        Me.imgStatsType1Tab2.Text = "Per Game"
        Me.imgStatsType1Tab2.ForeColor = System.Drawing.Color.Black
        Me.imgStatsType1Tab2.Visible = False
        '
        'imgStats3Tab2
        '
        Me.imgStats3Tab2.Location = New System.Drawing.Point(449, 450)
        Me.imgStats3Tab2.Name = "imgStats3Tab2"
        Me.imgStats3Tab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStats3Tab2.TabIndex = 116
        Me.imgStats3Tab2.Text = "Stats 3"
        Me.imgStats3Tab2.ForeColor = System.Drawing.Color.Black
        Me.imgStats3Tab2.Visible = False
        '
        'imgStats2Tab2
        '
        Me.imgStats2Tab2.Location = New System.Drawing.Point(387, 450)
        Me.imgStats2Tab2.Name = "imgStats2Tab2"
        Me.imgStats2Tab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStats2Tab2.TabIndex = 117
        Me.imgStats2Tab2.Text = "Stats 2"
        Me.imgStats2Tab2.ForeColor = System.Drawing.Color.Black
        Me.imgStats2Tab2.Visible = False
        '
        'imgStats1Tab2
        '
        Me.imgStats1Tab2.Location = New System.Drawing.Point(325, 450)
        Me.imgStats1Tab2.Name = "imgStats1Tab2"
        Me.imgStats1Tab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStats1Tab2.TabIndex = 118
        Me.imgStats1Tab2.Text = "Stats 1"
        Me.imgStats1Tab2.ForeColor = System.Drawing.Color.Black
        Me.imgStats1Tab2.Visible = False
        '
        'imgStatsPostSeasonTab1
        '
        Me.imgStatsPostSeasonTab1.Visible = False
        Me.imgStatsPostSeasonTab1.Location = New System.Drawing.Point(77, 450)
        Me.imgStatsPostSeasonTab1.Name = "imgStatsPostSeasonTab1"
        Me.imgStatsPostSeasonTab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsPostSeasonTab1.TabIndex = 119
        Me.imgStatsPostSeasonTab1.Text = "Post"
        Me.imgStatsPostSeasonTab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStatsSeasonTab1
        '
        Me.imgStatsSeasonTab1.Visible = False
        Me.imgStatsSeasonTab1.Location = New System.Drawing.Point(15, 450)
        Me.imgStatsSeasonTab1.Name = "imgStatsSeasonTab1"
        Me.imgStatsSeasonTab1.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsSeasonTab1.TabIndex = 120
        Me.imgStatsSeasonTab1.Text = "Season"
        Me.imgStatsSeasonTab1.ForeColor = System.Drawing.Color.Black
        '
        'imgStatsPostSeasonTab2
        '
        Me.imgStatsPostSeasonTab2.Location = New System.Drawing.Point(77, 450)
        Me.imgStatsPostSeasonTab2.Name = "imgStatsPostSeasonTab2"
        Me.imgStatsPostSeasonTab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsPostSeasonTab2.TabIndex = 121
        Me.imgStatsPostSeasonTab2.Text = "Post"
        Me.imgStatsPostSeasonTab2.ForeColor = System.Drawing.Color.Black
        Me.imgStatsPostSeasonTab2.Visible = False
        '
        'imgStatsSeasonTab2
        '
        Me.imgStatsSeasonTab2.Location = New System.Drawing.Point(15, 450)
        Me.imgStatsSeasonTab2.Name = "imgStatsSeasonTab2"
        Me.imgStatsSeasonTab2.Size = New System.Drawing.Size(60, 22)
        Me.imgStatsSeasonTab2.TabIndex = 122
        Me.imgStatsSeasonTab2.Text = "Season"
        Me.imgStatsSeasonTab2.ForeColor = System.Drawing.Color.Black
        Me.imgStatsSeasonTab2.Visible = False
        '
        'StatsGrid3Source
        '
        '
        'RatingsGridSource
        '
        '
        'StatsGrid2Source
        '
        '
        'StatsGrid1Source
        '
        '
        'GeneralGridSource
        '
        '
        'TeamStatsGridSource
        '
        '
        'fraInjuryReport
        '
        Me.fraInjuryReport.Controls.Add(Me.labInjuries)
        ' The report takes the grids' place: the panel of the team info lies on the right.
        Me.fraInjuryReport.Location = New System.Drawing.Point(15, 110)
        Me.fraInjuryReport.Name = "fraInjuryReport"
        Me.fraInjuryReport.Size = New System.Drawing.Size(670, 370)
        Me.fraInjuryReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraInjuryReport.Visible = False
        '
        'labInjuries
        '
        Me.labInjuries.Location = New System.Drawing.Point(5, 5)
        Me.labInjuries.Name = "labInjuries"
        Me.labInjuries.Size = New System.Drawing.Size(660, 360)
        Me.labInjuries.BackColor = System.Drawing.Color.Transparent
        '
        'fraCutWarning
        '
        Me.fraCutWarning.Controls.Add(Me.butNoCut)
        Me.fraCutWarning.Controls.Add(Me.butCut)
        Me.fraCutWarning.Controls.Add(Me.labCut)
        Me.fraCutWarning.Location = New System.Drawing.Point(311, 215)
        Me.fraCutWarning.Name = "fraCutWarning"
        Me.fraCutWarning.Size = New System.Drawing.Size(400, 150)
        Me.fraCutWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraCutWarning.Visible = False
        '
        'butNoCut
        '
        Me.butNoCut.Location = New System.Drawing.Point(210, 110)
        Me.butNoCut.Name = "butNoCut"
        Me.butNoCut.Size = New System.Drawing.Size(100, 26)
        Me.butNoCut.TabIndex = 123
        Me.butNoCut.Text = "Cancel"
        Me.butNoCut.ForeColor = System.Drawing.Color.Black
        '
        'butCut
        '
        Me.butCut.Location = New System.Drawing.Point(90, 110)
        Me.butCut.Name = "butCut"
        Me.butCut.Size = New System.Drawing.Size(100, 26)
        Me.butCut.TabIndex = 124
        Me.butCut.Text = "Continue"
        Me.butCut.ForeColor = System.Drawing.Color.Black
        '
        'labCut
        '
        Me.labCut.Location = New System.Drawing.Point(10, 10)
        Me.labCut.Name = "labCut"
        Me.labCut.Size = New System.Drawing.Size(380, 90)
        Me.labCut.BackColor = System.Drawing.Color.Transparent
        '
        'labRedshirt
        '
        Me.labRedshirt.Location = New System.Drawing.Point(10, 10)
        Me.labRedshirt.Name = "labRedshirt"
        Me.labRedshirt.Size = New System.Drawing.Size(380, 90)
        Me.labRedshirt.BackColor = System.Drawing.Color.Transparent
        Me.labRedshirt.Text = "Are you sure you want to redshirt this player? He will sit out every game this season and keep this year of eligibility. To proceed press the 'continue' button. If you wish to cancel this operation, press 'cancel'."
        '
        'fraRedshirtWarning
        '
        Me.fraRedshirtWarning.Controls.Add(Me.butNoRedshirt)
        Me.fraRedshirtWarning.Controls.Add(Me.butRedshirtOK)
        Me.fraRedshirtWarning.Controls.Add(Me.labRedshirt)
        Me.fraRedshirtWarning.Location = New System.Drawing.Point(311, 215)
        Me.fraRedshirtWarning.Name = "fraRedshirtWarning"
        Me.fraRedshirtWarning.Size = New System.Drawing.Size(400, 150)
        Me.fraRedshirtWarning.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraRedshirtWarning.Visible = False
        '
        'butNoRedshirt
        '
        Me.butNoRedshirt.Location = New System.Drawing.Point(210, 110)
        Me.butNoRedshirt.Name = "butNoRedshirt"
        Me.butNoRedshirt.Size = New System.Drawing.Size(100, 26)
        Me.butNoRedshirt.TabIndex = 125
        Me.butNoRedshirt.Text = "Cancel"
        Me.butNoRedshirt.ForeColor = System.Drawing.Color.Black
        '
        'butRedshirtOK
        '
        Me.butRedshirtOK.Location = New System.Drawing.Point(90, 110)
        Me.butRedshirtOK.Name = "butRedshirtOK"
        Me.butRedshirtOK.Size = New System.Drawing.Size(100, 26)
        Me.butRedshirtOK.TabIndex = 126
        Me.butRedshirtOK.Text = "Continue"
        Me.butRedshirtOK.ForeColor = System.Drawing.Color.Black
        '
        'butInjury
        '
        Me.butInjury.Location = New System.Drawing.Point(485, 72)
        Me.butInjury.Name = "butInjury"
        Me.butInjury.Size = New System.Drawing.Size(90, 22)
        Me.butInjury.TabIndex = 127
        Me.butInjury.Text = "Injuries"
        Me.butInjury.ForeColor = System.Drawing.Color.Black
        '
        'butRatingsDIS
        '
        Me.butRatingsDIS.Location = New System.Drawing.Point(10, 72)
        Me.butRatingsDIS.Name = "butRatingsDIS"
        Me.butRatingsDIS.Size = New System.Drawing.Size(90, 22)
        Me.butRatingsDIS.TabIndex = 128
        Me.butRatingsDIS.Text = "Ratings"
        Me.butRatingsDIS.ForeColor = System.Drawing.Color.Black
        Me.butRatingsDIS.Visible = False
        Me.butRatingsDIS.Enabled = False
        '
        'butStrategyDIS
        '
        Me.butStrategyDIS.Location = New System.Drawing.Point(105, 72)
        Me.butStrategyDIS.Name = "butStrategyDIS"
        Me.butStrategyDIS.Size = New System.Drawing.Size(90, 22)
        Me.butStrategyDIS.TabIndex = 129
        Me.butStrategyDIS.Text = "Strategy"
        Me.butStrategyDIS.ForeColor = System.Drawing.Color.Black
        Me.butStrategyDIS.Visible = False
        Me.butStrategyDIS.Enabled = False
        '
        'butTeamStats
        '
        Me.butTeamStats.Location = New System.Drawing.Point(390, 72)
        Me.butTeamStats.Name = "butTeamStats"
        Me.butTeamStats.Size = New System.Drawing.Size(90, 22)
        Me.butTeamStats.TabIndex = 130
        Me.butTeamStats.Text = "Team Stats"
        Me.butTeamStats.ForeColor = System.Drawing.Color.Black
        '
        'butStrategy
        '
        Me.butStrategy.Location = New System.Drawing.Point(295, 72)
        Me.butStrategy.Name = "butStrategy"
        Me.butStrategy.Size = New System.Drawing.Size(90, 22)
        Me.butStrategy.TabIndex = 131
        Me.butStrategy.Text = "Strategy"
        Me.butStrategy.ForeColor = System.Drawing.Color.Black
        '
        'butStats
        '
        Me.butStats.Location = New System.Drawing.Point(200, 72)
        Me.butStats.Name = "butStats"
        Me.butStats.Size = New System.Drawing.Size(90, 22)
        Me.butStats.TabIndex = 132
        Me.butStats.Text = "Stats"
        Me.butStats.ForeColor = System.Drawing.Color.Black
        '
        'butRatings
        '
        Me.butRatings.Location = New System.Drawing.Point(105, 72)
        Me.butRatings.Name = "butRatings"
        Me.butRatings.Size = New System.Drawing.Size(90, 22)
        Me.butRatings.TabIndex = 133
        Me.butRatings.Text = "Ratings"
        Me.butRatings.ForeColor = System.Drawing.Color.Black
        '
        'butRoster
        '
        Me.butRoster.Location = New System.Drawing.Point(10, 72)
        Me.butRoster.Name = "butRoster"
        Me.butRoster.Size = New System.Drawing.Size(90, 22)
        Me.butRoster.TabIndex = 134
        Me.butRoster.Text = "Roster"
        Me.butRoster.ForeColor = System.Drawing.Color.Black
        '
        'StatsGrid3
        '
        Me.StatsGrid3.Location = New System.Drawing.Point(15, 134)
        Me.StatsGrid3.Name = "StatsGrid3"
        Me.StatsGrid3.Size = New System.Drawing.Size(670, 310)
        Me.StatsGrid3.TabIndex = 135
        Me.StatsGrid3.AllowUserToAddRows = False
        Me.StatsGrid3.AllowUserToDeleteRows = False
        Me.StatsGrid3.ReadOnly = True
        Me.StatsGrid3.RowHeadersVisible = False
        Me.StatsGrid3.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatsGrid3.BackgroundColor = System.Drawing.Color.Black
        Me.StatsGrid3.Visible = False
        '
        'StatsGrid2
        '
        Me.StatsGrid2.Location = New System.Drawing.Point(15, 134)
        Me.StatsGrid2.Name = "StatsGrid2"
        Me.StatsGrid2.Size = New System.Drawing.Size(670, 310)
        Me.StatsGrid2.TabIndex = 136
        Me.StatsGrid2.AllowUserToAddRows = False
        Me.StatsGrid2.AllowUserToDeleteRows = False
        Me.StatsGrid2.ReadOnly = True
        Me.StatsGrid2.RowHeadersVisible = False
        Me.StatsGrid2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatsGrid2.BackgroundColor = System.Drawing.Color.Black
        Me.StatsGrid2.Visible = False
        '
        'StatsGrid1
        '
        Me.StatsGrid1.Location = New System.Drawing.Point(15, 134)
        Me.StatsGrid1.Name = "StatsGrid1"
        Me.StatsGrid1.Size = New System.Drawing.Size(670, 310)
        Me.StatsGrid1.TabIndex = 137
        Me.StatsGrid1.AllowUserToAddRows = False
        Me.StatsGrid1.AllowUserToDeleteRows = False
        Me.StatsGrid1.ReadOnly = True
        Me.StatsGrid1.RowHeadersVisible = False
        Me.StatsGrid1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatsGrid1.BackgroundColor = System.Drawing.Color.Black
        Me.StatsGrid1.Visible = False
        '
        'RatingsGrid
        '
        ' The grids after the first and the stats tabs start hidden: one hidden only in Load keeps a window
        ' that Mono does not move when MdiParent is set, and it never shows.
        Me.RatingsGrid.Location = New System.Drawing.Point(15, 134)
        Me.RatingsGrid.Name = "RatingsGrid"
        Me.RatingsGrid.Size = New System.Drawing.Size(670, 310)
        Me.RatingsGrid.TabIndex = 138
        Me.RatingsGrid.AllowUserToAddRows = False
        Me.RatingsGrid.AllowUserToDeleteRows = False
        Me.RatingsGrid.ReadOnly = True
        Me.RatingsGrid.RowHeadersVisible = False
        Me.RatingsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RatingsGrid.BackgroundColor = System.Drawing.Color.Black
        Me.RatingsGrid.Visible = False
        '
        'TeamStatsGrid
        '
        Me.TeamStatsGrid.Location = New System.Drawing.Point(15, 134)
        Me.TeamStatsGrid.Name = "TeamStatsGrid"
        Me.TeamStatsGrid.Size = New System.Drawing.Size(670, 310)
        Me.TeamStatsGrid.TabIndex = 139
        Me.TeamStatsGrid.AllowUserToAddRows = False
        Me.TeamStatsGrid.AllowUserToDeleteRows = False
        Me.TeamStatsGrid.ReadOnly = True
        Me.TeamStatsGrid.RowHeadersVisible = False
        Me.TeamStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TeamStatsGrid.BackgroundColor = System.Drawing.Color.Black
        Me.TeamStatsGrid.Visible = False
        '
        'GeneralGrid
        '
        Me.GeneralGrid.Location = New System.Drawing.Point(15, 134)
        Me.GeneralGrid.Name = "GeneralGrid"
        Me.GeneralGrid.Size = New System.Drawing.Size(670, 310)
        Me.GeneralGrid.TabIndex = 140
        Me.GeneralGrid.AllowUserToAddRows = False
        Me.GeneralGrid.AllowUserToDeleteRows = False
        Me.GeneralGrid.ReadOnly = True
        Me.GeneralGrid.RowHeadersVisible = False
        Me.GeneralGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GeneralGrid.BackgroundColor = System.Drawing.Color.Black
        '
        'fraStrategies
        '
        Me.fraStrategies.Controls.Add(Me.cmbOffFocus)
        Me.fraStrategies.Controls.Add(Me.cmbTransOff)
        Me.fraStrategies.Controls.Add(Me.cmbNormalOff)
        Me.fraStrategies.Controls.Add(Me.txtDefSet10)
        Me.fraStrategies.Controls.Add(Me.txtDefSet9)
        Me.fraStrategies.Controls.Add(Me.txtDefSet8)
        Me.fraStrategies.Controls.Add(Me.txtDefSet7)
        Me.fraStrategies.Controls.Add(Me.txtDefSet6)
        Me.fraStrategies.Controls.Add(Me.txtDefSet5)
        Me.fraStrategies.Controls.Add(Me.txtDefSet4)
        Me.fraStrategies.Controls.Add(Me.txtDefSet3)
        Me.fraStrategies.Controls.Add(Me.txtDefSet2)
        Me.fraStrategies.Controls.Add(Me.txtDefSet1)
        Me.fraStrategies.Controls.Add(Me.cmbDefSet)
        Me.fraStrategies.Controls.Add(Me.cmbOffSet)
        Me.fraStrategies.Controls.Add(Me.txtOffSet10)
        Me.fraStrategies.Controls.Add(Me.txtOffSet9)
        Me.fraStrategies.Controls.Add(Me.txtOffSet8)
        Me.fraStrategies.Controls.Add(Me.txtOffSet7)
        Me.fraStrategies.Controls.Add(Me.txtOffSet6)
        Me.fraStrategies.Controls.Add(Me.txtOffSet5)
        Me.fraStrategies.Controls.Add(Me.txtOffSet4)
        Me.fraStrategies.Controls.Add(Me.txtOffSet3)
        Me.fraStrategies.Controls.Add(Me.txtOffSet2)
        Me.fraStrategies.Controls.Add(Me.txtOffSet1)
        Me.fraStrategies.Controls.Add(Me.labDefDescription)
        Me.fraStrategies.Controls.Add(Me.labOffDescription)
        Me.fraStrategies.Location = New System.Drawing.Point(700, 110)
        Me.fraStrategies.Name = "fraStrategies"
        Me.fraStrategies.Size = New System.Drawing.Size(310, 370)
        Me.fraStrategies.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraStrategies.Visible = False
        '
        'cmbOffFocus
        '
        Me.cmbOffFocus.Location = New System.Drawing.Point(5, 60)
        Me.cmbOffFocus.Name = "cmbOffFocus"
        Me.cmbOffFocus.Size = New System.Drawing.Size(110, 21)
        Me.cmbOffFocus.TabIndex = 141
        '
        'cmbTransOff
        '
        Me.cmbTransOff.Location = New System.Drawing.Point(5, 35)
        Me.cmbTransOff.Name = "cmbTransOff"
        Me.cmbTransOff.Size = New System.Drawing.Size(110, 21)
        Me.cmbTransOff.TabIndex = 142
        '
        'cmbNormalOff
        '
        Me.cmbNormalOff.Location = New System.Drawing.Point(5, 10)
        Me.cmbNormalOff.Name = "cmbNormalOff"
        Me.cmbNormalOff.Size = New System.Drawing.Size(110, 21)
        Me.cmbNormalOff.TabIndex = 143
        '
        'txtDefSet10
        '
        Me.txtDefSet10.Location = New System.Drawing.Point(250, 258)
        Me.txtDefSet10.Name = "txtDefSet10"
        Me.txtDefSet10.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet10.TabIndex = 144
        '
        'txtDefSet9
        '
        Me.txtDefSet9.Location = New System.Drawing.Point(250, 236)
        Me.txtDefSet9.Name = "txtDefSet9"
        Me.txtDefSet9.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet9.TabIndex = 145
        '
        'txtDefSet8
        '
        Me.txtDefSet8.Location = New System.Drawing.Point(250, 214)
        Me.txtDefSet8.Name = "txtDefSet8"
        Me.txtDefSet8.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet8.TabIndex = 146
        '
        'txtDefSet7
        '
        Me.txtDefSet7.Location = New System.Drawing.Point(250, 192)
        Me.txtDefSet7.Name = "txtDefSet7"
        Me.txtDefSet7.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet7.TabIndex = 147
        '
        'txtDefSet6
        '
        Me.txtDefSet6.Location = New System.Drawing.Point(250, 170)
        Me.txtDefSet6.Name = "txtDefSet6"
        Me.txtDefSet6.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet6.TabIndex = 148
        '
        'txtDefSet5
        '
        Me.txtDefSet5.Location = New System.Drawing.Point(250, 148)
        Me.txtDefSet5.Name = "txtDefSet5"
        Me.txtDefSet5.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet5.TabIndex = 149
        '
        'txtDefSet4
        '
        Me.txtDefSet4.Location = New System.Drawing.Point(250, 126)
        Me.txtDefSet4.Name = "txtDefSet4"
        Me.txtDefSet4.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet4.TabIndex = 150
        '
        'txtDefSet3
        '
        Me.txtDefSet3.Location = New System.Drawing.Point(250, 104)
        Me.txtDefSet3.Name = "txtDefSet3"
        Me.txtDefSet3.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet3.TabIndex = 151
        '
        'txtDefSet2
        '
        Me.txtDefSet2.Location = New System.Drawing.Point(250, 82)
        Me.txtDefSet2.Name = "txtDefSet2"
        Me.txtDefSet2.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet2.TabIndex = 152
        '
        'txtDefSet1
        '
        Me.txtDefSet1.Location = New System.Drawing.Point(250, 60)
        Me.txtDefSet1.Name = "txtDefSet1"
        Me.txtDefSet1.Size = New System.Drawing.Size(45, 20)
        Me.txtDefSet1.TabIndex = 153
        '
        'labPressSets
        '
        Me.labPressSets.Location = New System.Drawing.Point(950, 420)
        Me.labPressSets.Name = "labPressSets"
        Me.labPressSets.Size = New System.Drawing.Size(40, 16)
        Me.labPressSets.BackColor = System.Drawing.Color.Transparent
        '
        'labDefSets
        '
        Me.labDefSets.Location = New System.Drawing.Point(950, 400)
        Me.labDefSets.Name = "labDefSets"
        Me.labDefSets.Size = New System.Drawing.Size(40, 16)
        Me.labDefSets.BackColor = System.Drawing.Color.Transparent
        '
        'cmbDefSet
        '
        Me.cmbDefSet.Location = New System.Drawing.Point(5, 110)
        Me.cmbDefSet.Name = "cmbDefSet"
        Me.cmbDefSet.Size = New System.Drawing.Size(110, 21)
        Me.cmbDefSet.TabIndex = 154
        '
        'cmbOffSet
        '
        Me.cmbOffSet.Location = New System.Drawing.Point(5, 85)
        Me.cmbOffSet.Name = "cmbOffSet"
        Me.cmbOffSet.Size = New System.Drawing.Size(110, 21)
        Me.cmbOffSet.TabIndex = 155
        '
        'labOffSets
        '
        Me.labOffSets.Location = New System.Drawing.Point(820, 400)
        Me.labOffSets.Name = "labOffSets"
        Me.labOffSets.Size = New System.Drawing.Size(40, 16)
        Me.labOffSets.BackColor = System.Drawing.Color.Transparent
        '
        'txtOffSet10
        '
        Me.txtOffSet10.Location = New System.Drawing.Point(120, 258)
        Me.txtOffSet10.Name = "txtOffSet10"
        Me.txtOffSet10.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet10.TabIndex = 156
        '
        'txtOffSet9
        '
        Me.txtOffSet9.Location = New System.Drawing.Point(120, 236)
        Me.txtOffSet9.Name = "txtOffSet9"
        Me.txtOffSet9.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet9.TabIndex = 157
        '
        'txtOffSet8
        '
        Me.txtOffSet8.Location = New System.Drawing.Point(120, 214)
        Me.txtOffSet8.Name = "txtOffSet8"
        Me.txtOffSet8.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet8.TabIndex = 158
        '
        'txtOffSet7
        '
        Me.txtOffSet7.Location = New System.Drawing.Point(120, 192)
        Me.txtOffSet7.Name = "txtOffSet7"
        Me.txtOffSet7.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet7.TabIndex = 159
        '
        'txtOffSet6
        '
        Me.txtOffSet6.Location = New System.Drawing.Point(120, 170)
        Me.txtOffSet6.Name = "txtOffSet6"
        Me.txtOffSet6.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet6.TabIndex = 160
        '
        'txtOffSet5
        '
        Me.txtOffSet5.Location = New System.Drawing.Point(120, 148)
        Me.txtOffSet5.Name = "txtOffSet5"
        Me.txtOffSet5.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet5.TabIndex = 161
        '
        'txtOffSet4
        '
        Me.txtOffSet4.Location = New System.Drawing.Point(120, 126)
        Me.txtOffSet4.Name = "txtOffSet4"
        Me.txtOffSet4.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet4.TabIndex = 162
        '
        'txtOffSet3
        '
        Me.txtOffSet3.Location = New System.Drawing.Point(120, 104)
        Me.txtOffSet3.Name = "txtOffSet3"
        Me.txtOffSet3.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet3.TabIndex = 163
        '
        'txtOffSet2
        '
        Me.txtOffSet2.Location = New System.Drawing.Point(120, 82)
        Me.txtOffSet2.Name = "txtOffSet2"
        Me.txtOffSet2.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet2.TabIndex = 164
        '
        'txtOffSet1
        '
        Me.txtOffSet1.Location = New System.Drawing.Point(120, 60)
        Me.txtOffSet1.Name = "txtOffSet1"
        Me.txtOffSet1.Size = New System.Drawing.Size(45, 20)
        Me.txtOffSet1.TabIndex = 165
        '
        'labDefDescription
        '
        Me.labDefDescription.Location = New System.Drawing.Point(155, 290)
        Me.labDefDescription.Name = "labDefDescription"
        Me.labDefDescription.Size = New System.Drawing.Size(150, 75)
        Me.labDefDescription.BackColor = System.Drawing.Color.Transparent
        '
        'labOffDescription
        '
        Me.labOffDescription.Location = New System.Drawing.Point(5, 290)
        Me.labOffDescription.Name = "labOffDescription"
        Me.labOffDescription.Size = New System.Drawing.Size(145, 75)
        Me.labOffDescription.BackColor = System.Drawing.Color.Transparent
        '
        'butRoster2
        '
        Me.butRoster2.Location = New System.Drawing.Point(10, 72)
        Me.butRoster2.Name = "butRoster2"
        Me.butRoster2.Size = New System.Drawing.Size(90, 22)
        Me.butRoster2.TabIndex = 166
        Me.butRoster2.Text = "Roster"
        Me.butRoster2.ForeColor = System.Drawing.Color.Black
        Me.butRoster2.Visible = False
        '
        'butRatings2
        '
        Me.butRatings2.Location = New System.Drawing.Point(105, 72)
        Me.butRatings2.Name = "butRatings2"
        Me.butRatings2.Size = New System.Drawing.Size(90, 22)
        Me.butRatings2.TabIndex = 167
        Me.butRatings2.Text = "Ratings"
        Me.butRatings2.ForeColor = System.Drawing.Color.Black
        Me.butRatings2.Visible = False
        '
        'butStats2
        '
        Me.butStats2.Location = New System.Drawing.Point(200, 72)
        Me.butStats2.Name = "butStats2"
        Me.butStats2.Size = New System.Drawing.Size(90, 22)
        Me.butStats2.TabIndex = 168
        Me.butStats2.Text = "Stats"
        Me.butStats2.ForeColor = System.Drawing.Color.Black
        Me.butStats2.Visible = False
        '
        'butStrategy2
        '
        Me.butStrategy2.Location = New System.Drawing.Point(295, 72)
        Me.butStrategy2.Name = "butStrategy2"
        Me.butStrategy2.Size = New System.Drawing.Size(90, 22)
        Me.butStrategy2.TabIndex = 169
        Me.butStrategy2.Text = "Strategy"
        Me.butStrategy2.ForeColor = System.Drawing.Color.Black
        Me.butStrategy2.Visible = False
        '
        'butTeamStats2
        '
        Me.butTeamStats2.Location = New System.Drawing.Point(390, 72)
        Me.butTeamStats2.Name = "butTeamStats2"
        Me.butTeamStats2.Size = New System.Drawing.Size(90, 22)
        Me.butTeamStats2.TabIndex = 170
        Me.butTeamStats2.Text = "Team Stats"
        Me.butTeamStats2.ForeColor = System.Drawing.Color.Black
        Me.butTeamStats2.Visible = False
        '
        'butInjury2
        '
        Me.butInjury2.Location = New System.Drawing.Point(485, 72)
        Me.butInjury2.Name = "butInjury2"
        Me.butInjury2.Size = New System.Drawing.Size(90, 22)
        Me.butInjury2.TabIndex = 171
        Me.butInjury2.Text = "Injuries"
        Me.butInjury2.ForeColor = System.Drawing.Color.Black
        Me.butInjury2.Visible = False
        '
        'picMainInfo
        '
        Me.picMainInfo.Location = New System.Drawing.Point(10, 110)
        Me.picMainInfo.Name = "picMainInfo"
        Me.picMainInfo.Size = New System.Drawing.Size(680, 370)
        '
        'fraHelp
        '
        Me.fraHelp.Location = New System.Drawing.Point(600, 185)
        Me.fraHelp.Name = "fraHelp"
        Me.fraHelp.Size = New System.Drawing.Size(400, 250)
        Me.fraHelp.Visible = False
        '
        'frmRoster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ForeColor = System.Drawing.Color.White
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.txtRosterOption)
        Me.Controls.Add(Me.butKey)
        Me.Controls.Add(Me.butSubMatrix)
        Me.Controls.Add(Me.butDepthChart)
        Me.Controls.Add(Me.butTeamInfo)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.imgHelp)
        Me.Controls.Add(Me.butRedshirt)
        Me.Controls.Add(Me.butCutPlayer)
        Me.Controls.Add(Me.imgStatsType3Tab1)
        Me.Controls.Add(Me.imgStatsType2Tab1)
        Me.Controls.Add(Me.imgStatsType1Tab1)
        Me.Controls.Add(Me.imgStats3Tab1)
        Me.Controls.Add(Me.imgStats2Tab1)
        Me.Controls.Add(Me.imgStats1Tab1)
        Me.Controls.Add(Me.imgStatsType3Tab2)
        Me.Controls.Add(Me.imgStatsType2Tab2)
        Me.Controls.Add(Me.imgStatsType1Tab2)
        Me.Controls.Add(Me.imgStats3Tab2)
        Me.Controls.Add(Me.imgStats2Tab2)
        Me.Controls.Add(Me.imgStats1Tab2)
        Me.Controls.Add(Me.imgStatsPostSeasonTab1)
        Me.Controls.Add(Me.imgStatsSeasonTab1)
        Me.Controls.Add(Me.imgStatsPostSeasonTab2)
        Me.Controls.Add(Me.imgStatsSeasonTab2)
        Me.Controls.Add(Me.fraCutWarning)
        Me.Controls.Add(Me.fraRedshirtWarning)
        Me.Controls.Add(Me.butInjury)
        Me.Controls.Add(Me.butRatingsDIS)
        Me.Controls.Add(Me.butStrategyDIS)
        Me.Controls.Add(Me.butTeamStats)
        Me.Controls.Add(Me.butStrategy)
        Me.Controls.Add(Me.butStats)
        Me.Controls.Add(Me.butRatings)
        Me.Controls.Add(Me.butRoster)
        Me.Controls.Add(Me.StatsGrid3)
        Me.Controls.Add(Me.StatsGrid2)
        Me.Controls.Add(Me.StatsGrid1)
        Me.Controls.Add(Me.RatingsGrid)
        Me.Controls.Add(Me.TeamStatsGrid)
        Me.Controls.Add(Me.GeneralGrid)
        Me.Controls.Add(Me.labPressSets)
        Me.Controls.Add(Me.labDefSets)
        Me.Controls.Add(Me.labOffSets)
        ' The twins start on the header: the tab buttons Load moves there later lie above them under Mono.
        Me.imgHeader.Controls.Add(Me.butRoster2)
        Me.imgHeader.Controls.Add(Me.butRatings2)
        Me.imgHeader.Controls.Add(Me.butStats2)
        Me.imgHeader.Controls.Add(Me.butStrategy2)
        Me.imgHeader.Controls.Add(Me.butTeamStats2)
        Me.imgHeader.Controls.Add(Me.butInjury2)
        Me.Controls.Add(Me.fraHelp)
        Me.Controls.Add(Me.picMainInfo)
        Me.Controls.Add(Me.fraTeamInfo)
        Me.Controls.Add(Me.fraDepthChart)
        Me.Controls.Add(Me.fraSubMatrix)
        Me.Controls.Add(Me.fraKey)
        Me.Controls.Add(Me.fraStrategies)
        Me.Controls.Add(Me.fraInjuryReport)
        Me.Controls.Add(Me.imgHeader)
        Me.Name = "frmRoster"
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHelp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatsGrid3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatsGrid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatsGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RatingsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TeamStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GeneralGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMainInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTeamInfo.ResumeLayout(False)
        Me.fraDepthChart.ResumeLayout(False)
        Me.fraSubMatrix.ResumeLayout(False)
        Me.fraInjuryReport.ResumeLayout(False)
        Me.fraCutWarning.ResumeLayout(False)
        Me.fraRedshirtWarning.ResumeLayout(False)
        Me.fraStrategies.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
