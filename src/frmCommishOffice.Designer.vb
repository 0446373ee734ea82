Partial Class frmCommishOffice
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommishOffice))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.butInbox = New System.Windows.Forms.Button()
        Me.butUpdateInfo = New System.Windows.Forms.Button()
        Me.txtFTPPassword = New System.Windows.Forms.TextBox()
        Me.txtFTPUser = New System.Windows.Forms.TextBox()
        Me.txtFTPSite = New System.Windows.Forms.TextBox()
        Me.txtCommishPW = New System.Windows.Forms.TextBox()
        Me.picAssnMgmt = New System.Windows.Forms.PictureBox()
        Me.picHuman = New System.Windows.Forms.PictureBox()
        Me.picDBOptions = New System.Windows.Forms.PictureBox()
        Me.chkHumanOnly = New System.Windows.Forms.CheckBox()
        Me.chkIndiv = New System.Windows.Forms.CheckBox()
        Me.chkBoxScore2 = New System.Windows.Forms.CheckBox()
        Me.chkBoxScore1 = New System.Windows.Forms.CheckBox()
        Me.chkBoxScore0 = New System.Windows.Forms.CheckBox()
        Me.butDownload = New System.Windows.Forms.Button()
        Me.butAddCoach = New System.Windows.Forms.Button()
        Me.chkRemove = New System.Windows.Forms.CheckBox()
        Me.chkChangeTeam = New System.Windows.Forms.CheckBox()
        Me.butSave = New System.Windows.Forms.Button()
        Me.cmbChangeTeams = New System.Windows.Forms.ComboBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmbCoaches = New System.Windows.Forms.ComboBox()
        Me.butImportDB = New System.Windows.Forms.Button()
        Me.butExportDB = New System.Windows.Forms.Button()
        Me.butHTML = New System.Windows.Forms.Button()
        Me.butImport = New System.Windows.Forms.Button()
        Me.fraEmail = New System.Windows.Forms.Panel()
        Me.butDeleteAll = New System.Windows.Forms.Button()
        Me.EmailGrid = New System.Windows.Forms.DataGridView()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.butNext = New System.Windows.Forms.Button()
        Me.butLast = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.butAction3 = New System.Windows.Forms.Button()
        Me.butAction2 = New System.Windows.Forms.Button()
        Me.butAction1 = New System.Windows.Forms.Button()
        Me.labDate = New System.Windows.Forms.Label()
        Me.labSubject = New System.Windows.Forms.Label()
        Me.labFrom = New System.Windows.Forms.Label()
        Me.butCloseEmail = New System.Windows.Forms.Button()
        Me.labNewEmail = New System.Windows.Forms.Label()
        Me.fraAddCoach = New System.Windows.Forms.Panel()
        Me.picCover = New System.Windows.Forms.PictureBox()
        Me.labPotential0 = New System.Windows.Forms.Label()
        Me.labCurrent0 = New System.Windows.Forms.Label()
        Me.cmbPotential = New System.Windows.Forms.ComboBox()
        Me.cmbModel = New System.Windows.Forms.ComboBox()
        Me.imgDevPlayers_POT = New System.Windows.Forms.PictureBox()
        Me.imgRecruit_POT = New System.Windows.Forms.PictureBox()
        Me.imgEvalPot_POT = New System.Windows.Forms.PictureBox()
        Me.imgEvalDef_POT = New System.Windows.Forms.PictureBox()
        Me.imgEvalOff_POT = New System.Windows.Forms.PictureBox()
        Me.txtEvalOff = New System.Windows.Forms.TextBox()
        Me.imgDevPlayers = New System.Windows.Forms.PictureBox()
        Me.imgRecruit = New System.Windows.Forms.PictureBox()
        Me.imgEvalPot = New System.Windows.Forms.PictureBox()
        Me.imgEvalDef = New System.Windows.Forms.PictureBox()
        Me.imgEvalOff = New System.Windows.Forms.PictureBox()
        Me.txtDevPlayers_POT = New System.Windows.Forms.TextBox()
        Me.txtRecruit_POT = New System.Windows.Forms.TextBox()
        Me.txtEvalPot_POT = New System.Windows.Forms.TextBox()
        Me.txtEvalDef_POT = New System.Windows.Forms.TextBox()
        Me.txtEvalOff_POT = New System.Windows.Forms.TextBox()
        Me.txtDevPlayers = New System.Windows.Forms.TextBox()
        Me.txtRecruit = New System.Windows.Forms.TextBox()
        Me.txtEvalDef = New System.Windows.Forms.TextBox()
        Me.txtEvalPot = New System.Windows.Forms.TextBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.txtFullCtD = New System.Windows.Forms.TextBox()
        Me.txtZoneD = New System.Windows.Forms.TextBox()
        Me.txtDefCrash = New System.Windows.Forms.TextBox()
        Me.txtOffCrash = New System.Windows.Forms.TextBox()
        Me.txtOffPace = New System.Windows.Forms.TextBox()
        Me.txtDefIntensity = New System.Windows.Forms.TextBox()
        Me.txtPlayerPref = New System.Windows.Forms.TextBox()
        Me.txtRotation = New System.Windows.Forms.TextBox()
        Me.imgFullCtD = New System.Windows.Forms.PictureBox()
        Me.imgZoneD = New System.Windows.Forms.PictureBox()
        Me.imgDefCrash = New System.Windows.Forms.PictureBox()
        Me.imgOffCrash = New System.Windows.Forms.PictureBox()
        Me.imgOffPace = New System.Windows.Forms.PictureBox()
        Me.imgDefIntensity = New System.Windows.Forms.PictureBox()
        Me.imgPlayerPref = New System.Windows.Forms.PictureBox()
        Me.imgRotation = New System.Windows.Forms.PictureBox()
        Me.chkRandom = New System.Windows.Forms.CheckBox()
        Me.cmbTemper = New System.Windows.Forms.ComboBox()
        Me.cmbIntegrity = New System.Windows.Forms.ComboBox()
        Me.cmbDiscipline = New System.Windows.Forms.ComboBox()
        Me.cmbAcademics = New System.Windows.Forms.ComboBox()
        Me.cmbAmbition = New System.Windows.Forms.ComboBox()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.butBrowse = New System.Windows.Forms.Button()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.butCancelGM = New System.Windows.Forms.Button()
        Me.butSaveCoach = New System.Windows.Forms.Button()
        Me.EmailGridSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAssnMgmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHuman, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picDBOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraEmail.SuspendLayout()
        CType(Me.EmailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAddCoach.SuspendLayout()
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDevPlayers_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruit_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalPot_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalDef_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalOff_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDevPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalPot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalDef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFullCtD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgZoneD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefCrash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffCrash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffPace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerPref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgHeader
        '
        Me.imgHeader.BackColor = System.Drawing.Color.Transparent
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 180)
        Me.imgHeader.TabIndex = 588
        Me.imgHeader.TabStop = False
        '
        'butInbox
        '
        Me.butInbox.FlatAppearance.BorderSize = 0
        Me.butInbox.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butInbox.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butInbox.Location = New System.Drawing.Point(209, 158)
        Me.butInbox.Name = "butInbox"
        Me.butInbox.Size = New System.Drawing.Size(101, 21)
        Me.butInbox.TabIndex = 590
        Me.butInbox.Text = "Check Email"
        Me.butInbox.UseVisualStyleBackColor = True
        '
        'butUpdateInfo
        '
        Me.butUpdateInfo.FlatAppearance.BorderSize = 0
        Me.butUpdateInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butUpdateInfo.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butUpdateInfo.Location = New System.Drawing.Point(89, 158)
        Me.butUpdateInfo.Name = "butUpdateInfo"
        Me.butUpdateInfo.Size = New System.Drawing.Size(101, 21)
        Me.butUpdateInfo.TabIndex = 594
        Me.butUpdateInfo.Text = "Update Info"
        Me.butUpdateInfo.UseVisualStyleBackColor = True
        '
        'txtFTPPassword
        '
        Me.txtFTPPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFTPPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPPassword.Location = New System.Drawing.Point(130, 134)
        Me.txtFTPPassword.Name = "txtFTPPassword"
        Me.txtFTPPassword.Size = New System.Drawing.Size(198, 20)
        Me.txtFTPPassword.TabIndex = 593
        Me.txtFTPPassword.Text = "password"
        '
        'txtFTPUser
        '
        Me.txtFTPUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFTPUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPUser.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPUser.Location = New System.Drawing.Point(130, 112)
        Me.txtFTPUser.Name = "txtFTPUser"
        Me.txtFTPUser.Size = New System.Drawing.Size(198, 20)
        Me.txtFTPUser.TabIndex = 592
        Me.txtFTPUser.Text = "user"
        '
        'txtFTPSite
        '
        Me.txtFTPSite.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFTPSite.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFTPSite.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFTPSite.Location = New System.Drawing.Point(145, 90)
        Me.txtFTPSite.Name = "txtFTPSite"
        Me.txtFTPSite.Size = New System.Drawing.Size(183, 20)
        Me.txtFTPSite.TabIndex = 591
        Me.txtFTPSite.Text = "site"
        '
        'txtCommishPW
        '
        Me.txtCommishPW.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtCommishPW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCommishPW.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCommishPW.Location = New System.Drawing.Point(189, 68)
        Me.txtCommishPW.Name = "txtCommishPW"
        Me.txtCommishPW.Size = New System.Drawing.Size(139, 20)
        Me.txtCommishPW.TabIndex = 595
        Me.txtCommishPW.Text = "password"
        '
        'picAssnMgmt
        '
        Me.picAssnMgmt.BackColor = System.Drawing.Color.Transparent
        Me.picAssnMgmt.Image = CType(resources.GetObject("picAssnMgmt.Image"), System.Drawing.Image)
        Me.picAssnMgmt.Location = New System.Drawing.Point(2, 181)
        Me.picAssnMgmt.Name = "picAssnMgmt"
        Me.picAssnMgmt.Size = New System.Drawing.Size(570, 366)
        Me.picAssnMgmt.TabIndex = 596
        Me.picAssnMgmt.TabStop = False
        '
        'picHuman
        '
        Me.picHuman.BackColor = System.Drawing.Color.Transparent
        Me.picHuman.Image = CType(resources.GetObject("picHuman.Image"), System.Drawing.Image)
        Me.picHuman.Location = New System.Drawing.Point(578, 345)
        Me.picHuman.Name = "picHuman"
        Me.picHuman.Size = New System.Drawing.Size(420, 205)
        Me.picHuman.TabIndex = 597
        Me.picHuman.TabStop = False
        '
        'picDBOptions
        '
        Me.picDBOptions.BackColor = System.Drawing.Color.Transparent
        Me.picDBOptions.Image = CType(resources.GetObject("picDBOptions.Image"), System.Drawing.Image)
        Me.picDBOptions.Location = New System.Drawing.Point(578, 181)
        Me.picDBOptions.Name = "picDBOptions"
        Me.picDBOptions.Size = New System.Drawing.Size(420, 160)
        Me.picDBOptions.TabIndex = 598
        Me.picDBOptions.TabStop = False
        '
        'chkHumanOnly
        '
        Me.chkHumanOnly.AutoSize = True
        Me.chkHumanOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkHumanOnly.Location = New System.Drawing.Point(161, 507)
        Me.chkHumanOnly.Name = "chkHumanOnly"
        Me.chkHumanOnly.Size = New System.Drawing.Size(15, 14)
        Me.chkHumanOnly.TabIndex = 603
        Me.chkHumanOnly.UseVisualStyleBackColor = False
        '
        'chkIndiv
        '
        Me.chkIndiv.AutoSize = True
        Me.chkIndiv.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkIndiv.Location = New System.Drawing.Point(161, 490)
        Me.chkIndiv.Name = "chkIndiv"
        Me.chkIndiv.Size = New System.Drawing.Size(15, 14)
        Me.chkIndiv.TabIndex = 602
        Me.chkIndiv.UseVisualStyleBackColor = False
        '
        'chkBoxScore2
        '
        Me.chkBoxScore2.AutoSize = True
        Me.chkBoxScore2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBoxScore2.Checked = True
        Me.chkBoxScore2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkBoxScore2.Location = New System.Drawing.Point(161, 445)
        Me.chkBoxScore2.Name = "chkBoxScore2"
        Me.chkBoxScore2.Size = New System.Drawing.Size(15, 14)
        Me.chkBoxScore2.TabIndex = 601
        Me.chkBoxScore2.UseVisualStyleBackColor = False
        '
        'chkBoxScore1
        '
        Me.chkBoxScore1.AutoSize = True
        Me.chkBoxScore1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBoxScore1.Location = New System.Drawing.Point(161, 428)
        Me.chkBoxScore1.Name = "chkBoxScore1"
        Me.chkBoxScore1.Size = New System.Drawing.Size(15, 14)
        Me.chkBoxScore1.TabIndex = 600
        Me.chkBoxScore1.UseVisualStyleBackColor = False
        '
        'chkBoxScore0
        '
        Me.chkBoxScore0.AutoSize = True
        Me.chkBoxScore0.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkBoxScore0.Location = New System.Drawing.Point(161, 411)
        Me.chkBoxScore0.Name = "chkBoxScore0"
        Me.chkBoxScore0.Size = New System.Drawing.Size(15, 14)
        Me.chkBoxScore0.TabIndex = 599
        Me.chkBoxScore0.UseVisualStyleBackColor = False
        '
        'butDownload
        '
        Me.butDownload.FlatAppearance.BorderSize = 0
        Me.butDownload.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDownload.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butDownload.Location = New System.Drawing.Point(12, 218)
        Me.butDownload.Name = "butDownload"
        Me.butDownload.Size = New System.Drawing.Size(101, 21)
        Me.butDownload.TabIndex = 614
        Me.butDownload.Text = "Download Files"
        Me.butDownload.UseVisualStyleBackColor = True
        '
        'butAddCoach
        '
        Me.butAddCoach.FlatAppearance.BorderSize = 0
        Me.butAddCoach.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAddCoach.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAddCoach.Location = New System.Drawing.Point(596, 379)
        Me.butAddCoach.Name = "butAddCoach"
        Me.butAddCoach.Size = New System.Drawing.Size(101, 21)
        Me.butAddCoach.TabIndex = 613
        Me.butAddCoach.Text = "Add New Coach"
        Me.butAddCoach.UseVisualStyleBackColor = True
        '
        'chkRemove
        '
        Me.chkRemove.AutoSize = True
        Me.chkRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRemove.Location = New System.Drawing.Point(616, 501)
        Me.chkRemove.Name = "chkRemove"
        Me.chkRemove.Size = New System.Drawing.Size(15, 14)
        Me.chkRemove.TabIndex = 612
        Me.chkRemove.UseVisualStyleBackColor = False
        '
        'chkChangeTeam
        '
        Me.chkChangeTeam.AutoSize = True
        Me.chkChangeTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkChangeTeam.Location = New System.Drawing.Point(616, 483)
        Me.chkChangeTeam.Name = "chkChangeTeam"
        Me.chkChangeTeam.Size = New System.Drawing.Size(15, 14)
        Me.chkChangeTeam.TabIndex = 611
        Me.chkChangeTeam.UseVisualStyleBackColor = False
        '
        'butSave
        '
        Me.butSave.FlatAppearance.BorderSize = 0
        Me.butSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSave.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butSave.Location = New System.Drawing.Point(849, 517)
        Me.butSave.Name = "butSave"
        Me.butSave.Size = New System.Drawing.Size(101, 21)
        Me.butSave.TabIndex = 610
        Me.butSave.Text = "Save Changes"
        Me.butSave.UseVisualStyleBackColor = True
        '
        'cmbChangeTeams
        '
        Me.cmbChangeTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChangeTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbChangeTeams.FormattingEnabled = True
        Me.cmbChangeTeams.Location = New System.Drawing.Point(696, 457)
        Me.cmbChangeTeams.Name = "cmbChangeTeams"
        Me.cmbChangeTeams.Size = New System.Drawing.Size(182, 22)
        Me.cmbChangeTeams.TabIndex = 609
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(696, 434)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(182, 20)
        Me.txtPassword.TabIndex = 608
        Me.txtPassword.Text = "password"
        '
        'cmbCoaches
        '
        Me.cmbCoaches.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoaches.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoaches.FormattingEnabled = True
        Me.cmbCoaches.Location = New System.Drawing.Point(696, 408)
        Me.cmbCoaches.Name = "cmbCoaches"
        Me.cmbCoaches.Size = New System.Drawing.Size(182, 22)
        Me.cmbCoaches.TabIndex = 607
        '
        'butImportDB
        '
        Me.butImportDB.FlatAppearance.BorderSize = 0
        Me.butImportDB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butImportDB.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butImportDB.Location = New System.Drawing.Point(587, 298)
        Me.butImportDB.Name = "butImportDB"
        Me.butImportDB.Size = New System.Drawing.Size(101, 21)
        Me.butImportDB.TabIndex = 606
        Me.butImportDB.Text = "Import Database"
        Me.butImportDB.UseVisualStyleBackColor = True
        '
        'butExportDB
        '
        Me.butExportDB.FlatAppearance.BorderSize = 0
        Me.butExportDB.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExportDB.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butExportDB.Location = New System.Drawing.Point(587, 256)
        Me.butExportDB.Name = "butExportDB"
        Me.butExportDB.Size = New System.Drawing.Size(101, 21)
        Me.butExportDB.TabIndex = 605
        Me.butExportDB.Text = "Export Database"
        Me.butExportDB.UseVisualStyleBackColor = True
        '
        'butHTML
        '
        Me.butHTML.FlatAppearance.BorderSize = 0
        Me.butHTML.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butHTML.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butHTML.Location = New System.Drawing.Point(12, 365)
        Me.butHTML.Name = "butHTML"
        Me.butHTML.Size = New System.Drawing.Size(101, 21)
        Me.butHTML.TabIndex = 604
        Me.butHTML.Text = "Create HTML"
        Me.butHTML.UseVisualStyleBackColor = True
        '
        'butImport
        '
        Me.butImport.FlatAppearance.BorderSize = 0
        Me.butImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butImport.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butImport.Location = New System.Drawing.Point(12, 265)
        Me.butImport.Name = "butImport"
        Me.butImport.Size = New System.Drawing.Size(101, 21)
        Me.butImport.TabIndex = 615
        Me.butImport.Text = "Import Files"
        Me.butImport.UseVisualStyleBackColor = True
        '
        'fraEmail
        '
        Me.fraEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.fraEmail.BackgroundImage = CType(resources.GetObject("fraEmail.BackgroundImage"), System.Drawing.Image)
        Me.fraEmail.Controls.Add(Me.butDeleteAll)
        Me.fraEmail.Controls.Add(Me.EmailGrid)
        Me.fraEmail.Controls.Add(Me.txtEmail)
        Me.fraEmail.Controls.Add(Me.butNext)
        Me.fraEmail.Controls.Add(Me.butLast)
        Me.fraEmail.Controls.Add(Me.butDelete)
        Me.fraEmail.Controls.Add(Me.butAction3)
        Me.fraEmail.Controls.Add(Me.butAction2)
        Me.fraEmail.Controls.Add(Me.butAction1)
        Me.fraEmail.Controls.Add(Me.labDate)
        Me.fraEmail.Controls.Add(Me.labSubject)
        Me.fraEmail.Controls.Add(Me.labFrom)
        Me.fraEmail.Controls.Add(Me.butCloseEmail)
        Me.fraEmail.Controls.Add(Me.labNewEmail)
        Me.fraEmail.Location = New System.Drawing.Point(1004, 293)
        Me.fraEmail.Name = "fraEmail"
        Me.fraEmail.Size = New System.Drawing.Size(948, 530)
        Me.fraEmail.TabIndex = 616
        Me.fraEmail.Visible = False
        '
        'butDeleteAll
        '
        Me.butDeleteAll.FlatAppearance.BorderSize = 0
        Me.butDeleteAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDeleteAll.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butDeleteAll.ForeColor = System.Drawing.Color.Black
        Me.butDeleteAll.Location = New System.Drawing.Point(457, 480)
        Me.butDeleteAll.Name = "butDeleteAll"
        Me.butDeleteAll.Size = New System.Drawing.Size(101, 21)
        Me.butDeleteAll.TabIndex = 231
        Me.butDeleteAll.Text = "Delete ALL Email"
        Me.butDeleteAll.UseVisualStyleBackColor = True
        '
        'EmailGrid
        '
        Me.EmailGrid.AllowUserToAddRows = False
        Me.EmailGrid.AllowUserToDeleteRows = False
        Me.EmailGrid.AllowUserToResizeColumns = False
        Me.EmailGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EmailGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.EmailGrid.BackgroundColor = System.Drawing.Color.Black
        Me.EmailGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.EmailGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EmailGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.EmailGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.EmailGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EmailGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.EmailGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.EmailGrid.GridColor = System.Drawing.Color.Black
        Me.EmailGrid.Location = New System.Drawing.Point(45, 132)
        Me.EmailGrid.MultiSelect = False
        Me.EmailGrid.Name = "EmailGrid"
        Me.EmailGrid.ReadOnly = True
        Me.EmailGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.DimGray
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.EmailGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.EmailGrid.RowHeadersVisible = False
        Me.EmailGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.EmailGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.EmailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EmailGrid.Size = New System.Drawing.Size(855, 80)
        Me.EmailGrid.TabIndex = 228
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.Color.Black
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEmail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.White
        Me.txtEmail.Location = New System.Drawing.Point(45, 300)
        Me.txtEmail.Multiline = True
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmail.Size = New System.Drawing.Size(857, 142)
        Me.txtEmail.TabIndex = 79
        Me.txtEmail.Text = "Here is some sample text for the box"
        '
        'butNext
        '
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNext.Location = New System.Drawing.Point(810, 480)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(101, 21)
        Me.butNext.TabIndex = 78
        Me.butNext.Text = "Next Message"
        Me.butNext.UseVisualStyleBackColor = True
        '
        'butLast
        '
        Me.butLast.FlatAppearance.BorderSize = 0
        Me.butLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butLast.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butLast.Location = New System.Drawing.Point(692, 480)
        Me.butLast.Name = "butLast"
        Me.butLast.Size = New System.Drawing.Size(101, 21)
        Me.butLast.TabIndex = 77
        Me.butLast.Text = "Prev. Message"
        Me.butLast.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.FlatAppearance.BorderSize = 0
        Me.butDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDelete.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butDelete.Location = New System.Drawing.Point(575, 480)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(101, 21)
        Me.butDelete.TabIndex = 76
        Me.butDelete.Text = "Delete Email"
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'butAction3
        '
        Me.butAction3.Enabled = False
        Me.butAction3.FlatAppearance.BorderSize = 0
        Me.butAction3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction3.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAction3.Location = New System.Drawing.Point(807, 273)
        Me.butAction3.Name = "butAction3"
        Me.butAction3.Size = New System.Drawing.Size(95, 21)
        Me.butAction3.TabIndex = 75
        Me.butAction3.UseVisualStyleBackColor = True
        '
        'butAction2
        '
        Me.butAction2.Enabled = False
        Me.butAction2.FlatAppearance.BorderSize = 0
        Me.butAction2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction2.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAction2.Location = New System.Drawing.Point(696, 273)
        Me.butAction2.Name = "butAction2"
        Me.butAction2.Size = New System.Drawing.Size(95, 21)
        Me.butAction2.TabIndex = 74
        Me.butAction2.UseVisualStyleBackColor = True
        '
        'butAction1
        '
        Me.butAction1.Enabled = False
        Me.butAction1.FlatAppearance.BorderSize = 0
        Me.butAction1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAction1.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAction1.Location = New System.Drawing.Point(585, 273)
        Me.butAction1.Name = "butAction1"
        Me.butAction1.Size = New System.Drawing.Size(95, 21)
        Me.butAction1.TabIndex = 73
        Me.butAction1.UseVisualStyleBackColor = True
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDate.Location = New System.Drawing.Point(588, 256)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(31, 14)
        Me.labDate.TabIndex = 46
        Me.labDate.Text = "Date"
        '
        'labSubject
        '
        Me.labSubject.AutoSize = True
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        Me.labSubject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSubject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSubject.Location = New System.Drawing.Point(102, 277)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(48, 14)
        Me.labSubject.TabIndex = 45
        Me.labSubject.Text = "Subject"
        '
        'labFrom
        '
        Me.labFrom.AutoSize = True
        Me.labFrom.BackColor = System.Drawing.Color.Transparent
        Me.labFrom.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFrom.Location = New System.Drawing.Point(99, 256)
        Me.labFrom.Name = "labFrom"
        Me.labFrom.Size = New System.Drawing.Size(36, 14)
        Me.labFrom.TabIndex = 44
        Me.labFrom.Text = "From"
        '
        'butCloseEmail
        '
        Me.butCloseEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseEmail.BackgroundImage = CType(resources.GetObject("butCloseEmail.BackgroundImage"), System.Drawing.Image)
        Me.butCloseEmail.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseEmail.FlatAppearance.BorderSize = 0
        Me.butCloseEmail.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCloseEmail.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCloseEmail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCloseEmail.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCloseEmail.ForeColor = System.Drawing.Color.Red
        Me.butCloseEmail.Location = New System.Drawing.Point(903, 13)
        Me.butCloseEmail.Name = "butCloseEmail"
        Me.butCloseEmail.Size = New System.Drawing.Size(30, 30)
        Me.butCloseEmail.TabIndex = 43
        Me.butCloseEmail.UseVisualStyleBackColor = False
        '
        'labNewEmail
        '
        Me.labNewEmail.AutoSize = True
        Me.labNewEmail.BackColor = System.Drawing.Color.Transparent
        Me.labNewEmail.ForeColor = System.Drawing.Color.Yellow
        Me.labNewEmail.Location = New System.Drawing.Point(12, 10)
        Me.labNewEmail.Name = "labNewEmail"
        Me.labNewEmail.Size = New System.Drawing.Size(13, 13)
        Me.labNewEmail.TabIndex = 0
        Me.labNewEmail.Text = "0"
        Me.labNewEmail.Visible = False
        '
        'fraAddCoach
        '
        Me.fraAddCoach.BackColor = System.Drawing.Color.Gray
        Me.fraAddCoach.BackgroundImage = CType(resources.GetObject("fraAddCoach.BackgroundImage"), System.Drawing.Image)
        Me.fraAddCoach.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fraAddCoach.Controls.Add(Me.picCover)
        Me.fraAddCoach.Controls.Add(Me.labPotential0)
        Me.fraAddCoach.Controls.Add(Me.labCurrent0)
        Me.fraAddCoach.Controls.Add(Me.cmbPotential)
        Me.fraAddCoach.Controls.Add(Me.cmbModel)
        Me.fraAddCoach.Controls.Add(Me.imgDevPlayers_POT)
        Me.fraAddCoach.Controls.Add(Me.imgRecruit_POT)
        Me.fraAddCoach.Controls.Add(Me.imgEvalPot_POT)
        Me.fraAddCoach.Controls.Add(Me.imgEvalDef_POT)
        Me.fraAddCoach.Controls.Add(Me.imgEvalOff_POT)
        Me.fraAddCoach.Controls.Add(Me.txtEvalOff)
        Me.fraAddCoach.Controls.Add(Me.imgDevPlayers)
        Me.fraAddCoach.Controls.Add(Me.imgRecruit)
        Me.fraAddCoach.Controls.Add(Me.imgEvalPot)
        Me.fraAddCoach.Controls.Add(Me.imgEvalDef)
        Me.fraAddCoach.Controls.Add(Me.imgEvalOff)
        Me.fraAddCoach.Controls.Add(Me.txtDevPlayers_POT)
        Me.fraAddCoach.Controls.Add(Me.txtRecruit_POT)
        Me.fraAddCoach.Controls.Add(Me.txtEvalPot_POT)
        Me.fraAddCoach.Controls.Add(Me.txtEvalDef_POT)
        Me.fraAddCoach.Controls.Add(Me.txtEvalOff_POT)
        Me.fraAddCoach.Controls.Add(Me.txtDevPlayers)
        Me.fraAddCoach.Controls.Add(Me.txtRecruit)
        Me.fraAddCoach.Controls.Add(Me.txtEvalDef)
        Me.fraAddCoach.Controls.Add(Me.txtEvalPot)
        Me.fraAddCoach.Controls.Add(Me.imgLogo)
        Me.fraAddCoach.Controls.Add(Me.cmbTeams)
        Me.fraAddCoach.Controls.Add(Me.txtFullCtD)
        Me.fraAddCoach.Controls.Add(Me.txtZoneD)
        Me.fraAddCoach.Controls.Add(Me.txtDefCrash)
        Me.fraAddCoach.Controls.Add(Me.txtOffCrash)
        Me.fraAddCoach.Controls.Add(Me.txtOffPace)
        Me.fraAddCoach.Controls.Add(Me.txtDefIntensity)
        Me.fraAddCoach.Controls.Add(Me.txtPlayerPref)
        Me.fraAddCoach.Controls.Add(Me.txtRotation)
        Me.fraAddCoach.Controls.Add(Me.imgFullCtD)
        Me.fraAddCoach.Controls.Add(Me.imgZoneD)
        Me.fraAddCoach.Controls.Add(Me.imgDefCrash)
        Me.fraAddCoach.Controls.Add(Me.imgOffCrash)
        Me.fraAddCoach.Controls.Add(Me.imgOffPace)
        Me.fraAddCoach.Controls.Add(Me.imgDefIntensity)
        Me.fraAddCoach.Controls.Add(Me.imgPlayerPref)
        Me.fraAddCoach.Controls.Add(Me.imgRotation)
        Me.fraAddCoach.Controls.Add(Me.chkRandom)
        Me.fraAddCoach.Controls.Add(Me.cmbTemper)
        Me.fraAddCoach.Controls.Add(Me.cmbIntegrity)
        Me.fraAddCoach.Controls.Add(Me.cmbDiscipline)
        Me.fraAddCoach.Controls.Add(Me.cmbAcademics)
        Me.fraAddCoach.Controls.Add(Me.cmbAmbition)
        Me.fraAddCoach.Controls.Add(Me.txtAge)
        Me.fraAddCoach.Controls.Add(Me.TextBox1)
        Me.fraAddCoach.Controls.Add(Me.txtLastName)
        Me.fraAddCoach.Controls.Add(Me.txtFirstName)
        Me.fraAddCoach.Controls.Add(Me.butBrowse)
        Me.fraAddCoach.Controls.Add(Me.imgCoach)
        Me.fraAddCoach.Controls.Add(Me.butCancelGM)
        Me.fraAddCoach.Controls.Add(Me.butSaveCoach)
        Me.fraAddCoach.Location = New System.Drawing.Point(1019, 265)
        Me.fraAddCoach.Name = "fraAddCoach"
        Me.fraAddCoach.Size = New System.Drawing.Size(1014, 591)
        Me.fraAddCoach.TabIndex = 617
        Me.fraAddCoach.Visible = False
        '
        'picCover
        '
        Me.picCover.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.picCover.Image = CType(resources.GetObject("picCover.Image"), System.Drawing.Image)
        Me.picCover.Location = New System.Drawing.Point(429, 201)
        Me.picCover.Name = "picCover"
        Me.picCover.Size = New System.Drawing.Size(572, 140)
        Me.picCover.TabIndex = 416
        Me.picCover.TabStop = False
        Me.picCover.Visible = False
        '
        'labPotential0
        '
        Me.labPotential0.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.labPotential0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotential0.ForeColor = System.Drawing.Color.White
        Me.labPotential0.Location = New System.Drawing.Point(933, 323)
        Me.labPotential0.Name = "labPotential0"
        Me.labPotential0.Size = New System.Drawing.Size(29, 16)
        Me.labPotential0.TabIndex = 443
        Me.labPotential0.Text = "100"
        Me.labPotential0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labCurrent0
        '
        Me.labCurrent0.BackColor = System.Drawing.Color.FromArgb(CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer), CType(CType(41, Byte), Integer))
        Me.labCurrent0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrent0.ForeColor = System.Drawing.Color.White
        Me.labCurrent0.Location = New System.Drawing.Point(933, 289)
        Me.labCurrent0.Name = "labCurrent0"
        Me.labCurrent0.Size = New System.Drawing.Size(29, 16)
        Me.labCurrent0.TabIndex = 442
        Me.labCurrent0.Text = "50"
        Me.labCurrent0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPotential
        '
        Me.cmbPotential.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPotential.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPotential.FormattingEnabled = True
        Me.cmbPotential.Location = New System.Drawing.Point(868, 203)
        Me.cmbPotential.Name = "cmbPotential"
        Me.cmbPotential.Size = New System.Drawing.Size(116, 22)
        Me.cmbPotential.TabIndex = 421
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Location = New System.Drawing.Point(542, 203)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(116, 22)
        Me.cmbModel.TabIndex = 420
        '
        'imgDevPlayers_POT
        '
        Me.imgDevPlayers_POT.Image = CType(resources.GetObject("imgDevPlayers_POT.Image"), System.Drawing.Image)
        Me.imgDevPlayers_POT.Location = New System.Drawing.Point(739, 329)
        Me.imgDevPlayers_POT.Name = "imgDevPlayers_POT"
        Me.imgDevPlayers_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgDevPlayers_POT.TabIndex = 441
        Me.imgDevPlayers_POT.TabStop = False
        '
        'imgRecruit_POT
        '
        Me.imgRecruit_POT.Image = CType(resources.GetObject("imgRecruit_POT.Image"), System.Drawing.Image)
        Me.imgRecruit_POT.Location = New System.Drawing.Point(739, 307)
        Me.imgRecruit_POT.Name = "imgRecruit_POT"
        Me.imgRecruit_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruit_POT.TabIndex = 440
        Me.imgRecruit_POT.TabStop = False
        '
        'imgEvalPot_POT
        '
        Me.imgEvalPot_POT.Image = CType(resources.GetObject("imgEvalPot_POT.Image"), System.Drawing.Image)
        Me.imgEvalPot_POT.Location = New System.Drawing.Point(739, 285)
        Me.imgEvalPot_POT.Name = "imgEvalPot_POT"
        Me.imgEvalPot_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalPot_POT.TabIndex = 439
        Me.imgEvalPot_POT.TabStop = False
        '
        'imgEvalDef_POT
        '
        Me.imgEvalDef_POT.Image = CType(resources.GetObject("imgEvalDef_POT.Image"), System.Drawing.Image)
        Me.imgEvalDef_POT.Location = New System.Drawing.Point(739, 263)
        Me.imgEvalDef_POT.Name = "imgEvalDef_POT"
        Me.imgEvalDef_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalDef_POT.TabIndex = 438
        Me.imgEvalDef_POT.TabStop = False
        '
        'imgEvalOff_POT
        '
        Me.imgEvalOff_POT.Image = CType(resources.GetObject("imgEvalOff_POT.Image"), System.Drawing.Image)
        Me.imgEvalOff_POT.Location = New System.Drawing.Point(739, 241)
        Me.imgEvalOff_POT.Name = "imgEvalOff_POT"
        Me.imgEvalOff_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalOff_POT.TabIndex = 437
        Me.imgEvalOff_POT.TabStop = False
        '
        'txtEvalOff
        '
        Me.txtEvalOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalOff.Location = New System.Drawing.Point(676, 237)
        Me.txtEvalOff.Name = "txtEvalOff"
        Me.txtEvalOff.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalOff.TabIndex = 422
        Me.txtEvalOff.Text = "0"
        '
        'imgDevPlayers
        '
        Me.imgDevPlayers.Image = CType(resources.GetObject("imgDevPlayers.Image"), System.Drawing.Image)
        Me.imgDevPlayers.Location = New System.Drawing.Point(548, 329)
        Me.imgDevPlayers.Name = "imgDevPlayers"
        Me.imgDevPlayers.Size = New System.Drawing.Size(75, 7)
        Me.imgDevPlayers.TabIndex = 436
        Me.imgDevPlayers.TabStop = False
        '
        'imgRecruit
        '
        Me.imgRecruit.Image = CType(resources.GetObject("imgRecruit.Image"), System.Drawing.Image)
        Me.imgRecruit.Location = New System.Drawing.Point(548, 307)
        Me.imgRecruit.Name = "imgRecruit"
        Me.imgRecruit.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruit.TabIndex = 435
        Me.imgRecruit.TabStop = False
        '
        'imgEvalPot
        '
        Me.imgEvalPot.Image = CType(resources.GetObject("imgEvalPot.Image"), System.Drawing.Image)
        Me.imgEvalPot.Location = New System.Drawing.Point(548, 286)
        Me.imgEvalPot.Name = "imgEvalPot"
        Me.imgEvalPot.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalPot.TabIndex = 434
        Me.imgEvalPot.TabStop = False
        '
        'imgEvalDef
        '
        Me.imgEvalDef.Image = CType(resources.GetObject("imgEvalDef.Image"), System.Drawing.Image)
        Me.imgEvalDef.Location = New System.Drawing.Point(548, 264)
        Me.imgEvalDef.Name = "imgEvalDef"
        Me.imgEvalDef.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalDef.TabIndex = 433
        Me.imgEvalDef.TabStop = False
        '
        'imgEvalOff
        '
        Me.imgEvalOff.Image = CType(resources.GetObject("imgEvalOff.Image"), System.Drawing.Image)
        Me.imgEvalOff.Location = New System.Drawing.Point(548, 242)
        Me.imgEvalOff.Name = "imgEvalOff"
        Me.imgEvalOff.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalOff.TabIndex = 432
        Me.imgEvalOff.TabStop = False
        '
        'txtDevPlayers_POT
        '
        Me.txtDevPlayers_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevPlayers_POT.Location = New System.Drawing.Point(867, 321)
        Me.txtDevPlayers_POT.Name = "txtDevPlayers_POT"
        Me.txtDevPlayers_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtDevPlayers_POT.TabIndex = 431
        Me.txtDevPlayers_POT.Text = "100"
        '
        'txtRecruit_POT
        '
        Me.txtRecruit_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecruit_POT.Location = New System.Drawing.Point(867, 300)
        Me.txtRecruit_POT.Name = "txtRecruit_POT"
        Me.txtRecruit_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtRecruit_POT.TabIndex = 430
        Me.txtRecruit_POT.Text = "100"
        '
        'txtEvalPot_POT
        '
        Me.txtEvalPot_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalPot_POT.Location = New System.Drawing.Point(867, 279)
        Me.txtEvalPot_POT.Name = "txtEvalPot_POT"
        Me.txtEvalPot_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalPot_POT.TabIndex = 429
        Me.txtEvalPot_POT.Text = "100"
        '
        'txtEvalDef_POT
        '
        Me.txtEvalDef_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalDef_POT.Location = New System.Drawing.Point(867, 258)
        Me.txtEvalDef_POT.Name = "txtEvalDef_POT"
        Me.txtEvalDef_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalDef_POT.TabIndex = 428
        Me.txtEvalDef_POT.Text = "100"
        '
        'txtEvalOff_POT
        '
        Me.txtEvalOff_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalOff_POT.Location = New System.Drawing.Point(867, 237)
        Me.txtEvalOff_POT.Name = "txtEvalOff_POT"
        Me.txtEvalOff_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalOff_POT.TabIndex = 427
        Me.txtEvalOff_POT.Text = "100"
        '
        'txtDevPlayers
        '
        Me.txtDevPlayers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevPlayers.Location = New System.Drawing.Point(676, 321)
        Me.txtDevPlayers.Name = "txtDevPlayers"
        Me.txtDevPlayers.Size = New System.Drawing.Size(29, 20)
        Me.txtDevPlayers.TabIndex = 426
        Me.txtDevPlayers.Text = "0"
        '
        'txtRecruit
        '
        Me.txtRecruit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecruit.Location = New System.Drawing.Point(676, 300)
        Me.txtRecruit.Name = "txtRecruit"
        Me.txtRecruit.Size = New System.Drawing.Size(29, 20)
        Me.txtRecruit.TabIndex = 425
        Me.txtRecruit.Text = "0"
        '
        'txtEvalDef
        '
        Me.txtEvalDef.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalDef.Location = New System.Drawing.Point(676, 258)
        Me.txtEvalDef.Name = "txtEvalDef"
        Me.txtEvalDef.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalDef.TabIndex = 423
        Me.txtEvalDef.Text = "0"
        '
        'txtEvalPot
        '
        Me.txtEvalPot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalPot.Location = New System.Drawing.Point(676, 279)
        Me.txtEvalPot.Name = "txtEvalPot"
        Me.txtEvalPot.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalPot.TabIndex = 424
        Me.txtEvalPot.Text = "0"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(70, 281)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(35, 35)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 174
        Me.imgLogo.TabStop = False
        '
        'cmbTeams
        '
        Me.cmbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeams.FormattingEnabled = True
        Me.cmbTeams.Location = New System.Drawing.Point(36, 320)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(105, 22)
        Me.cmbTeams.TabIndex = 173
        '
        'txtFullCtD
        '
        Me.txtFullCtD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullCtD.Location = New System.Drawing.Point(704, 508)
        Me.txtFullCtD.Name = "txtFullCtD"
        Me.txtFullCtD.Size = New System.Drawing.Size(29, 20)
        Me.txtFullCtD.TabIndex = 169
        Me.txtFullCtD.Text = "0"
        '
        'txtZoneD
        '
        Me.txtZoneD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZoneD.Location = New System.Drawing.Point(955, 508)
        Me.txtZoneD.Name = "txtZoneD"
        Me.txtZoneD.Size = New System.Drawing.Size(29, 20)
        Me.txtZoneD.TabIndex = 168
        Me.txtZoneD.Text = "0"
        '
        'txtDefCrash
        '
        Me.txtDefCrash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCrash.Location = New System.Drawing.Point(469, 508)
        Me.txtDefCrash.Name = "txtDefCrash"
        Me.txtDefCrash.Size = New System.Drawing.Size(29, 20)
        Me.txtDefCrash.TabIndex = 167
        Me.txtDefCrash.Text = "0"
        '
        'txtOffCrash
        '
        Me.txtOffCrash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffCrash.Location = New System.Drawing.Point(709, 411)
        Me.txtOffCrash.Name = "txtOffCrash"
        Me.txtOffCrash.Size = New System.Drawing.Size(29, 20)
        Me.txtOffCrash.TabIndex = 166
        Me.txtOffCrash.Text = "0"
        '
        'txtOffPace
        '
        Me.txtOffPace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffPace.Location = New System.Drawing.Point(950, 411)
        Me.txtOffPace.Name = "txtOffPace"
        Me.txtOffPace.Size = New System.Drawing.Size(29, 20)
        Me.txtOffPace.TabIndex = 165
        Me.txtOffPace.Text = "0"
        '
        'txtDefIntensity
        '
        Me.txtDefIntensity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefIntensity.Location = New System.Drawing.Point(228, 508)
        Me.txtDefIntensity.Name = "txtDefIntensity"
        Me.txtDefIntensity.Size = New System.Drawing.Size(29, 20)
        Me.txtDefIntensity.TabIndex = 164
        Me.txtDefIntensity.Text = "0"
        '
        'txtPlayerPref
        '
        Me.txtPlayerPref.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlayerPref.Location = New System.Drawing.Point(469, 411)
        Me.txtPlayerPref.Name = "txtPlayerPref"
        Me.txtPlayerPref.Size = New System.Drawing.Size(29, 20)
        Me.txtPlayerPref.TabIndex = 163
        Me.txtPlayerPref.Text = "0"
        '
        'txtRotation
        '
        Me.txtRotation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRotation.Location = New System.Drawing.Point(228, 411)
        Me.txtRotation.Name = "txtRotation"
        Me.txtRotation.Size = New System.Drawing.Size(29, 20)
        Me.txtRotation.TabIndex = 162
        Me.txtRotation.Text = "0"
        '
        'imgFullCtD
        '
        Me.imgFullCtD.Image = CType(resources.GetObject("imgFullCtD.Image"), System.Drawing.Image)
        Me.imgFullCtD.Location = New System.Drawing.Point(570, 514)
        Me.imgFullCtD.Name = "imgFullCtD"
        Me.imgFullCtD.Size = New System.Drawing.Size(75, 6)
        Me.imgFullCtD.TabIndex = 161
        Me.imgFullCtD.TabStop = False
        '
        'imgZoneD
        '
        Me.imgZoneD.Image = CType(resources.GetObject("imgZoneD.Image"), System.Drawing.Image)
        Me.imgZoneD.Location = New System.Drawing.Point(816, 514)
        Me.imgZoneD.Name = "imgZoneD"
        Me.imgZoneD.Size = New System.Drawing.Size(75, 6)
        Me.imgZoneD.TabIndex = 160
        Me.imgZoneD.TabStop = False
        '
        'imgDefCrash
        '
        Me.imgDefCrash.Image = CType(resources.GetObject("imgDefCrash.Image"), System.Drawing.Image)
        Me.imgDefCrash.Location = New System.Drawing.Point(330, 514)
        Me.imgDefCrash.Name = "imgDefCrash"
        Me.imgDefCrash.Size = New System.Drawing.Size(75, 6)
        Me.imgDefCrash.TabIndex = 159
        Me.imgDefCrash.TabStop = False
        '
        'imgOffCrash
        '
        Me.imgOffCrash.Image = CType(resources.GetObject("imgOffCrash.Image"), System.Drawing.Image)
        Me.imgOffCrash.Location = New System.Drawing.Point(570, 418)
        Me.imgOffCrash.Name = "imgOffCrash"
        Me.imgOffCrash.Size = New System.Drawing.Size(75, 6)
        Me.imgOffCrash.TabIndex = 158
        Me.imgOffCrash.TabStop = False
        '
        'imgOffPace
        '
        Me.imgOffPace.Image = CType(resources.GetObject("imgOffPace.Image"), System.Drawing.Image)
        Me.imgOffPace.Location = New System.Drawing.Point(816, 418)
        Me.imgOffPace.Name = "imgOffPace"
        Me.imgOffPace.Size = New System.Drawing.Size(75, 6)
        Me.imgOffPace.TabIndex = 157
        Me.imgOffPace.TabStop = False
        '
        'imgDefIntensity
        '
        Me.imgDefIntensity.Image = CType(resources.GetObject("imgDefIntensity.Image"), System.Drawing.Image)
        Me.imgDefIntensity.Location = New System.Drawing.Point(89, 514)
        Me.imgDefIntensity.Name = "imgDefIntensity"
        Me.imgDefIntensity.Size = New System.Drawing.Size(75, 6)
        Me.imgDefIntensity.TabIndex = 156
        Me.imgDefIntensity.TabStop = False
        '
        'imgPlayerPref
        '
        Me.imgPlayerPref.Image = CType(resources.GetObject("imgPlayerPref.Image"), System.Drawing.Image)
        Me.imgPlayerPref.Location = New System.Drawing.Point(330, 418)
        Me.imgPlayerPref.Name = "imgPlayerPref"
        Me.imgPlayerPref.Size = New System.Drawing.Size(75, 6)
        Me.imgPlayerPref.TabIndex = 155
        Me.imgPlayerPref.TabStop = False
        '
        'imgRotation
        '
        Me.imgRotation.Image = CType(resources.GetObject("imgRotation.Image"), System.Drawing.Image)
        Me.imgRotation.Location = New System.Drawing.Point(89, 418)
        Me.imgRotation.Name = "imgRotation"
        Me.imgRotation.Size = New System.Drawing.Size(75, 6)
        Me.imgRotation.TabIndex = 154
        Me.imgRotation.TabStop = False
        '
        'chkRandom
        '
        Me.chkRandom.AutoSize = True
        Me.chkRandom.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRandom.Location = New System.Drawing.Point(723, 55)
        Me.chkRandom.Name = "chkRandom"
        Me.chkRandom.Size = New System.Drawing.Size(15, 14)
        Me.chkRandom.TabIndex = 133
        Me.chkRandom.UseVisualStyleBackColor = False
        '
        'cmbTemper
        '
        Me.cmbTemper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemper.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTemper.FormattingEnabled = True
        Me.cmbTemper.Location = New System.Drawing.Point(243, 318)
        Me.cmbTemper.Name = "cmbTemper"
        Me.cmbTemper.Size = New System.Drawing.Size(178, 22)
        Me.cmbTemper.TabIndex = 132
        '
        'cmbIntegrity
        '
        Me.cmbIntegrity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIntegrity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIntegrity.FormattingEnabled = True
        Me.cmbIntegrity.Location = New System.Drawing.Point(243, 292)
        Me.cmbIntegrity.Name = "cmbIntegrity"
        Me.cmbIntegrity.Size = New System.Drawing.Size(178, 22)
        Me.cmbIntegrity.TabIndex = 131
        '
        'cmbDiscipline
        '
        Me.cmbDiscipline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiscipline.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiscipline.FormattingEnabled = True
        Me.cmbDiscipline.Location = New System.Drawing.Point(243, 267)
        Me.cmbDiscipline.Name = "cmbDiscipline"
        Me.cmbDiscipline.Size = New System.Drawing.Size(178, 22)
        Me.cmbDiscipline.TabIndex = 130
        '
        'cmbAcademics
        '
        Me.cmbAcademics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcademics.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAcademics.FormattingEnabled = True
        Me.cmbAcademics.Location = New System.Drawing.Point(243, 242)
        Me.cmbAcademics.Name = "cmbAcademics"
        Me.cmbAcademics.Size = New System.Drawing.Size(178, 22)
        Me.cmbAcademics.TabIndex = 129
        '
        'cmbAmbition
        '
        Me.cmbAmbition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAmbition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAmbition.FormattingEnabled = True
        Me.cmbAmbition.Location = New System.Drawing.Point(243, 217)
        Me.cmbAmbition.Name = "cmbAmbition"
        Me.cmbAmbition.Size = New System.Drawing.Size(178, 22)
        Me.cmbAmbition.TabIndex = 128
        '
        'txtAge
        '
        Me.txtAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(243, 168)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(36, 20)
        Me.txtAge.TabIndex = 127
        Me.txtAge.Text = "35" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(243, 194)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(178, 20)
        Me.TextBox1.TabIndex = 126
        Me.TextBox1.Text = "password"
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(243, 143)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(178, 20)
        Me.txtLastName.TabIndex = 125
        Me.txtLastName.Text = "Lastname"
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(243, 118)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(178, 20)
        Me.txtFirstName.TabIndex = 124
        Me.txtFirstName.Text = "Firstname"
        '
        'butBrowse
        '
        Me.butBrowse.FlatAppearance.BorderSize = 0
        Me.butBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBrowse.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butBrowse.Location = New System.Drawing.Point(36, 215)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(105, 22)
        Me.butBrowse.TabIndex = 123
        Me.butBrowse.Text = "Browse"
        Me.butBrowse.UseVisualStyleBackColor = True
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(57, 115)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 122
        Me.imgCoach.TabStop = False
        '
        'butCancelGM
        '
        Me.butCancelGM.FlatAppearance.BorderSize = 0
        Me.butCancelGM.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancelGM.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butCancelGM.Location = New System.Drawing.Point(897, 27)
        Me.butCancelGM.Name = "butCancelGM"
        Me.butCancelGM.Size = New System.Drawing.Size(101, 21)
        Me.butCancelGM.TabIndex = 109
        Me.butCancelGM.Text = "Cancel"
        Me.butCancelGM.UseVisualStyleBackColor = True
        '
        'butSaveCoach
        '
        Me.butSaveCoach.FlatAppearance.BorderSize = 0
        Me.butSaveCoach.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSaveCoach.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butSaveCoach.Location = New System.Drawing.Point(787, 27)
        Me.butSaveCoach.Name = "butSaveCoach"
        Me.butSaveCoach.Size = New System.Drawing.Size(101, 21)
        Me.butSaveCoach.TabIndex = 108
        Me.butSaveCoach.Text = "Save Coach"
        Me.butSaveCoach.UseVisualStyleBackColor = True
        '
        'frmCommishOffice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraAddCoach)
        Me.Controls.Add(Me.fraEmail)
        Me.Controls.Add(Me.butImport)
        Me.Controls.Add(Me.butDownload)
        Me.Controls.Add(Me.butAddCoach)
        Me.Controls.Add(Me.chkRemove)
        Me.Controls.Add(Me.chkChangeTeam)
        Me.Controls.Add(Me.butSave)
        Me.Controls.Add(Me.cmbChangeTeams)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.cmbCoaches)
        Me.Controls.Add(Me.butImportDB)
        Me.Controls.Add(Me.butExportDB)
        Me.Controls.Add(Me.butHTML)
        Me.Controls.Add(Me.chkHumanOnly)
        Me.Controls.Add(Me.chkIndiv)
        Me.Controls.Add(Me.chkBoxScore2)
        Me.Controls.Add(Me.chkBoxScore1)
        Me.Controls.Add(Me.chkBoxScore0)
        Me.Controls.Add(Me.picHuman)
        Me.Controls.Add(Me.picDBOptions)
        Me.Controls.Add(Me.picAssnMgmt)
        Me.Controls.Add(Me.txtCommishPW)
        Me.Controls.Add(Me.butUpdateInfo)
        Me.Controls.Add(Me.txtFTPPassword)
        Me.Controls.Add(Me.txtFTPUser)
        Me.Controls.Add(Me.txtFTPSite)
        Me.Controls.Add(Me.butInbox)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCommishOffice"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAssnMgmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHuman, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picDBOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraEmail.ResumeLayout(False)
        Me.fraEmail.PerformLayout()
        CType(Me.EmailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAddCoach.ResumeLayout(False)
        Me.fraAddCoach.PerformLayout()
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDevPlayers_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruit_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalPot_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalDef_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalOff_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDevPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalPot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalDef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFullCtD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgZoneD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefCrash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffCrash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffPace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerPref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
