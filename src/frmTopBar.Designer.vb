Partial Class frmTopBar
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTopBar))
        Me.butWeb = New System.Windows.Forms.Button()
        Me.imgSmallLogo = New System.Windows.Forms.PictureBox()
        Me.butCredits = New System.Windows.Forms.Button()
        Me.butSound = New System.Windows.Forms.Button()
        Me.picDDSCBLogo = New System.Windows.Forms.PictureBox()
        Me.butMain = New System.Windows.Forms.Button()
        Me.fraMain = New System.Windows.Forms.Panel()
        Me.fraUser = New System.Windows.Forms.Panel()
        Me.butCoachLineage = New System.Windows.Forms.Button()
        Me.butClipboard = New System.Windows.Forms.Button()
        Me.cmbCoaches = New System.Windows.Forms.ComboBox()
        Me.butHelp = New System.Windows.Forms.Button()
        Me.fraMenu = New System.Windows.Forms.Panel()
        Me.butWidgets = New System.Windows.Forms.Button()
        Me.butOptions = New System.Windows.Forms.Button()
        Me.butSave = New System.Windows.Forms.Button()
        Me.butCreate = New System.Windows.Forms.Button()
        Me.butLoad = New System.Windows.Forms.Button()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.labRPI = New System.Windows.Forms.Label()
        Me.labRank = New System.Windows.Forms.Label()
        Me.fraTopBarMenu = New System.Windows.Forms.Panel()
        Me.butTeamStats = New System.Windows.Forms.Button()
        Me.butAssign = New System.Windows.Forms.Button()
        Me.butRecruit = New System.Windows.Forms.Button()
        Me.butTeamHistory = New System.Windows.Forms.Button()
        Me.butSearch = New System.Windows.Forms.Button()
        Me.imgPlaySimDisabled = New System.Windows.Forms.PictureBox()
        Me.imgAdvanceDisabled = New System.Windows.Forms.PictureBox()
        Me.butAlmanac = New System.Windows.Forms.Button()
        Me.butLeaders = New System.Windows.Forms.Button()
        Me.butStandings = New System.Windows.Forms.Button()
        Me.butTeamInfo = New System.Windows.Forms.Button()
        Me.butSchedule = New System.Windows.Forms.Button()
        Me.butRoster = New System.Windows.Forms.Button()
        Me.butStaff = New System.Windows.Forms.Button()
        Me.butOffice = New System.Windows.Forms.Button()
        Me.butPlaySim = New System.Windows.Forms.Button()
        Me.butAction = New System.Windows.Forms.Button()
        Me.labCurrentDate = New System.Windows.Forms.Label()
        Me.butAdvance = New System.Windows.Forms.Button()
        Me.imgBox = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraGameBar = New System.Windows.Forms.Panel()
        Me.labTeam0 = New System.Windows.Forms.Label()
        Me.labScore0 = New System.Windows.Forms.Label()
        Me.imgHomeScore = New System.Windows.Forms.PictureBox()
        Me.labTeam1 = New System.Windows.Forms.Label()
        Me.labScore1 = New System.Windows.Forms.Label()
        Me.imgAwayScore = New System.Windows.Forms.PictureBox()
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox()
        Me.imgAwayLogo = New System.Windows.Forms.PictureBox()
        Me.butRecap = New System.Windows.Forms.PictureBox()
        Me.butGameOptions = New System.Windows.Forms.PictureBox()
        Me.butStrategy = New System.Windows.Forms.PictureBox()
        Me.butPause = New System.Windows.Forms.PictureBox()
        Me.butPlay = New System.Windows.Forms.PictureBox()
        Me.butFast = New System.Windows.Forms.PictureBox()
        Me.butSlow = New System.Windows.Forms.PictureBox()
        Me.labSimSpeed = New System.Windows.Forms.Label()
        Me.labClock = New System.Windows.Forms.Label()
        Me.labQuarter = New System.Windows.Forms.Label()
        Me.labShotClock = New System.Windows.Forms.Label()
        Me.but30Timeout0 = New System.Windows.Forms.Button()
        Me.but30Timeout1 = New System.Windows.Forms.Button()
        Me.labPBP = New System.Windows.Forms.Label()
        Me.butFullTimeout0 = New System.Windows.Forms.Button()
        Me.butYellRef0 = New System.Windows.Forms.Button()
        Me.butWorkRef0 = New System.Windows.Forms.Button()
        Me.butFullTimeout1 = New System.Windows.Forms.Button()
        Me.butYellRef1 = New System.Windows.Forms.Button()
        Me.butWorkRef1 = New System.Windows.Forms.Button()
        Me.imgArrow0 = New System.Windows.Forms.PictureBox()
        Me.imgArrow1 = New System.Windows.Forms.PictureBox()
        Me.labFouls0 = New System.Windows.Forms.Label()
        Me.imgBonus0 = New System.Windows.Forms.PictureBox()
        Me.labFouls1 = New System.Windows.Forms.Label()
        Me.imgBonus1 = New System.Windows.Forms.PictureBox()
        CType(Me.imgSmallLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDDSCBLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMain.SuspendLayout
        Me.fraUser.SuspendLayout
        Me.fraMenu.SuspendLayout
        Me.fraTopBarMenu.SuspendLayout
        CType(Me.imgPlaySimDisabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAdvanceDisabled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraGameBar.SuspendLayout
        CType(Me.imgHomeScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRecap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butGameOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butStrategy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butPause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butPlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butFast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butSlow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrow0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgArrow1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBonus0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBonus1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'butWeb
        '
        Me.butWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butWeb.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butWeb.FlatAppearance.BorderSize = 0
        Me.butWeb.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butWeb.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butWeb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butWeb.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butWeb.ForeColor = System.Drawing.Color.White
        Me.butWeb.Location = New System.Drawing.Point(472, 10)
        Me.butWeb.Name = "butWeb"
        Me.butWeb.Size = New System.Drawing.Size(34, 24)
        Me.butWeb.TabIndex = 105
        Me.butWeb.Text = "Web"
        Me.butWeb.UseVisualStyleBackColor = false
        '
        'imgSmallLogo
        '
        Me.imgSmallLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgSmallLogo.Location = New System.Drawing.Point(564, 12)
        Me.imgSmallLogo.Name = "imgSmallLogo"
        Me.imgSmallLogo.Size = New System.Drawing.Size(51, 51)
        Me.imgSmallLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSmallLogo.TabIndex = 135
        Me.imgSmallLogo.TabStop = false
        '
        'butCredits
        '
        Me.butCredits.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butCredits.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butCredits.FlatAppearance.BorderSize = 0
        Me.butCredits.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butCredits.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butCredits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCredits.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butCredits.ForeColor = System.Drawing.Color.White
        Me.butCredits.Location = New System.Drawing.Point(508, 10)
        Me.butCredits.Name = "butCredits"
        Me.butCredits.Size = New System.Drawing.Size(54, 24)
        Me.butCredits.TabIndex = 106
        Me.butCredits.Text = "Credits"
        Me.butCredits.UseVisualStyleBackColor = false
        '
        'butSound
        '
        Me.butSound.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butSound.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butSound.FlatAppearance.BorderSize = 0
        Me.butSound.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butSound.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butSound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSound.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butSound.ForeColor = System.Drawing.Color.White
        Me.butSound.Location = New System.Drawing.Point(291, 10)
        Me.butSound.Name = "butSound"
        Me.butSound.Size = New System.Drawing.Size(62, 24)
        Me.butSound.TabIndex = 103
        Me.butSound.Text = "Sound On"
        Me.butSound.UseVisualStyleBackColor = false
        '
        'picDDSCBLogo
        '
        Me.picDDSCBLogo.BackgroundImage = CType(resources.GetObject("picDDSCBLogo.BackgroundImage"),System.Drawing.Image)
        Me.picDDSCBLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picDDSCBLogo.Location = New System.Drawing.Point(0, 0)
        Me.picDDSCBLogo.Name = "picDDSCBLogo"
        Me.picDDSCBLogo.Size = New System.Drawing.Size(107, 107)
        Me.picDDSCBLogo.TabIndex = 144
        Me.picDDSCBLogo.TabStop = false
        '
        'butMain
        '
        Me.butMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butMain.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butMain.FlatAppearance.BorderSize = 0
        Me.butMain.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butMain.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butMain.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butMain.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butMain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butMain.Location = New System.Drawing.Point(21, 10)
        Me.butMain.Name = "butMain"
        Me.butMain.Size = New System.Drawing.Size(70, 24)
        Me.butMain.TabIndex = 107
        Me.butMain.Text = "Main Menu"
        Me.butMain.UseVisualStyleBackColor = false
        '
        'fraMain
        '
        Me.fraMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.fraMain.BackColor = System.Drawing.Color.Transparent
        Me.fraMain.BackgroundImage = CType(resources.GetObject("fraMain.BackgroundImage"),System.Drawing.Image)
        Me.fraMain.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraMain.Controls.Add(Me.butMain)
        Me.fraMain.Location = New System.Drawing.Point(903, 0)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Size = New System.Drawing.Size(113, 45)
        Me.fraMain.TabIndex = 143
        '
        'fraUser
        '
        Me.fraUser.BackColor = System.Drawing.Color.Transparent
        Me.fraUser.BackgroundImage = CType(resources.GetObject("fraUser.BackgroundImage"),System.Drawing.Image)
        Me.fraUser.Controls.Add(Me.butCoachLineage)
        Me.fraUser.Controls.Add(Me.butClipboard)
        Me.fraUser.Controls.Add(Me.cmbCoaches)
        Me.fraUser.Location = New System.Drawing.Point(584, 0)
        Me.fraUser.Name = "fraUser"
        Me.fraUser.Size = New System.Drawing.Size(323, 45)
        Me.fraUser.TabIndex = 142
        Me.fraUser.Visible = false
        '
        'butCoachLineage
        '
        Me.butCoachLineage.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butCoachLineage.BackgroundImage = CType(resources.GetObject("butCoachLineage.BackgroundImage"),System.Drawing.Image)
        Me.butCoachLineage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butCoachLineage.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butCoachLineage.FlatAppearance.BorderSize = 0
        Me.butCoachLineage.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butCoachLineage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butCoachLineage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCoachLineage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butCoachLineage.ForeColor = System.Drawing.Color.White
        Me.butCoachLineage.Image = CType(resources.GetObject("butCoachLineage.Image"),System.Drawing.Image)
        Me.butCoachLineage.Location = New System.Drawing.Point(19, 10)
        Me.butCoachLineage.Name = "butCoachLineage"
        Me.butCoachLineage.Size = New System.Drawing.Size(26, 24)
        Me.butCoachLineage.TabIndex = 130
        Me.ToolTip1.SetToolTip(Me.butCoachLineage, "Coach Lineage")
        Me.butCoachLineage.UseVisualStyleBackColor = false
        Me.butCoachLineage.Visible = false
        '
        'butClipboard
        '
        Me.butClipboard.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butClipboard.BackgroundImage = CType(resources.GetObject("butClipboard.BackgroundImage"),System.Drawing.Image)
        Me.butClipboard.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butClipboard.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butClipboard.FlatAppearance.BorderSize = 0
        Me.butClipboard.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butClipboard.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butClipboard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClipboard.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butClipboard.ForeColor = System.Drawing.Color.White
        Me.butClipboard.Image = CType(resources.GetObject("butClipboard.Image"),System.Drawing.Image)
        Me.butClipboard.Location = New System.Drawing.Point(273, 10)
        Me.butClipboard.Name = "butClipboard"
        Me.butClipboard.Size = New System.Drawing.Size(26, 24)
        Me.butClipboard.TabIndex = 125
        Me.ToolTip1.SetToolTip(Me.butClipboard, "Notepad")
        Me.butClipboard.UseVisualStyleBackColor = false
        Me.butClipboard.Visible = false
        '
        'cmbCoaches
        '
        Me.cmbCoaches.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoaches.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cmbCoaches.FormattingEnabled = true
        Me.cmbCoaches.Location = New System.Drawing.Point(51, 11)
        Me.cmbCoaches.Name = "cmbCoaches"
        Me.cmbCoaches.Size = New System.Drawing.Size(216, 22)
        Me.cmbCoaches.TabIndex = 108
        Me.cmbCoaches.Visible = false
        '
        'butHelp
        '
        Me.butHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butHelp.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butHelp.FlatAppearance.BorderSize = 0
        Me.butHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHelp.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butHelp.ForeColor = System.Drawing.Color.White
        Me.butHelp.Location = New System.Drawing.Point(426, 10)
        Me.butHelp.Name = "butHelp"
        Me.butHelp.Size = New System.Drawing.Size(41, 24)
        Me.butHelp.TabIndex = 104
        Me.butHelp.Text = "Help"
        Me.butHelp.UseVisualStyleBackColor = false
        '
        'fraMenu
        '
        Me.fraMenu.BackColor = System.Drawing.Color.Transparent
        Me.fraMenu.BackgroundImage = CType(resources.GetObject("fraMenu.BackgroundImage"),System.Drawing.Image)
        Me.fraMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraMenu.Controls.Add(Me.butWidgets)
        Me.fraMenu.Controls.Add(Me.butCredits)
        Me.fraMenu.Controls.Add(Me.butWeb)
        Me.fraMenu.Controls.Add(Me.butHelp)
        Me.fraMenu.Controls.Add(Me.butSound)
        Me.fraMenu.Controls.Add(Me.butOptions)
        Me.fraMenu.Controls.Add(Me.butSave)
        Me.fraMenu.Controls.Add(Me.butCreate)
        Me.fraMenu.Controls.Add(Me.butLoad)
        Me.fraMenu.Location = New System.Drawing.Point(0, 0)
        Me.fraMenu.Name = "fraMenu"
        Me.fraMenu.Size = New System.Drawing.Size(581, 45)
        Me.fraMenu.TabIndex = 141
        '
        'butWidgets
        '
        Me.butWidgets.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butWidgets.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butWidgets.FlatAppearance.BorderSize = 0
        Me.butWidgets.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butWidgets.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butWidgets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butWidgets.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butWidgets.ForeColor = System.Drawing.Color.White
        Me.butWidgets.Location = New System.Drawing.Point(349, 10)
        Me.butWidgets.Name = "butWidgets"
        Me.butWidgets.Size = New System.Drawing.Size(78, 24)
        Me.butWidgets.TabIndex = 107
        Me.butWidgets.Text = "Widgets On"
        Me.butWidgets.UseVisualStyleBackColor = false
        '
        'butOptions
        '
        Me.butOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butOptions.Enabled = false
        Me.butOptions.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butOptions.FlatAppearance.BorderSize = 0
        Me.butOptions.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butOptions.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butOptions.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOptions.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butOptions.ForeColor = System.Drawing.Color.White
        Me.butOptions.Location = New System.Drawing.Point(237, 10)
        Me.butOptions.Name = "butOptions"
        Me.butOptions.Size = New System.Drawing.Size(54, 24)
        Me.butOptions.TabIndex = 102
        Me.butOptions.Text = "Options"
        Me.butOptions.UseVisualStyleBackColor = false
        '
        'butSave
        '
        Me.butSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butSave.Enabled = false
        Me.butSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butSave.FlatAppearance.BorderSize = 0
        Me.butSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSave.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butSave.ForeColor = System.Drawing.Color.White
        Me.butSave.Location = New System.Drawing.Point(193, 10)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(44, 24)
        Me.butSave.TabIndex = 100
        Me.butSave.Text = "Save"
        Me.butSave.UseVisualStyleBackColor = false
        '
        'butCreate
        '
        Me.butCreate.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butCreate.Enabled = false
        Me.butCreate.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butCreate.FlatAppearance.BorderSize = 0
        Me.butCreate.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butCreate.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butCreate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCreate.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butCreate.ForeColor = System.Drawing.Color.White
        Me.butCreate.Location = New System.Drawing.Point(112, 10)
        Me.butCreate.Name = "butCreate"
        Me.butCreate.Size = New System.Drawing.Size(44, 24)
        Me.butCreate.TabIndex = 99
        Me.butCreate.Text = "New"
        Me.butCreate.UseVisualStyleBackColor = false
        '
        'butLoad
        '
        Me.butLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butLoad.Enabled = false
        Me.butLoad.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butLoad.FlatAppearance.BorderSize = 0
        Me.butLoad.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.butLoad.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butLoad.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butLoad.ForeColor = System.Drawing.Color.White
        Me.butLoad.Location = New System.Drawing.Point(156, 10)
        Me.butLoad.Name = "butLoad"
        Me.butLoad.Size = New System.Drawing.Size(37, 24)
        Me.butLoad.TabIndex = 98
        Me.butLoad.Text = "Load"
        Me.butLoad.UseVisualStyleBackColor = false
        '
        'labRecord
        '
        Me.labRecord.AutoSize = true
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        Me.labRecord.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.labRecord.Location = New System.Drawing.Point(723, 10)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(71, 14)
        Me.labRecord.TabIndex = 136
        Me.labRecord.Text = "(W-L), (W-L)"
        Me.labRecord.Visible = false
        '
        'labRPI
        '
        Me.labRPI.AutoSize = true
        Me.labRPI.BackColor = System.Drawing.Color.Transparent
        Me.labRPI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labRPI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.labRPI.Location = New System.Drawing.Point(844, 10)
        Me.labRPI.Name = "labRPI"
        Me.labRPI.Size = New System.Drawing.Size(13, 14)
        Me.labRPI.TabIndex = 137
        Me.labRPI.Text = "0"
        Me.labRPI.Visible = false
        '
        'labRank
        '
        Me.labRank.AutoSize = true
        Me.labRank.BackColor = System.Drawing.Color.Transparent
        Me.labRank.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labRank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.labRank.Location = New System.Drawing.Point(911, 10)
        Me.labRank.Name = "labRank"
        Me.labRank.Size = New System.Drawing.Size(24, 14)
        Me.labRank.TabIndex = 138
        Me.labRank.Text = "N/R"
        Me.labRank.Visible = false
        '
        'fraTopBarMenu
        '
        Me.fraTopBarMenu.BackgroundImage = CType(resources.GetObject("fraTopBarMenu.BackgroundImage"),System.Drawing.Image)
        Me.fraTopBarMenu.Controls.Add(Me.butTeamStats)
        Me.fraTopBarMenu.Controls.Add(Me.labRank)
        Me.fraTopBarMenu.Controls.Add(Me.labRPI)
        Me.fraTopBarMenu.Controls.Add(Me.labRecord)
        Me.fraTopBarMenu.Controls.Add(Me.imgSmallLogo)
        Me.fraTopBarMenu.Controls.Add(Me.butAssign)
        Me.fraTopBarMenu.Controls.Add(Me.butRecruit)
        Me.fraTopBarMenu.Controls.Add(Me.butTeamHistory)
        Me.fraTopBarMenu.Controls.Add(Me.butSearch)
        Me.fraTopBarMenu.Controls.Add(Me.imgPlaySimDisabled)
        Me.fraTopBarMenu.Controls.Add(Me.imgAdvanceDisabled)
        Me.fraTopBarMenu.Controls.Add(Me.butAlmanac)
        Me.fraTopBarMenu.Controls.Add(Me.butLeaders)
        Me.fraTopBarMenu.Controls.Add(Me.butStandings)
        Me.fraTopBarMenu.Controls.Add(Me.butTeamInfo)
        Me.fraTopBarMenu.Controls.Add(Me.butSchedule)
        Me.fraTopBarMenu.Controls.Add(Me.butRoster)
        Me.fraTopBarMenu.Controls.Add(Me.butStaff)
        Me.fraTopBarMenu.Controls.Add(Me.butOffice)
        Me.fraTopBarMenu.Controls.Add(Me.butPlaySim)
        Me.fraTopBarMenu.Controls.Add(Me.butAction)
        Me.fraTopBarMenu.Controls.Add(Me.labCurrentDate)
        Me.fraTopBarMenu.Controls.Add(Me.butAdvance)
        Me.fraTopBarMenu.Location = New System.Drawing.Point(50, 38)
        Me.fraTopBarMenu.Name = "fraTopBarMenu"
        Me.fraTopBarMenu.Size = New System.Drawing.Size(967, 73)
        Me.fraTopBarMenu.TabIndex = 145
        Me.fraTopBarMenu.Visible = false
        '
        'butTeamStats
        '
        Me.butTeamStats.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butTeamStats.BackgroundImage = CType(resources.GetObject("butTeamStats.BackgroundImage"),System.Drawing.Image)
        Me.butTeamStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butTeamStats.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butTeamStats.FlatAppearance.BorderSize = 0
        Me.butTeamStats.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butTeamStats.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butTeamStats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTeamStats.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butTeamStats.ForeColor = System.Drawing.Color.White
        Me.butTeamStats.Image = CType(resources.GetObject("butTeamStats.Image"),System.Drawing.Image)
        Me.butTeamStats.Location = New System.Drawing.Point(435, 29)
        Me.butTeamStats.Name = "butTeamStats"
        Me.butTeamStats.Size = New System.Drawing.Size(29, 27)
        Me.butTeamStats.TabIndex = 139
        Me.ToolTip1.SetToolTip(Me.butTeamStats, "Association Leaders - Team")
        Me.butTeamStats.UseVisualStyleBackColor = false
        Me.butTeamStats.Visible = false
        '
        'butAssign
        '
        Me.butAssign.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butAssign.BackgroundImage = CType(resources.GetObject("butAssign.BackgroundImage"),System.Drawing.Image)
        Me.butAssign.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAssign.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butAssign.FlatAppearance.BorderSize = 0
        Me.butAssign.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butAssign.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butAssign.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAssign.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butAssign.ForeColor = System.Drawing.Color.White
        Me.butAssign.Image = CType(resources.GetObject("butAssign.Image"),System.Drawing.Image)
        Me.butAssign.Location = New System.Drawing.Point(817, 28)
        Me.butAssign.Name = "butAssign"
        Me.butAssign.Size = New System.Drawing.Size(30, 27)
        Me.butAssign.TabIndex = 132
        Me.ToolTip1.SetToolTip(Me.butAssign, "Assignments")
        Me.butAssign.UseVisualStyleBackColor = false
        Me.butAssign.Visible = false
        '
        'butRecruit
        '
        Me.butRecruit.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butRecruit.BackgroundImage = CType(resources.GetObject("butRecruit.BackgroundImage"),System.Drawing.Image)
        Me.butRecruit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRecruit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butRecruit.FlatAppearance.BorderSize = 0
        Me.butRecruit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butRecruit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butRecruit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRecruit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butRecruit.ForeColor = System.Drawing.Color.White
        Me.butRecruit.Image = CType(resources.GetObject("butRecruit.Image"),System.Drawing.Image)
        Me.butRecruit.Location = New System.Drawing.Point(782, 28)
        Me.butRecruit.Name = "butRecruit"
        Me.butRecruit.Size = New System.Drawing.Size(30, 27)
        Me.butRecruit.TabIndex = 131
        Me.ToolTip1.SetToolTip(Me.butRecruit, "Recruiting")
        Me.butRecruit.UseVisualStyleBackColor = false
        Me.butRecruit.Visible = false
        '
        'butTeamHistory
        '
        Me.butTeamHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butTeamHistory.BackgroundImage = CType(resources.GetObject("butTeamHistory.BackgroundImage"),System.Drawing.Image)
        Me.butTeamHistory.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butTeamHistory.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butTeamHistory.FlatAppearance.BorderSize = 0
        Me.butTeamHistory.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butTeamHistory.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butTeamHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTeamHistory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butTeamHistory.ForeColor = System.Drawing.Color.White
        Me.butTeamHistory.Image = CType(resources.GetObject("butTeamHistory.Image"),System.Drawing.Image)
        Me.butTeamHistory.Location = New System.Drawing.Point(852, 28)
        Me.butTeamHistory.Name = "butTeamHistory"
        Me.butTeamHistory.Size = New System.Drawing.Size(30, 27)
        Me.butTeamHistory.TabIndex = 129
        Me.ToolTip1.SetToolTip(Me.butTeamHistory, "Team History")
        Me.butTeamHistory.UseVisualStyleBackColor = false
        Me.butTeamHistory.Visible = false
        '
        'butSearch
        '
        Me.butSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butSearch.BackgroundImage = CType(resources.GetObject("butSearch.BackgroundImage"),System.Drawing.Image)
        Me.butSearch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butSearch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butSearch.FlatAppearance.BorderSize = 0
        Me.butSearch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butSearch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butSearch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSearch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butSearch.ForeColor = System.Drawing.Color.White
        Me.butSearch.Image = CType(resources.GetObject("butSearch.Image"),System.Drawing.Image)
        Me.butSearch.Location = New System.Drawing.Point(503, 29)
        Me.butSearch.Name = "butSearch"
        Me.butSearch.Size = New System.Drawing.Size(29, 27)
        Me.butSearch.TabIndex = 122
        Me.ToolTip1.SetToolTip(Me.butSearch, "Search")
        Me.butSearch.UseVisualStyleBackColor = false
        Me.butSearch.Visible = false
        '
        'imgPlaySimDisabled
        '
        Me.imgPlaySimDisabled.BackColor = System.Drawing.Color.Transparent
        Me.imgPlaySimDisabled.Image = CType(resources.GetObject("imgPlaySimDisabled.Image"),System.Drawing.Image)
        Me.imgPlaySimDisabled.Location = New System.Drawing.Point(291, 28)
        Me.imgPlaySimDisabled.Name = "imgPlaySimDisabled"
        Me.imgPlaySimDisabled.Size = New System.Drawing.Size(29, 27)
        Me.imgPlaySimDisabled.TabIndex = 128
        Me.imgPlaySimDisabled.TabStop = false
        Me.imgPlaySimDisabled.Visible = false
        '
        'imgAdvanceDisabled
        '
        Me.imgAdvanceDisabled.BackColor = System.Drawing.Color.Transparent
        Me.imgAdvanceDisabled.Image = CType(resources.GetObject("imgAdvanceDisabled.Image"),System.Drawing.Image)
        Me.imgAdvanceDisabled.Location = New System.Drawing.Point(114, 32)
        Me.imgAdvanceDisabled.Name = "imgAdvanceDisabled"
        Me.imgAdvanceDisabled.Size = New System.Drawing.Size(29, 21)
        Me.imgAdvanceDisabled.TabIndex = 127
        Me.imgAdvanceDisabled.TabStop = false
        Me.imgAdvanceDisabled.Visible = false
        '
        'butAlmanac
        '
        Me.butAlmanac.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butAlmanac.BackgroundImage = CType(resources.GetObject("butAlmanac.BackgroundImage"),System.Drawing.Image)
        Me.butAlmanac.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAlmanac.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butAlmanac.FlatAppearance.BorderSize = 0
        Me.butAlmanac.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butAlmanac.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butAlmanac.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAlmanac.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butAlmanac.ForeColor = System.Drawing.Color.White
        Me.butAlmanac.Image = CType(resources.GetObject("butAlmanac.Image"),System.Drawing.Image)
        Me.butAlmanac.Location = New System.Drawing.Point(469, 28)
        Me.butAlmanac.Name = "butAlmanac"
        Me.butAlmanac.Size = New System.Drawing.Size(29, 27)
        Me.butAlmanac.TabIndex = 121
        Me.ToolTip1.SetToolTip(Me.butAlmanac, "Almanac")
        Me.butAlmanac.UseVisualStyleBackColor = false
        Me.butAlmanac.Visible = false
        '
        'butLeaders
        '
        Me.butLeaders.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butLeaders.BackgroundImage = CType(resources.GetObject("butLeaders.BackgroundImage"),System.Drawing.Image)
        Me.butLeaders.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butLeaders.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butLeaders.FlatAppearance.BorderSize = 0
        Me.butLeaders.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butLeaders.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butLeaders.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butLeaders.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butLeaders.ForeColor = System.Drawing.Color.White
        Me.butLeaders.Image = CType(resources.GetObject("butLeaders.Image"),System.Drawing.Image)
        Me.butLeaders.Location = New System.Drawing.Point(401, 29)
        Me.butLeaders.Name = "butLeaders"
        Me.butLeaders.Size = New System.Drawing.Size(29, 27)
        Me.butLeaders.TabIndex = 119
        Me.ToolTip1.SetToolTip(Me.butLeaders, "Assn. Leaders - Indiv.")
        Me.butLeaders.UseVisualStyleBackColor = false
        Me.butLeaders.Visible = false
        '
        'butStandings
        '
        Me.butStandings.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butStandings.BackgroundImage = CType(resources.GetObject("butStandings.BackgroundImage"),System.Drawing.Image)
        Me.butStandings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butStandings.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butStandings.FlatAppearance.BorderSize = 0
        Me.butStandings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butStandings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butStandings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butStandings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butStandings.ForeColor = System.Drawing.Color.White
        Me.butStandings.Image = CType(resources.GetObject("butStandings.Image"),System.Drawing.Image)
        Me.butStandings.Location = New System.Drawing.Point(362, 29)
        Me.butStandings.Name = "butStandings"
        Me.butStandings.Size = New System.Drawing.Size(34, 27)
        Me.butStandings.TabIndex = 118
        Me.ToolTip1.SetToolTip(Me.butStandings, "Standings")
        Me.butStandings.UseVisualStyleBackColor = false
        Me.butStandings.Visible = false
        '
        'butTeamInfo
        '
        Me.butTeamInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butTeamInfo.BackgroundImage = CType(resources.GetObject("butTeamInfo.BackgroundImage"),System.Drawing.Image)
        Me.butTeamInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butTeamInfo.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butTeamInfo.FlatAppearance.BorderSize = 0
        Me.butTeamInfo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butTeamInfo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butTeamInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTeamInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butTeamInfo.ForeColor = System.Drawing.Color.White
        Me.butTeamInfo.Image = CType(resources.GetObject("butTeamInfo.Image"),System.Drawing.Image)
        Me.butTeamInfo.Location = New System.Drawing.Point(747, 28)
        Me.butTeamInfo.Name = "butTeamInfo"
        Me.butTeamInfo.Size = New System.Drawing.Size(30, 27)
        Me.butTeamInfo.TabIndex = 117
        Me.ToolTip1.SetToolTip(Me.butTeamInfo, "Team Info")
        Me.butTeamInfo.UseVisualStyleBackColor = false
        Me.butTeamInfo.Visible = false
        '
        'butSchedule
        '
        Me.butSchedule.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butSchedule.BackgroundImage = CType(resources.GetObject("butSchedule.BackgroundImage"),System.Drawing.Image)
        Me.butSchedule.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butSchedule.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butSchedule.FlatAppearance.BorderSize = 0
        Me.butSchedule.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butSchedule.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butSchedule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSchedule.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butSchedule.ForeColor = System.Drawing.Color.White
        Me.butSchedule.Image = CType(resources.GetObject("butSchedule.Image"),System.Drawing.Image)
        Me.butSchedule.Location = New System.Drawing.Point(712, 28)
        Me.butSchedule.Name = "butSchedule"
        Me.butSchedule.Size = New System.Drawing.Size(30, 27)
        Me.butSchedule.TabIndex = 116
        Me.ToolTip1.SetToolTip(Me.butSchedule, "Schedule")
        Me.butSchedule.UseVisualStyleBackColor = false
        Me.butSchedule.Visible = false
        '
        'butRoster
        '
        Me.butRoster.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butRoster.BackgroundImage = CType(resources.GetObject("butRoster.BackgroundImage"),System.Drawing.Image)
        Me.butRoster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRoster.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butRoster.FlatAppearance.BorderSize = 0
        Me.butRoster.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butRoster.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butRoster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRoster.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butRoster.ForeColor = System.Drawing.Color.White
        Me.butRoster.Image = CType(resources.GetObject("butRoster.Image"),System.Drawing.Image)
        Me.butRoster.Location = New System.Drawing.Point(677, 28)
        Me.butRoster.Name = "butRoster"
        Me.butRoster.Size = New System.Drawing.Size(30, 27)
        Me.butRoster.TabIndex = 115
        Me.ToolTip1.SetToolTip(Me.butRoster, "Roster")
        Me.butRoster.UseVisualStyleBackColor = false
        Me.butRoster.Visible = false
        '
        'butStaff
        '
        Me.butStaff.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butStaff.BackgroundImage = CType(resources.GetObject("butStaff.BackgroundImage"),System.Drawing.Image)
        Me.butStaff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butStaff.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butStaff.FlatAppearance.BorderSize = 0
        Me.butStaff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butStaff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butStaff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butStaff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butStaff.ForeColor = System.Drawing.Color.White
        Me.butStaff.Image = CType(resources.GetObject("butStaff.Image"),System.Drawing.Image)
        Me.butStaff.Location = New System.Drawing.Point(642, 28)
        Me.butStaff.Name = "butStaff"
        Me.butStaff.Size = New System.Drawing.Size(30, 27)
        Me.butStaff.TabIndex = 114
        Me.ToolTip1.SetToolTip(Me.butStaff, "Staff")
        Me.butStaff.UseVisualStyleBackColor = false
        Me.butStaff.Visible = false
        '
        'butOffice
        '
        Me.butOffice.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butOffice.BackgroundImage = CType(resources.GetObject("butOffice.BackgroundImage"),System.Drawing.Image)
        Me.butOffice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butOffice.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butOffice.FlatAppearance.BorderSize = 0
        Me.butOffice.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butOffice.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butOffice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOffice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butOffice.ForeColor = System.Drawing.Color.White
        Me.butOffice.Image = CType(resources.GetObject("butOffice.Image"),System.Drawing.Image)
        Me.butOffice.Location = New System.Drawing.Point(328, 28)
        Me.butOffice.Name = "butOffice"
        Me.butOffice.Size = New System.Drawing.Size(29, 27)
        Me.butOffice.TabIndex = 113
        Me.ToolTip1.SetToolTip(Me.butOffice, "Home")
        Me.butOffice.UseVisualStyleBackColor = false
        Me.butOffice.Visible = false
        '
        'butPlaySim
        '
        Me.butPlaySim.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butPlaySim.BackgroundImage = CType(resources.GetObject("butPlaySim.BackgroundImage"),System.Drawing.Image)
        Me.butPlaySim.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butPlaySim.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butPlaySim.FlatAppearance.BorderSize = 0
        Me.butPlaySim.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butPlaySim.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butPlaySim.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPlaySim.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butPlaySim.ForeColor = System.Drawing.Color.White
        Me.butPlaySim.Image = CType(resources.GetObject("butPlaySim.Image"),System.Drawing.Image)
        Me.butPlaySim.Location = New System.Drawing.Point(291, 28)
        Me.butPlaySim.Name = "butPlaySim"
        Me.butPlaySim.Size = New System.Drawing.Size(29, 27)
        Me.butPlaySim.TabIndex = 112
        Me.ToolTip1.SetToolTip(Me.butPlaySim, "Play/Sim Games")
        Me.butPlaySim.UseVisualStyleBackColor = false
        Me.butPlaySim.Visible = false
        '
        'butAction
        '
        Me.butAction.Enabled = false
        Me.butAction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butAction.Location = New System.Drawing.Point(149, 29)
        Me.butAction.Name = "butAction"
        Me.butAction.Size = New System.Drawing.Size(126, 26)
        Me.butAction.TabIndex = 111
        Me.butAction.UseVisualStyleBackColor = true
        Me.butAction.Visible = false
        '
        'labCurrentDate
        '
        Me.labCurrentDate.AutoSize = true
        Me.labCurrentDate.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labCurrentDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5,Byte),Integer), CType(CType(152,Byte),Integer), CType(CType(247,Byte),Integer))
        Me.labCurrentDate.Location = New System.Drawing.Point(112, 10)
        Me.labCurrentDate.Name = "labCurrentDate"
        Me.labCurrentDate.Size = New System.Drawing.Size(73, 14)
        Me.labCurrentDate.TabIndex = 110
        Me.labCurrentDate.Text = "mm/dd/yyyy"
        Me.labCurrentDate.Visible = false
        '
        'butAdvance
        '
        Me.butAdvance.BackColor = System.Drawing.Color.FromArgb(CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer), CType(CType(35,Byte),Integer))
        Me.butAdvance.BackgroundImage = CType(resources.GetObject("butAdvance.BackgroundImage"),System.Drawing.Image)
        Me.butAdvance.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAdvance.Enabled = false
        Me.butAdvance.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer), CType(CType(62,Byte),Integer))
        Me.butAdvance.FlatAppearance.BorderSize = 0
        Me.butAdvance.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(155,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.butAdvance.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer), CType(CType(69,Byte),Integer))
        Me.butAdvance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAdvance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.butAdvance.ForeColor = System.Drawing.Color.White
        Me.butAdvance.Image = CType(resources.GetObject("butAdvance.Image"),System.Drawing.Image)
        Me.butAdvance.Location = New System.Drawing.Point(114, 32)
        Me.butAdvance.Name = "butAdvance"
        Me.butAdvance.Size = New System.Drawing.Size(29, 21)
        Me.butAdvance.TabIndex = 109
        Me.ToolTip1.SetToolTip(Me.butAdvance, "Advance")
        Me.butAdvance.UseVisualStyleBackColor = false
        Me.butAdvance.Visible = false
        '
        'imgBox
        '
        Me.imgBox.BackColor = System.Drawing.Color.Transparent
        Me.imgBox.Location = New System.Drawing.Point(10, 80)
        Me.imgBox.Name = "imgBox"
        Me.imgBox.Size = New System.Drawing.Size(27, 23)
        Me.imgBox.TabIndex = 140
        Me.imgBox.TabStop = false
        Me.imgBox.Visible = false
        '
        'fraGameBar
        '
        Me.fraGameBar.BackgroundImage = CType(resources.GetObject("fraGameBar.BackgroundImage"),System.Drawing.Image)
        Me.fraGameBar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraGameBar.Controls.Add(Me.labTeam0)
        Me.fraGameBar.Controls.Add(Me.labScore0)
        Me.fraGameBar.Controls.Add(Me.imgHomeScore)
        Me.fraGameBar.Controls.Add(Me.labTeam1)
        Me.fraGameBar.Controls.Add(Me.labScore1)
        Me.fraGameBar.Controls.Add(Me.imgAwayScore)
        Me.fraGameBar.Controls.Add(Me.imgHomeLogo)
        Me.fraGameBar.Controls.Add(Me.imgAwayLogo)
        Me.fraGameBar.Controls.Add(Me.butRecap)
        Me.fraGameBar.Controls.Add(Me.butGameOptions)
        Me.fraGameBar.Controls.Add(Me.butStrategy)
        Me.fraGameBar.Controls.Add(Me.butPause)
        Me.fraGameBar.Controls.Add(Me.butPlay)
        Me.fraGameBar.Controls.Add(Me.butFast)
        Me.fraGameBar.Controls.Add(Me.butSlow)
        Me.fraGameBar.Controls.Add(Me.labSimSpeed)
        Me.fraGameBar.Controls.Add(Me.labClock)
        Me.fraGameBar.Controls.Add(Me.labQuarter)
        Me.fraGameBar.Controls.Add(Me.labShotClock)
        Me.fraGameBar.Controls.Add(Me.but30Timeout0)
        Me.fraGameBar.Controls.Add(Me.but30Timeout1)
        Me.fraGameBar.Controls.Add(Me.labPBP)
        Me.fraGameBar.Controls.Add(Me.butFullTimeout0)
        Me.fraGameBar.Controls.Add(Me.butYellRef0)
        Me.fraGameBar.Controls.Add(Me.butWorkRef0)
        Me.fraGameBar.Controls.Add(Me.butFullTimeout1)
        Me.fraGameBar.Controls.Add(Me.butYellRef1)
        Me.fraGameBar.Controls.Add(Me.butWorkRef1)
        Me.fraGameBar.Controls.Add(Me.imgArrow0)
        Me.fraGameBar.Controls.Add(Me.imgArrow1)
        Me.fraGameBar.Controls.Add(Me.labFouls0)
        Me.fraGameBar.Controls.Add(Me.imgBonus0)
        Me.fraGameBar.Controls.Add(Me.labFouls1)
        Me.fraGameBar.Controls.Add(Me.imgBonus1)
        Me.fraGameBar.Location = New System.Drawing.Point(0, 0)
        Me.fraGameBar.Name = "fraGameBar"
        Me.fraGameBar.Size = New System.Drawing.Size(1014, 107)
        Me.fraGameBar.TabIndex = 146
        Me.fraGameBar.Visible = false
        '
        'labTeam0
        '
        Me.labTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labTeam0.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labTeam0.ForeColor = System.Drawing.Color.White
        Me.labTeam0.Location = New System.Drawing.Point(441, 11)
        Me.labTeam0.Name = "labTeam0"
        Me.labTeam0.Size = New System.Drawing.Size(94, 28)
        Me.labTeam0.TabIndex = 361
        Me.labTeam0.Text = "HOM"
        Me.labTeam0.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labScore0
        '
        Me.labScore0.BackColor = System.Drawing.Color.Transparent
        Me.labScore0.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labScore0.ForeColor = System.Drawing.Color.White
        Me.labScore0.Location = New System.Drawing.Point(535, 11)
        Me.labScore0.Name = "labScore0"
        Me.labScore0.Size = New System.Drawing.Size(36, 28)
        Me.labScore0.TabIndex = 362
        Me.labScore0.Text = "100"
        Me.labScore0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgHomeScore
        '
        Me.imgHomeScore.BackColor = System.Drawing.Color.Teal
        Me.imgHomeScore.BackgroundImage = CType(resources.GetObject("imgHomeScore.BackgroundImage"),System.Drawing.Image)
        Me.imgHomeScore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHomeScore.Location = New System.Drawing.Point(441, 11)
        Me.imgHomeScore.Name = "imgHomeScore"
        Me.imgHomeScore.Size = New System.Drawing.Size(130, 28)
        Me.imgHomeScore.TabIndex = 776
        Me.imgHomeScore.TabStop = false
        '
        'labTeam1
        '
        Me.labTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labTeam1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labTeam1.ForeColor = System.Drawing.Color.White
        Me.labTeam1.Location = New System.Drawing.Point(301, 11)
        Me.labTeam1.Name = "labTeam1"
        Me.labTeam1.Size = New System.Drawing.Size(94, 28)
        Me.labTeam1.TabIndex = 359
        Me.labTeam1.Text = "AWA"
        Me.labTeam1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labScore1
        '
        Me.labScore1.BackColor = System.Drawing.Color.Transparent
        Me.labScore1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labScore1.ForeColor = System.Drawing.Color.White
        Me.labScore1.Location = New System.Drawing.Point(395, 11)
        Me.labScore1.Name = "labScore1"
        Me.labScore1.Size = New System.Drawing.Size(36, 28)
        Me.labScore1.TabIndex = 361
        Me.labScore1.Text = "100"
        Me.labScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgAwayScore
        '
        Me.imgAwayScore.BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.imgAwayScore.BackgroundImage = CType(resources.GetObject("imgAwayScore.BackgroundImage"),System.Drawing.Image)
        Me.imgAwayScore.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgAwayScore.Location = New System.Drawing.Point(301, 11)
        Me.imgAwayScore.Name = "imgAwayScore"
        Me.imgAwayScore.Size = New System.Drawing.Size(130, 28)
        Me.imgAwayScore.TabIndex = 775
        Me.imgAwayScore.TabStop = false
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.Location = New System.Drawing.Point(734, 0)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(107, 107)
        Me.imgHomeLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgHomeLogo.TabIndex = 374
        Me.imgHomeLogo.TabStop = false
        '
        'imgAwayLogo
        '
        Me.imgAwayLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo.Location = New System.Drawing.Point(173, 0)
        Me.imgAwayLogo.Name = "imgAwayLogo"
        Me.imgAwayLogo.Size = New System.Drawing.Size(107, 107)
        Me.imgAwayLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgAwayLogo.TabIndex = 373
        Me.imgAwayLogo.TabStop = false
        '
        'butRecap
        '
        Me.butRecap.BackColor = System.Drawing.Color.Transparent
        Me.butRecap.Image = CType(resources.GetObject("butRecap.Image"),System.Drawing.Image)
        Me.butRecap.Location = New System.Drawing.Point(644, 46)
        Me.butRecap.Name = "butRecap"
        Me.butRecap.Size = New System.Drawing.Size(15, 18)
        Me.butRecap.TabIndex = 372
        Me.butRecap.TabStop = false
        '
        'butGameOptions
        '
        Me.butGameOptions.BackColor = System.Drawing.Color.Transparent
        Me.butGameOptions.Image = CType(resources.GetObject("butGameOptions.Image"),System.Drawing.Image)
        Me.butGameOptions.Location = New System.Drawing.Point(602, 47)
        Me.butGameOptions.Name = "butGameOptions"
        Me.butGameOptions.Size = New System.Drawing.Size(18, 16)
        Me.butGameOptions.TabIndex = 371
        Me.butGameOptions.TabStop = false
        '
        'butStrategy
        '
        Me.butStrategy.BackColor = System.Drawing.Color.Transparent
        Me.butStrategy.Image = CType(resources.GetObject("butStrategy.Image"),System.Drawing.Image)
        Me.butStrategy.Location = New System.Drawing.Point(559, 45)
        Me.butStrategy.Name = "butStrategy"
        Me.butStrategy.Size = New System.Drawing.Size(15, 19)
        Me.butStrategy.TabIndex = 370
        Me.butStrategy.TabStop = false
        '
        'butPause
        '
        Me.butPause.BackColor = System.Drawing.Color.Transparent
        Me.butPause.Image = CType(resources.GetObject("butPause.Image"),System.Drawing.Image)
        Me.butPause.Location = New System.Drawing.Point(523, 49)
        Me.butPause.Name = "butPause"
        Me.butPause.Size = New System.Drawing.Size(8, 13)
        Me.butPause.TabIndex = 369
        Me.butPause.TabStop = false
        '
        'butPlay
        '
        Me.butPlay.BackColor = System.Drawing.Color.Transparent
        Me.butPlay.Image = CType(resources.GetObject("butPlay.Image"),System.Drawing.Image)
        Me.butPlay.Location = New System.Drawing.Point(480, 49)
        Me.butPlay.Name = "butPlay"
        Me.butPlay.Size = New System.Drawing.Size(14, 13)
        Me.butPlay.TabIndex = 368
        Me.butPlay.TabStop = false
        '
        'butFast
        '
        Me.butFast.BackColor = System.Drawing.Color.Transparent
        Me.butFast.Image = CType(resources.GetObject("butFast.Image"),System.Drawing.Image)
        Me.butFast.Location = New System.Drawing.Point(431, 49)
        Me.butFast.Name = "butFast"
        Me.butFast.Size = New System.Drawing.Size(9, 14)
        Me.butFast.TabIndex = 367
        Me.butFast.TabStop = false
        '
        'butSlow
        '
        Me.butSlow.BackColor = System.Drawing.Color.Transparent
        Me.butSlow.Image = CType(resources.GetObject("butSlow.Image"),System.Drawing.Image)
        Me.butSlow.Location = New System.Drawing.Point(391, 49)
        Me.butSlow.Name = "butSlow"
        Me.butSlow.Size = New System.Drawing.Size(9, 14)
        Me.butSlow.TabIndex = 366
        Me.butSlow.TabStop = false
        '
        'labSimSpeed
        '
        Me.labSimSpeed.AutoSize = true
        Me.labSimSpeed.BackColor = System.Drawing.Color.Transparent
        Me.labSimSpeed.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labSimSpeed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(1,Byte),Integer))
        Me.labSimSpeed.Location = New System.Drawing.Point(408, 46)
        Me.labSimSpeed.Name = "labSimSpeed"
        Me.labSimSpeed.Size = New System.Drawing.Size(16, 18)
        Me.labSimSpeed.TabIndex = 365
        Me.labSimSpeed.Text = "5"
        '
        'labClock
        '
        Me.labClock.AutoSize = true
        Me.labClock.BackColor = System.Drawing.Color.Transparent
        Me.labClock.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labClock.ForeColor = System.Drawing.Color.Black
        Me.labClock.Location = New System.Drawing.Point(613, 14)
        Me.labClock.Name = "labClock"
        Me.labClock.Size = New System.Drawing.Size(61, 22)
        Me.labClock.TabIndex = 357
        Me.labClock.Text = "12:00"
        '
        'labQuarter
        '
        Me.labQuarter.AutoSize = true
        Me.labQuarter.BackColor = System.Drawing.Color.Transparent
        Me.labQuarter.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labQuarter.ForeColor = System.Drawing.Color.Black
        Me.labQuarter.Location = New System.Drawing.Point(586, 14)
        Me.labQuarter.Name = "labQuarter"
        Me.labQuarter.Size = New System.Drawing.Size(21, 22)
        Me.labQuarter.TabIndex = 356
        Me.labQuarter.Text = "1"
        '
        'labShotClock
        '
        Me.labShotClock.AutoSize = true
        Me.labShotClock.BackColor = System.Drawing.Color.Transparent
        Me.labShotClock.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labShotClock.ForeColor = System.Drawing.Color.White
        Me.labShotClock.Location = New System.Drawing.Point(680, 14)
        Me.labShotClock.Name = "labShotClock"
        Me.labShotClock.Size = New System.Drawing.Size(32, 22)
        Me.labShotClock.TabIndex = 355
        Me.labShotClock.Text = "24"
        '
        'but30Timeout0
        '
        Me.but30Timeout0.FlatAppearance.BorderSize = 0
        Me.but30Timeout0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but30Timeout0.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.but30Timeout0.Location = New System.Drawing.Point(927, 80)
        Me.but30Timeout0.Name = "but30Timeout0"
        Me.but30Timeout0.Size = New System.Drawing.Size(77, 25)
        Me.but30Timeout0.TabIndex = 354
        Me.but30Timeout0.Text = "Timeout (6)"
        Me.but30Timeout0.UseVisualStyleBackColor = true
        '
        'but30Timeout1
        '
        Me.but30Timeout1.FlatAppearance.BorderSize = 0
        Me.but30Timeout1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.but30Timeout1.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.but30Timeout1.Location = New System.Drawing.Point(9, 80)
        Me.but30Timeout1.Name = "but30Timeout1"
        Me.but30Timeout1.Size = New System.Drawing.Size(77, 25)
        Me.but30Timeout1.TabIndex = 353
        Me.but30Timeout1.Text = "Timeout-30 (6)"
        Me.but30Timeout1.UseVisualStyleBackColor = true
        '
        'labPBP
        '
        Me.labPBP.BackColor = System.Drawing.Color.Transparent
        Me.labPBP.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labPBP.ForeColor = System.Drawing.Color.White
        Me.labPBP.Location = New System.Drawing.Point(291, 77)
        Me.labPBP.Name = "labPBP"
        Me.labPBP.Size = New System.Drawing.Size(430, 20)
        Me.labPBP.TabIndex = 352
        Me.labPBP.Text = "PBP"
        Me.labPBP.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butFullTimeout0
        '
        Me.butFullTimeout0.FlatAppearance.BorderSize = 0
        Me.butFullTimeout0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFullTimeout0.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.butFullTimeout0.Location = New System.Drawing.Point(928, 54)
        Me.butFullTimeout0.Name = "butFullTimeout0"
        Me.butFullTimeout0.Size = New System.Drawing.Size(77, 25)
        Me.butFullTimeout0.TabIndex = 351
        Me.butFullTimeout0.Text = "Timeout (6)"
        Me.butFullTimeout0.UseVisualStyleBackColor = true
        '
        'butYellRef0
        '
        Me.butYellRef0.FlatAppearance.BorderSize = 0
        Me.butYellRef0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butYellRef0.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.butYellRef0.Location = New System.Drawing.Point(928, 28)
        Me.butYellRef0.Name = "butYellRef0"
        Me.butYellRef0.Size = New System.Drawing.Size(77, 25)
        Me.butYellRef0.TabIndex = 350
        Me.butYellRef0.Text = "Yell at Ref"
        Me.butYellRef0.UseVisualStyleBackColor = true
        '
        'butWorkRef0
        '
        Me.butWorkRef0.FlatAppearance.BorderSize = 0
        Me.butWorkRef0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butWorkRef0.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.butWorkRef0.Location = New System.Drawing.Point(928, 2)
        Me.butWorkRef0.Name = "butWorkRef0"
        Me.butWorkRef0.Size = New System.Drawing.Size(77, 25)
        Me.butWorkRef0.TabIndex = 349
        Me.butWorkRef0.Text = "Work Ref"
        Me.butWorkRef0.UseVisualStyleBackColor = true
        '
        'butFullTimeout1
        '
        Me.butFullTimeout1.FlatAppearance.BorderSize = 0
        Me.butFullTimeout1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFullTimeout1.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.butFullTimeout1.Location = New System.Drawing.Point(9, 54)
        Me.butFullTimeout1.Name = "butFullTimeout1"
        Me.butFullTimeout1.Size = New System.Drawing.Size(77, 25)
        Me.butFullTimeout1.TabIndex = 348
        Me.butFullTimeout1.Text = "Timeout-F (6)"
        Me.butFullTimeout1.UseVisualStyleBackColor = true
        '
        'butYellRef1
        '
        Me.butYellRef1.FlatAppearance.BorderSize = 0
        Me.butYellRef1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butYellRef1.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.butYellRef1.Location = New System.Drawing.Point(9, 28)
        Me.butYellRef1.Name = "butYellRef1"
        Me.butYellRef1.Size = New System.Drawing.Size(77, 25)
        Me.butYellRef1.TabIndex = 347
        Me.butYellRef1.Text = "Yell at Ref"
        Me.butYellRef1.UseVisualStyleBackColor = true
        '
        'butWorkRef1
        '
        Me.butWorkRef1.FlatAppearance.BorderSize = 0
        Me.butWorkRef1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butWorkRef1.Font = New System.Drawing.Font("Arial", 7!, System.Drawing.FontStyle.Bold)
        Me.butWorkRef1.Location = New System.Drawing.Point(9, 2)
        Me.butWorkRef1.Name = "butWorkRef1"
        Me.butWorkRef1.Size = New System.Drawing.Size(77, 25)
        Me.butWorkRef1.TabIndex = 346
        Me.butWorkRef1.Text = "Work Ref"
        Me.butWorkRef1.UseVisualStyleBackColor = true
        '
        'imgArrow0
        '
        Me.imgArrow0.BackColor = System.Drawing.Color.Transparent
        Me.imgArrow0.Image = CType(resources.GetObject("imgArrow0.Image"),System.Drawing.Image)
        Me.imgArrow0.Location = New System.Drawing.Point(857, 68)
        Me.imgArrow0.Name = "imgArrow0"
        Me.imgArrow0.Size = New System.Drawing.Size(64, 21)
        Me.imgArrow0.TabIndex = 345
        Me.imgArrow0.TabStop = false
        Me.imgArrow0.Visible = false
        '
        'imgArrow1
        '
        Me.imgArrow1.BackColor = System.Drawing.Color.Transparent
        Me.imgArrow1.Image = CType(resources.GetObject("imgArrow1.Image"),System.Drawing.Image)
        Me.imgArrow1.Location = New System.Drawing.Point(95, 68)
        Me.imgArrow1.Name = "imgArrow1"
        Me.imgArrow1.Size = New System.Drawing.Size(64, 21)
        Me.imgArrow1.TabIndex = 344
        Me.imgArrow1.TabStop = false
        Me.imgArrow1.Visible = false
        '
        'labFouls0
        '
        Me.labFouls0.AutoSize = true
        Me.labFouls0.BackColor = System.Drawing.Color.Transparent
        Me.labFouls0.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labFouls0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(1,Byte),Integer))
        Me.labFouls0.Location = New System.Drawing.Point(906, 43)
        Me.labFouls0.Name = "labFouls0"
        Me.labFouls0.Size = New System.Drawing.Size(16, 18)
        Me.labFouls0.TabIndex = 343
        Me.labFouls0.Text = "0"
        '
        'imgBonus0
        '
        Me.imgBonus0.BackColor = System.Drawing.Color.Transparent
        Me.imgBonus0.Image = CType(resources.GetObject("imgBonus0.Image"),System.Drawing.Image)
        Me.imgBonus0.Location = New System.Drawing.Point(907, 19)
        Me.imgBonus0.Name = "imgBonus0"
        Me.imgBonus0.Size = New System.Drawing.Size(15, 15)
        Me.imgBonus0.TabIndex = 342
        Me.imgBonus0.TabStop = false
        '
        'labFouls1
        '
        Me.labFouls1.AutoSize = true
        Me.labFouls1.BackColor = System.Drawing.Color.Transparent
        Me.labFouls1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.labFouls1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(1,Byte),Integer))
        Me.labFouls1.Location = New System.Drawing.Point(149, 43)
        Me.labFouls1.Name = "labFouls1"
        Me.labFouls1.Size = New System.Drawing.Size(16, 18)
        Me.labFouls1.TabIndex = 341
        Me.labFouls1.Text = "0"
        '
        'imgBonus1
        '
        Me.imgBonus1.BackColor = System.Drawing.Color.Transparent
        Me.imgBonus1.Image = CType(resources.GetObject("imgBonus1.Image"),System.Drawing.Image)
        Me.imgBonus1.Location = New System.Drawing.Point(150, 19)
        Me.imgBonus1.Name = "imgBonus1"
        Me.imgBonus1.Size = New System.Drawing.Size(15, 15)
        Me.imgBonus1.TabIndex = 340
        Me.imgBonus1.TabStop = false
        '
        'frmTopBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14,Byte),Integer), CType(CType(14,Byte),Integer), CType(CType(14,Byte),Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"),System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 107)
        Me.Controls.Add(Me.fraGameBar)
        Me.Controls.Add(Me.picDDSCBLogo)
        Me.Controls.Add(Me.fraMain)
        Me.Controls.Add(Me.fraUser)
        Me.Controls.Add(Me.fraMenu)
        Me.Controls.Add(Me.fraTopBarMenu)
        Me.Controls.Add(Me.imgBox)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmTopBar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgSmallLogo, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.picDDSCBLogo, System.ComponentModel.ISupportInitialize).EndInit
        Me.fraMain.ResumeLayout(false)
        Me.fraUser.ResumeLayout(false)
        Me.fraMenu.ResumeLayout(false)
        Me.fraTopBarMenu.ResumeLayout(false)
        Me.fraTopBarMenu.PerformLayout
        CType(Me.imgPlaySimDisabled, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgAdvanceDisabled, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgBox, System.ComponentModel.ISupportInitialize).EndInit
        Me.fraGameBar.ResumeLayout(false)
        Me.fraGameBar.PerformLayout
        CType(Me.imgHomeScore, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgAwayScore, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butRecap, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butGameOptions, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butStrategy, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butPause, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butPlay, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butFast, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.butSlow, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgArrow0, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgArrow1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgBonus0, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.imgBonus1, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

    End Sub

    Friend WithEvents butWeb As System.Windows.Forms.Button
    Friend WithEvents imgSmallLogo As System.Windows.Forms.PictureBox
    Friend WithEvents butCredits As System.Windows.Forms.Button
    Friend WithEvents butSound As System.Windows.Forms.Button
    Friend WithEvents picDDSCBLogo As System.Windows.Forms.PictureBox
    Friend WithEvents butMain As System.Windows.Forms.Button
    Friend WithEvents fraMain As System.Windows.Forms.Panel
    Friend WithEvents fraUser As System.Windows.Forms.Panel
    Friend WithEvents butCoachLineage As System.Windows.Forms.Button
    Friend WithEvents butClipboard As System.Windows.Forms.Button
    Friend WithEvents cmbCoaches As System.Windows.Forms.ComboBox
    Friend WithEvents butHelp As System.Windows.Forms.Button
    Friend WithEvents fraMenu As System.Windows.Forms.Panel
    Friend WithEvents butOptions As System.Windows.Forms.Button
    Friend WithEvents butSave As System.Windows.Forms.Button
    Friend WithEvents butCreate As System.Windows.Forms.Button
    Friend WithEvents butLoad As System.Windows.Forms.Button
    Friend WithEvents labRecord As System.Windows.Forms.Label
    Friend WithEvents labRPI As System.Windows.Forms.Label
    Friend WithEvents labRank As System.Windows.Forms.Label
    Friend WithEvents fraTopBarMenu As System.Windows.Forms.Panel
    Friend WithEvents butTeamStats As System.Windows.Forms.Button
    Friend WithEvents butAssign As System.Windows.Forms.Button
    Friend WithEvents butRecruit As System.Windows.Forms.Button
    Friend WithEvents butTeamHistory As System.Windows.Forms.Button
    Friend WithEvents butSearch As System.Windows.Forms.Button
    Friend WithEvents imgPlaySimDisabled As System.Windows.Forms.PictureBox
    Friend WithEvents imgAdvanceDisabled As System.Windows.Forms.PictureBox
    Friend WithEvents butAlmanac As System.Windows.Forms.Button
    Friend WithEvents butLeaders As System.Windows.Forms.Button
    Friend WithEvents butStandings As System.Windows.Forms.Button
    Friend WithEvents butTeamInfo As System.Windows.Forms.Button
    Friend WithEvents butSchedule As System.Windows.Forms.Button
    Friend WithEvents butRoster As System.Windows.Forms.Button
    Friend WithEvents butStaff As System.Windows.Forms.Button
    Friend WithEvents butOffice As System.Windows.Forms.Button
    Friend WithEvents butPlaySim As System.Windows.Forms.Button
    Friend WithEvents butAction As System.Windows.Forms.Button
    Friend WithEvents labCurrentDate As System.Windows.Forms.Label
    Friend WithEvents butAdvance As System.Windows.Forms.Button
    Friend WithEvents imgBox As System.Windows.Forms.PictureBox
    Friend WithEvents fraGameBar As System.Windows.Forms.Panel
    Friend WithEvents labTeam0 As System.Windows.Forms.Label
    Friend WithEvents labScore0 As System.Windows.Forms.Label
    Friend WithEvents imgHomeScore As System.Windows.Forms.PictureBox
    Friend WithEvents labTeam1 As System.Windows.Forms.Label
    Friend WithEvents labScore1 As System.Windows.Forms.Label
    Friend WithEvents imgAwayScore As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayLogo As System.Windows.Forms.PictureBox
    Friend WithEvents butRecap As System.Windows.Forms.PictureBox
    Friend WithEvents butGameOptions As System.Windows.Forms.PictureBox
    Friend WithEvents butStrategy As System.Windows.Forms.PictureBox
    Friend WithEvents butPause As System.Windows.Forms.PictureBox
    Friend WithEvents butPlay As System.Windows.Forms.PictureBox
    Friend WithEvents butFast As System.Windows.Forms.PictureBox
    Friend WithEvents butSlow As System.Windows.Forms.PictureBox
    Friend WithEvents labSimSpeed As System.Windows.Forms.Label
    Friend WithEvents labClock As System.Windows.Forms.Label
    Friend WithEvents labQuarter As System.Windows.Forms.Label
    Friend WithEvents labShotClock As System.Windows.Forms.Label
    Friend WithEvents but30Timeout0 As System.Windows.Forms.Button
    Friend WithEvents but30Timeout1 As System.Windows.Forms.Button
    Friend WithEvents labPBP As System.Windows.Forms.Label
    Friend WithEvents butFullTimeout0 As System.Windows.Forms.Button
    Friend WithEvents butYellRef0 As System.Windows.Forms.Button
    Friend WithEvents butWorkRef0 As System.Windows.Forms.Button
    Friend WithEvents butFullTimeout1 As System.Windows.Forms.Button
    Friend WithEvents butYellRef1 As System.Windows.Forms.Button
    Friend WithEvents butWorkRef1 As System.Windows.Forms.Button
    Friend WithEvents imgArrow0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgArrow1 As System.Windows.Forms.PictureBox
    Friend WithEvents labFouls0 As System.Windows.Forms.Label
    Friend WithEvents imgBonus0 As System.Windows.Forms.PictureBox
    Friend WithEvents labFouls1 As System.Windows.Forms.Label
    Friend WithEvents imgBonus1 As System.Windows.Forms.PictureBox

End Class
