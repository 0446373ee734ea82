<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssignments
    Inherits LoadOnceForm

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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssignments))
        Me.picCover = New System.Windows.Forms.PictureBox()
        Me.cmbPractice19 = New System.Windows.Forms.ComboBox()
        Me.labSetUse19 = New System.Windows.Forms.Label()
        Me.cmbPractice18 = New System.Windows.Forms.ComboBox()
        Me.labSetUse18 = New System.Windows.Forms.Label()
        Me.cmbPractice17 = New System.Windows.Forms.ComboBox()
        Me.cmbPractice14 = New System.Windows.Forms.ComboBox()
        Me.labSetUse17 = New System.Windows.Forms.Label()
        Me.cmbPractice16 = New System.Windows.Forms.ComboBox()
        Me.cmbJob3 = New System.Windows.Forms.ComboBox()
        Me.labSetUse16 = New System.Windows.Forms.Label()
        Me.cmbPractice15 = New System.Windows.Forms.ComboBox()
        Me.labSetUse15 = New System.Windows.Forms.Label()
        Me.labCoachName3 = New System.Windows.Forms.Label()
        Me.labTimeLeft = New System.Windows.Forms.Label()
        Me.butSaveChanges = New System.Windows.Forms.Button()
        Me.cmbPractice20 = New System.Windows.Forms.ComboBox()
        Me.labSetUse20 = New System.Windows.Forms.Label()
        Me.imgCoach3 = New System.Windows.Forms.PictureBox()
        Me.labSetUse14 = New System.Windows.Forms.Label()
        Me.labPlayerDev3 = New System.Windows.Forms.Label()
        Me.labScouting3 = New System.Windows.Forms.Label()
        Me.labRecruiting3 = New System.Windows.Forms.Label()
        Me.labDefense3 = New System.Windows.Forms.Label()
        Me.labOffense3 = New System.Windows.Forms.Label()
        Me.imgPlayerDev3 = New System.Windows.Forms.PictureBox()
        Me.cmbPractice13 = New System.Windows.Forms.ComboBox()
        Me.labSetUse13 = New System.Windows.Forms.Label()
        Me.cmbPractice12 = New System.Windows.Forms.ComboBox()
        Me.labSetUse12 = New System.Windows.Forms.Label()
        Me.cmbPractice11 = New System.Windows.Forms.ComboBox()
        Me.labSetUse11 = New System.Windows.Forms.Label()
        Me.cmbPractice10 = New System.Windows.Forms.ComboBox()
        Me.labSetUse10 = New System.Windows.Forms.Label()
        Me.cmbPractice9 = New System.Windows.Forms.ComboBox()
        Me.labSetUse9 = New System.Windows.Forms.Label()
        Me.cmbPractice8 = New System.Windows.Forms.ComboBox()
        Me.labSetUse8 = New System.Windows.Forms.Label()
        Me.cmbPractice7 = New System.Windows.Forms.ComboBox()
        Me.labSetUse7 = New System.Windows.Forms.Label()
        Me.cmbPractice6 = New System.Windows.Forms.ComboBox()
        Me.labSetUse6 = New System.Windows.Forms.Label()
        Me.cmbPractice5 = New System.Windows.Forms.ComboBox()
        Me.labSetUse5 = New System.Windows.Forms.Label()
        Me.cmbPractice4 = New System.Windows.Forms.ComboBox()
        Me.labSetUse4 = New System.Windows.Forms.Label()
        Me.cmbPractice3 = New System.Windows.Forms.ComboBox()
        Me.labSetUse3 = New System.Windows.Forms.Label()
        Me.cmbPractice2 = New System.Windows.Forms.ComboBox()
        Me.labSetUse2 = New System.Windows.Forms.Label()
        Me.cmbPractice1 = New System.Windows.Forms.ComboBox()
        Me.labSetUse1 = New System.Windows.Forms.Label()
        Me.labPlayerDev2 = New System.Windows.Forms.Label()
        Me.labScouting2 = New System.Windows.Forms.Label()
        Me.labRecruiting2 = New System.Windows.Forms.Label()
        Me.labDefense2 = New System.Windows.Forms.Label()
        Me.labOffense2 = New System.Windows.Forms.Label()
        Me.imgPlayerDev2 = New System.Windows.Forms.PictureBox()
        Me.imgScouting2 = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting2 = New System.Windows.Forms.PictureBox()
        Me.imgDefense2 = New System.Windows.Forms.PictureBox()
        Me.imgOffense2 = New System.Windows.Forms.PictureBox()
        Me.cmbJob2 = New System.Windows.Forms.ComboBox()
        Me.labCoachName2 = New System.Windows.Forms.Label()
        Me.imgCoach2 = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting3 = New System.Windows.Forms.PictureBox()
        Me.imgDefense3 = New System.Windows.Forms.PictureBox()
        Me.imgOffense3 = New System.Windows.Forms.PictureBox()
        Me.imgScouting3 = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.imgScouting1 = New System.Windows.Forms.PictureBox()
        Me.imgPlayerDev1 = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting1 = New System.Windows.Forms.PictureBox()
        Me.labOffense1 = New System.Windows.Forms.Label()
        Me.imgDefense1 = New System.Windows.Forms.PictureBox()
        Me.labDefense1 = New System.Windows.Forms.Label()
        Me.imgOffense1 = New System.Windows.Forms.PictureBox()
        Me.labRecruiting1 = New System.Windows.Forms.Label()
        Me.imgCoach1 = New System.Windows.Forms.PictureBox()
        Me.labScouting1 = New System.Windows.Forms.Label()
        Me.cmbJob1 = New System.Windows.Forms.ComboBox()
        Me.labPlayerDev1 = New System.Windows.Forms.Label()
        Me.labCoachName1 = New System.Windows.Forms.Label()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerDev3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerDev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerDev1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picCover
        '
        Me.picCover.BackColor = System.Drawing.Color.Transparent
        Me.picCover.Image = CType(resources.GetObject("picCover.Image"), System.Drawing.Image)
        Me.picCover.Location = New System.Drawing.Point(593, 181)
        Me.picCover.Name = "picCover"
        Me.picCover.Size = New System.Drawing.Size(418, 379)
        Me.picCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCover.TabIndex = 467
        Me.picCover.TabStop = False
        '
        'cmbPractice19
        '
        Me.cmbPractice19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice19.FormattingEnabled = True
        Me.cmbPractice19.Location = New System.Drawing.Point(940, 465)
        Me.cmbPractice19.Name = "cmbPractice19"
        Me.cmbPractice19.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice19.TabIndex = 462
        '
        'labSetUse19
        '
        Me.labSetUse19.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse19.Location = New System.Drawing.Point(906, 469)
        Me.labSetUse19.Name = "labSetUse19"
        Me.labSetUse19.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse19.TabIndex = 461
        Me.labSetUse19.Text = "100"
        Me.labSetUse19.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice18
        '
        Me.cmbPractice18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice18.FormattingEnabled = True
        Me.cmbPractice18.Location = New System.Drawing.Point(940, 440)
        Me.cmbPractice18.Name = "cmbPractice18"
        Me.cmbPractice18.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice18.TabIndex = 460
        '
        'labSetUse18
        '
        Me.labSetUse18.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse18.Location = New System.Drawing.Point(906, 444)
        Me.labSetUse18.Name = "labSetUse18"
        Me.labSetUse18.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse18.TabIndex = 459
        Me.labSetUse18.Text = "100"
        Me.labSetUse18.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice17
        '
        Me.cmbPractice17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice17.FormattingEnabled = True
        Me.cmbPractice17.Location = New System.Drawing.Point(940, 415)
        Me.cmbPractice17.Name = "cmbPractice17"
        Me.cmbPractice17.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice17.TabIndex = 458
        '
        'cmbPractice14
        '
        Me.cmbPractice14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice14.FormattingEnabled = True
        Me.cmbPractice14.Location = New System.Drawing.Point(940, 317)
        Me.cmbPractice14.Name = "cmbPractice14"
        Me.cmbPractice14.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice14.TabIndex = 452
        '
        'labSetUse17
        '
        Me.labSetUse17.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse17.Location = New System.Drawing.Point(906, 419)
        Me.labSetUse17.Name = "labSetUse17"
        Me.labSetUse17.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse17.TabIndex = 457
        Me.labSetUse17.Text = "100"
        Me.labSetUse17.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice16
        '
        Me.cmbPractice16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice16.FormattingEnabled = True
        Me.cmbPractice16.Location = New System.Drawing.Point(940, 390)
        Me.cmbPractice16.Name = "cmbPractice16"
        Me.cmbPractice16.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice16.TabIndex = 456
        '
        'cmbJob3
        '
        Me.cmbJob3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJob3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbJob3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbJob3.FormattingEnabled = True
        Me.cmbJob3.Location = New System.Drawing.Point(183, 508)
        Me.cmbJob3.Name = "cmbJob3"
        Me.cmbJob3.Size = New System.Drawing.Size(163, 22)
        Me.cmbJob3.TabIndex = 426
        '
        'labSetUse16
        '
        Me.labSetUse16.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse16.Location = New System.Drawing.Point(906, 394)
        Me.labSetUse16.Name = "labSetUse16"
        Me.labSetUse16.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse16.TabIndex = 455
        Me.labSetUse16.Text = "100"
        Me.labSetUse16.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice15
        '
        Me.cmbPractice15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice15.FormattingEnabled = True
        Me.cmbPractice15.Location = New System.Drawing.Point(940, 342)
        Me.cmbPractice15.Name = "cmbPractice15"
        Me.cmbPractice15.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice15.TabIndex = 454
        '
        'labSetUse15
        '
        Me.labSetUse15.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse15.Location = New System.Drawing.Point(906, 346)
        Me.labSetUse15.Name = "labSetUse15"
        Me.labSetUse15.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse15.TabIndex = 453
        Me.labSetUse15.Text = "100"
        Me.labSetUse15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labCoachName3
        '
        Me.labCoachName3.AutoSize = True
        Me.labCoachName3.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labCoachName3.Location = New System.Drawing.Point(150, 483)
        Me.labCoachName3.Name = "labCoachName3"
        Me.labCoachName3.Size = New System.Drawing.Size(105, 19)
        Me.labCoachName3.TabIndex = 425
        Me.labCoachName3.Text = "Player Name"
        '
        'labTimeLeft
        '
        Me.labTimeLeft.BackColor = System.Drawing.Color.Transparent
        Me.labTimeLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTimeLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTimeLeft.Location = New System.Drawing.Point(851, 531)
        Me.labTimeLeft.Name = "labTimeLeft"
        Me.labTimeLeft.Size = New System.Drawing.Size(30, 14)
        Me.labTimeLeft.TabIndex = 465
        Me.labTimeLeft.Text = "100"
        Me.labTimeLeft.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butSaveChanges
        '
        Me.butSaveChanges.FlatAppearance.BorderSize = 0
        Me.butSaveChanges.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSaveChanges.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSaveChanges.Location = New System.Drawing.Point(887, 527)
        Me.butSaveChanges.Name = "butSaveChanges"
        Me.butSaveChanges.Size = New System.Drawing.Size(105, 21)
        Me.butSaveChanges.TabIndex = 466
        Me.butSaveChanges.Text = "Save Changes"
        Me.butSaveChanges.UseVisualStyleBackColor = True
        '
        'cmbPractice20
        '
        Me.cmbPractice20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice20.FormattingEnabled = True
        Me.cmbPractice20.Location = New System.Drawing.Point(940, 490)
        Me.cmbPractice20.Name = "cmbPractice20"
        Me.cmbPractice20.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice20.TabIndex = 464
        '
        'labSetUse20
        '
        Me.labSetUse20.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse20.Location = New System.Drawing.Point(906, 494)
        Me.labSetUse20.Name = "labSetUse20"
        Me.labSetUse20.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse20.TabIndex = 463
        Me.labSetUse20.Text = "100"
        Me.labSetUse20.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgCoach3
        '
        Me.imgCoach3.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach3.Location = New System.Drawing.Point(23, 448)
        Me.imgCoach3.Name = "imgCoach3"
        Me.imgCoach3.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach3.TabIndex = 424
        Me.imgCoach3.TabStop = False
        '
        'labSetUse14
        '
        Me.labSetUse14.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse14.Location = New System.Drawing.Point(906, 321)
        Me.labSetUse14.Name = "labSetUse14"
        Me.labSetUse14.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse14.TabIndex = 451
        Me.labSetUse14.Text = "100"
        Me.labSetUse14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPlayerDev3
        '
        Me.labPlayerDev3.AutoSize = True
        Me.labPlayerDev3.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPlayerDev3.Location = New System.Drawing.Point(551, 519)
        Me.labPlayerDev3.Name = "labPlayerDev3"
        Me.labPlayerDev3.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerDev3.TabIndex = 423
        Me.labPlayerDev3.Text = "100"
        '
        'labScouting3
        '
        Me.labScouting3.AutoSize = True
        Me.labScouting3.BackColor = System.Drawing.Color.Transparent
        Me.labScouting3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labScouting3.Location = New System.Drawing.Point(551, 503)
        Me.labScouting3.Name = "labScouting3"
        Me.labScouting3.Size = New System.Drawing.Size(25, 14)
        Me.labScouting3.TabIndex = 422
        Me.labScouting3.Text = "100"
        '
        'labRecruiting3
        '
        Me.labRecruiting3.AutoSize = True
        Me.labRecruiting3.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRecruiting3.Location = New System.Drawing.Point(551, 486)
        Me.labRecruiting3.Name = "labRecruiting3"
        Me.labRecruiting3.Size = New System.Drawing.Size(25, 14)
        Me.labRecruiting3.TabIndex = 421
        Me.labRecruiting3.Text = "100"
        '
        'labDefense3
        '
        Me.labDefense3.AutoSize = True
        Me.labDefense3.BackColor = System.Drawing.Color.Transparent
        Me.labDefense3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labDefense3.Location = New System.Drawing.Point(551, 470)
        Me.labDefense3.Name = "labDefense3"
        Me.labDefense3.Size = New System.Drawing.Size(25, 14)
        Me.labDefense3.TabIndex = 420
        Me.labDefense3.Text = "100"
        '
        'labOffense3
        '
        Me.labOffense3.AutoSize = True
        Me.labOffense3.BackColor = System.Drawing.Color.Transparent
        Me.labOffense3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labOffense3.Location = New System.Drawing.Point(551, 452)
        Me.labOffense3.Name = "labOffense3"
        Me.labOffense3.Size = New System.Drawing.Size(25, 14)
        Me.labOffense3.TabIndex = 419
        Me.labOffense3.Text = "100"
        '
        'imgPlayerDev3
        '
        Me.imgPlayerDev3.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev3.BackgroundImage = CType(resources.GetObject("imgPlayerDev3.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev3.Location = New System.Drawing.Point(474, 522)
        Me.imgPlayerDev3.Name = "imgPlayerDev3"
        Me.imgPlayerDev3.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev3.TabIndex = 418
        Me.imgPlayerDev3.TabStop = False
        '
        'cmbPractice13
        '
        Me.cmbPractice13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice13.FormattingEnabled = True
        Me.cmbPractice13.Location = New System.Drawing.Point(940, 292)
        Me.cmbPractice13.Name = "cmbPractice13"
        Me.cmbPractice13.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice13.TabIndex = 450
        '
        'labSetUse13
        '
        Me.labSetUse13.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse13.Location = New System.Drawing.Point(906, 296)
        Me.labSetUse13.Name = "labSetUse13"
        Me.labSetUse13.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse13.TabIndex = 449
        Me.labSetUse13.Text = "100"
        Me.labSetUse13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice12
        '
        Me.cmbPractice12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice12.FormattingEnabled = True
        Me.cmbPractice12.Location = New System.Drawing.Point(940, 267)
        Me.cmbPractice12.Name = "cmbPractice12"
        Me.cmbPractice12.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice12.TabIndex = 448
        '
        'labSetUse12
        '
        Me.labSetUse12.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse12.Location = New System.Drawing.Point(906, 271)
        Me.labSetUse12.Name = "labSetUse12"
        Me.labSetUse12.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse12.TabIndex = 447
        Me.labSetUse12.Text = "100"
        Me.labSetUse12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice11
        '
        Me.cmbPractice11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice11.FormattingEnabled = True
        Me.cmbPractice11.Location = New System.Drawing.Point(940, 242)
        Me.cmbPractice11.Name = "cmbPractice11"
        Me.cmbPractice11.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice11.TabIndex = 446
        '
        'labSetUse11
        '
        Me.labSetUse11.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse11.Location = New System.Drawing.Point(906, 246)
        Me.labSetUse11.Name = "labSetUse11"
        Me.labSetUse11.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse11.TabIndex = 445
        Me.labSetUse11.Text = "100"
        Me.labSetUse11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice10
        '
        Me.cmbPractice10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice10.FormattingEnabled = True
        Me.cmbPractice10.Location = New System.Drawing.Point(729, 467)
        Me.cmbPractice10.Name = "cmbPractice10"
        Me.cmbPractice10.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice10.TabIndex = 444
        '
        'labSetUse10
        '
        Me.labSetUse10.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse10.Location = New System.Drawing.Point(695, 471)
        Me.labSetUse10.Name = "labSetUse10"
        Me.labSetUse10.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse10.TabIndex = 443
        Me.labSetUse10.Text = "100"
        Me.labSetUse10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice9
        '
        Me.cmbPractice9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice9.FormattingEnabled = True
        Me.cmbPractice9.Location = New System.Drawing.Point(729, 442)
        Me.cmbPractice9.Name = "cmbPractice9"
        Me.cmbPractice9.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice9.TabIndex = 442
        '
        'labSetUse9
        '
        Me.labSetUse9.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse9.Location = New System.Drawing.Point(695, 446)
        Me.labSetUse9.Name = "labSetUse9"
        Me.labSetUse9.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse9.TabIndex = 441
        Me.labSetUse9.Text = "100"
        Me.labSetUse9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice8
        '
        Me.cmbPractice8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice8.FormattingEnabled = True
        Me.cmbPractice8.Location = New System.Drawing.Point(729, 417)
        Me.cmbPractice8.Name = "cmbPractice8"
        Me.cmbPractice8.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice8.TabIndex = 440
        '
        'labSetUse8
        '
        Me.labSetUse8.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse8.Location = New System.Drawing.Point(695, 421)
        Me.labSetUse8.Name = "labSetUse8"
        Me.labSetUse8.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse8.TabIndex = 439
        Me.labSetUse8.Text = "100"
        Me.labSetUse8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice7
        '
        Me.cmbPractice7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice7.FormattingEnabled = True
        Me.cmbPractice7.Location = New System.Drawing.Point(729, 392)
        Me.cmbPractice7.Name = "cmbPractice7"
        Me.cmbPractice7.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice7.TabIndex = 438
        '
        'labSetUse7
        '
        Me.labSetUse7.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse7.Location = New System.Drawing.Point(695, 396)
        Me.labSetUse7.Name = "labSetUse7"
        Me.labSetUse7.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse7.TabIndex = 437
        Me.labSetUse7.Text = "100"
        Me.labSetUse7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice6
        '
        Me.cmbPractice6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice6.FormattingEnabled = True
        Me.cmbPractice6.Location = New System.Drawing.Point(729, 367)
        Me.cmbPractice6.Name = "cmbPractice6"
        Me.cmbPractice6.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice6.TabIndex = 436
        '
        'labSetUse6
        '
        Me.labSetUse6.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse6.Location = New System.Drawing.Point(695, 371)
        Me.labSetUse6.Name = "labSetUse6"
        Me.labSetUse6.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse6.TabIndex = 435
        Me.labSetUse6.Text = "100"
        Me.labSetUse6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice5
        '
        Me.cmbPractice5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice5.FormattingEnabled = True
        Me.cmbPractice5.Location = New System.Drawing.Point(729, 342)
        Me.cmbPractice5.Name = "cmbPractice5"
        Me.cmbPractice5.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice5.TabIndex = 434
        '
        'labSetUse5
        '
        Me.labSetUse5.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse5.Location = New System.Drawing.Point(695, 346)
        Me.labSetUse5.Name = "labSetUse5"
        Me.labSetUse5.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse5.TabIndex = 433
        Me.labSetUse5.Text = "100"
        Me.labSetUse5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice4
        '
        Me.cmbPractice4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice4.FormattingEnabled = True
        Me.cmbPractice4.Location = New System.Drawing.Point(729, 317)
        Me.cmbPractice4.Name = "cmbPractice4"
        Me.cmbPractice4.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice4.TabIndex = 432
        '
        'labSetUse4
        '
        Me.labSetUse4.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse4.Location = New System.Drawing.Point(695, 321)
        Me.labSetUse4.Name = "labSetUse4"
        Me.labSetUse4.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse4.TabIndex = 431
        Me.labSetUse4.Text = "100"
        Me.labSetUse4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice3
        '
        Me.cmbPractice3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice3.FormattingEnabled = True
        Me.cmbPractice3.Location = New System.Drawing.Point(729, 292)
        Me.cmbPractice3.Name = "cmbPractice3"
        Me.cmbPractice3.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice3.TabIndex = 430
        '
        'labSetUse3
        '
        Me.labSetUse3.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse3.Location = New System.Drawing.Point(695, 296)
        Me.labSetUse3.Name = "labSetUse3"
        Me.labSetUse3.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse3.TabIndex = 429
        Me.labSetUse3.Text = "100"
        Me.labSetUse3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice2
        '
        Me.cmbPractice2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice2.FormattingEnabled = True
        Me.cmbPractice2.Location = New System.Drawing.Point(729, 267)
        Me.cmbPractice2.Name = "cmbPractice2"
        Me.cmbPractice2.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice2.TabIndex = 428
        '
        'labSetUse2
        '
        Me.labSetUse2.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse2.Location = New System.Drawing.Point(695, 271)
        Me.labSetUse2.Name = "labSetUse2"
        Me.labSetUse2.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse2.TabIndex = 427
        Me.labSetUse2.Text = "100"
        Me.labSetUse2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPractice1
        '
        Me.cmbPractice1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPractice1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPractice1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPractice1.FormattingEnabled = True
        Me.cmbPractice1.Location = New System.Drawing.Point(729, 242)
        Me.cmbPractice1.Name = "cmbPractice1"
        Me.cmbPractice1.Size = New System.Drawing.Size(65, 22)
        Me.cmbPractice1.TabIndex = 426
        '
        'labSetUse1
        '
        Me.labSetUse1.BackColor = System.Drawing.Color.Transparent
        Me.labSetUse1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSetUse1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSetUse1.Location = New System.Drawing.Point(695, 246)
        Me.labSetUse1.Name = "labSetUse1"
        Me.labSetUse1.Size = New System.Drawing.Size(30, 14)
        Me.labSetUse1.TabIndex = 425
        Me.labSetUse1.Text = "100"
        Me.labSetUse1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPlayerDev2
        '
        Me.labPlayerDev2.AutoSize = True
        Me.labPlayerDev2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPlayerDev2.Location = New System.Drawing.Point(551, 402)
        Me.labPlayerDev2.Name = "labPlayerDev2"
        Me.labPlayerDev2.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerDev2.TabIndex = 410
        Me.labPlayerDev2.Text = "100"
        '
        'labScouting2
        '
        Me.labScouting2.AutoSize = True
        Me.labScouting2.BackColor = System.Drawing.Color.Transparent
        Me.labScouting2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labScouting2.Location = New System.Drawing.Point(551, 386)
        Me.labScouting2.Name = "labScouting2"
        Me.labScouting2.Size = New System.Drawing.Size(25, 14)
        Me.labScouting2.TabIndex = 409
        Me.labScouting2.Text = "100"
        '
        'labRecruiting2
        '
        Me.labRecruiting2.AutoSize = True
        Me.labRecruiting2.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRecruiting2.Location = New System.Drawing.Point(551, 369)
        Me.labRecruiting2.Name = "labRecruiting2"
        Me.labRecruiting2.Size = New System.Drawing.Size(25, 14)
        Me.labRecruiting2.TabIndex = 408
        Me.labRecruiting2.Text = "100"
        '
        'labDefense2
        '
        Me.labDefense2.AutoSize = True
        Me.labDefense2.BackColor = System.Drawing.Color.Transparent
        Me.labDefense2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labDefense2.Location = New System.Drawing.Point(551, 353)
        Me.labDefense2.Name = "labDefense2"
        Me.labDefense2.Size = New System.Drawing.Size(25, 14)
        Me.labDefense2.TabIndex = 407
        Me.labDefense2.Text = "100"
        '
        'labOffense2
        '
        Me.labOffense2.AutoSize = True
        Me.labOffense2.BackColor = System.Drawing.Color.Transparent
        Me.labOffense2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labOffense2.Location = New System.Drawing.Point(551, 335)
        Me.labOffense2.Name = "labOffense2"
        Me.labOffense2.Size = New System.Drawing.Size(25, 14)
        Me.labOffense2.TabIndex = 406
        Me.labOffense2.Text = "100"
        '
        'imgPlayerDev2
        '
        Me.imgPlayerDev2.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev2.BackgroundImage = CType(resources.GetObject("imgPlayerDev2.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev2.Location = New System.Drawing.Point(474, 405)
        Me.imgPlayerDev2.Name = "imgPlayerDev2"
        Me.imgPlayerDev2.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev2.TabIndex = 405
        Me.imgPlayerDev2.TabStop = False
        '
        'imgScouting2
        '
        Me.imgScouting2.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting2.BackgroundImage = CType(resources.GetObject("imgScouting2.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting2.Location = New System.Drawing.Point(474, 388)
        Me.imgScouting2.Name = "imgScouting2"
        Me.imgScouting2.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting2.TabIndex = 404
        Me.imgScouting2.TabStop = False
        '
        'imgRecruiting2
        '
        Me.imgRecruiting2.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting2.BackgroundImage = CType(resources.GetObject("imgRecruiting2.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting2.Location = New System.Drawing.Point(474, 372)
        Me.imgRecruiting2.Name = "imgRecruiting2"
        Me.imgRecruiting2.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting2.TabIndex = 403
        Me.imgRecruiting2.TabStop = False
        '
        'imgDefense2
        '
        Me.imgDefense2.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense2.BackgroundImage = CType(resources.GetObject("imgDefense2.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense2.Location = New System.Drawing.Point(474, 355)
        Me.imgDefense2.Name = "imgDefense2"
        Me.imgDefense2.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense2.TabIndex = 402
        Me.imgDefense2.TabStop = False
        '
        'imgOffense2
        '
        Me.imgOffense2.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense2.BackgroundImage = CType(resources.GetObject("imgOffense2.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense2.Location = New System.Drawing.Point(474, 338)
        Me.imgOffense2.Name = "imgOffense2"
        Me.imgOffense2.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense2.TabIndex = 401
        Me.imgOffense2.TabStop = False
        '
        'cmbJob2
        '
        Me.cmbJob2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJob2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbJob2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbJob2.FormattingEnabled = True
        Me.cmbJob2.Location = New System.Drawing.Point(183, 391)
        Me.cmbJob2.Name = "cmbJob2"
        Me.cmbJob2.Size = New System.Drawing.Size(163, 22)
        Me.cmbJob2.TabIndex = 393
        '
        'labCoachName2
        '
        Me.labCoachName2.AutoSize = True
        Me.labCoachName2.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labCoachName2.Location = New System.Drawing.Point(150, 367)
        Me.labCoachName2.Name = "labCoachName2"
        Me.labCoachName2.Size = New System.Drawing.Size(105, 19)
        Me.labCoachName2.TabIndex = 392
        Me.labCoachName2.Text = "Player Name"
        '
        'imgCoach2
        '
        Me.imgCoach2.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach2.Location = New System.Drawing.Point(23, 330)
        Me.imgCoach2.Name = "imgCoach2"
        Me.imgCoach2.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach2.TabIndex = 391
        Me.imgCoach2.TabStop = False
        '
        'imgRecruiting3
        '
        Me.imgRecruiting3.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting3.BackgroundImage = CType(resources.GetObject("imgRecruiting3.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting3.Location = New System.Drawing.Point(474, 489)
        Me.imgRecruiting3.Name = "imgRecruiting3"
        Me.imgRecruiting3.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting3.TabIndex = 416
        Me.imgRecruiting3.TabStop = False
        '
        'imgDefense3
        '
        Me.imgDefense3.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense3.BackgroundImage = CType(resources.GetObject("imgDefense3.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense3.Location = New System.Drawing.Point(474, 472)
        Me.imgDefense3.Name = "imgDefense3"
        Me.imgDefense3.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense3.TabIndex = 415
        Me.imgDefense3.TabStop = False
        '
        'imgOffense3
        '
        Me.imgOffense3.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense3.BackgroundImage = CType(resources.GetObject("imgOffense3.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense3.Location = New System.Drawing.Point(474, 455)
        Me.imgOffense3.Name = "imgOffense3"
        Me.imgOffense3.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense3.TabIndex = 414
        Me.imgOffense3.TabStop = False
        '
        'imgScouting3
        '
        Me.imgScouting3.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting3.BackgroundImage = CType(resources.GetObject("imgScouting3.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting3.Location = New System.Drawing.Point(474, 505)
        Me.imgScouting3.Name = "imgScouting3"
        Me.imgScouting3.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting3.TabIndex = 417
        Me.imgScouting3.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(728, 100)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(107, 34)
        Me.labTeamName.TabIndex = 591
        Me.labTeamName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 589
        Me.imgLogo.TabStop = False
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
        Me.imgHeader.TabIndex = 590
        Me.imgHeader.TabStop = False
        '
        'cmbTeams
        '
        Me.cmbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeams.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeams.FormattingEnabled = True
        Me.cmbTeams.Location = New System.Drawing.Point(342, 69)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(195, 22)
        Me.cmbTeams.TabIndex = 593
        '
        'cmbConferences
        '
        Me.cmbConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConferences.FormattingEnabled = True
        Me.cmbConferences.Location = New System.Drawing.Point(104, 69)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(183, 22)
        Me.cmbConferences.TabIndex = 592
        '
        'imgScouting1
        '
        Me.imgScouting1.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting1.BackgroundImage = CType(resources.GetObject("imgScouting1.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting1.Location = New System.Drawing.Point(474, 271)
        Me.imgScouting1.Name = "imgScouting1"
        Me.imgScouting1.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting1.TabIndex = 394
        Me.imgScouting1.TabStop = False
        '
        'imgPlayerDev1
        '
        Me.imgPlayerDev1.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev1.BackgroundImage = CType(resources.GetObject("imgPlayerDev1.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev1.Location = New System.Drawing.Point(474, 288)
        Me.imgPlayerDev1.Name = "imgPlayerDev1"
        Me.imgPlayerDev1.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev1.TabIndex = 395
        Me.imgPlayerDev1.TabStop = False
        '
        'imgRecruiting1
        '
        Me.imgRecruiting1.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting1.BackgroundImage = CType(resources.GetObject("imgRecruiting1.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting1.Location = New System.Drawing.Point(474, 255)
        Me.imgRecruiting1.Name = "imgRecruiting1"
        Me.imgRecruiting1.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting1.TabIndex = 393
        Me.imgRecruiting1.TabStop = False
        '
        'labOffense1
        '
        Me.labOffense1.AutoSize = True
        Me.labOffense1.BackColor = System.Drawing.Color.Transparent
        Me.labOffense1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labOffense1.Location = New System.Drawing.Point(551, 217)
        Me.labOffense1.Name = "labOffense1"
        Me.labOffense1.Size = New System.Drawing.Size(25, 14)
        Me.labOffense1.TabIndex = 396
        Me.labOffense1.Text = "100"
        '
        'imgDefense1
        '
        Me.imgDefense1.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense1.BackgroundImage = CType(resources.GetObject("imgDefense1.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense1.Location = New System.Drawing.Point(474, 238)
        Me.imgDefense1.Name = "imgDefense1"
        Me.imgDefense1.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense1.TabIndex = 392
        Me.imgDefense1.TabStop = False
        '
        'labDefense1
        '
        Me.labDefense1.AutoSize = True
        Me.labDefense1.BackColor = System.Drawing.Color.Transparent
        Me.labDefense1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labDefense1.Location = New System.Drawing.Point(551, 235)
        Me.labDefense1.Name = "labDefense1"
        Me.labDefense1.Size = New System.Drawing.Size(25, 14)
        Me.labDefense1.TabIndex = 397
        Me.labDefense1.Text = "100"
        '
        'imgOffense1
        '
        Me.imgOffense1.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense1.BackgroundImage = CType(resources.GetObject("imgOffense1.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense1.Location = New System.Drawing.Point(474, 221)
        Me.imgOffense1.Name = "imgOffense1"
        Me.imgOffense1.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense1.TabIndex = 391
        Me.imgOffense1.TabStop = False
        '
        'labRecruiting1
        '
        Me.labRecruiting1.AutoSize = True
        Me.labRecruiting1.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRecruiting1.Location = New System.Drawing.Point(551, 251)
        Me.labRecruiting1.Name = "labRecruiting1"
        Me.labRecruiting1.Size = New System.Drawing.Size(25, 14)
        Me.labRecruiting1.TabIndex = 398
        Me.labRecruiting1.Text = "100"
        '
        'imgCoach1
        '
        Me.imgCoach1.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach1.Location = New System.Drawing.Point(23, 212)
        Me.imgCoach1.Name = "imgCoach1"
        Me.imgCoach1.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach1.TabIndex = 388
        Me.imgCoach1.TabStop = False
        '
        'labScouting1
        '
        Me.labScouting1.AutoSize = True
        Me.labScouting1.BackColor = System.Drawing.Color.Transparent
        Me.labScouting1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labScouting1.Location = New System.Drawing.Point(551, 268)
        Me.labScouting1.Name = "labScouting1"
        Me.labScouting1.Size = New System.Drawing.Size(25, 14)
        Me.labScouting1.TabIndex = 399
        Me.labScouting1.Text = "100"
        '
        'cmbJob1
        '
        Me.cmbJob1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbJob1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbJob1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbJob1.FormattingEnabled = True
        Me.cmbJob1.Location = New System.Drawing.Point(183, 274)
        Me.cmbJob1.Name = "cmbJob1"
        Me.cmbJob1.Size = New System.Drawing.Size(163, 22)
        Me.cmbJob1.TabIndex = 390
        '
        'labPlayerDev1
        '
        Me.labPlayerDev1.AutoSize = True
        Me.labPlayerDev1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPlayerDev1.Location = New System.Drawing.Point(551, 284)
        Me.labPlayerDev1.Name = "labPlayerDev1"
        Me.labPlayerDev1.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerDev1.TabIndex = 400
        Me.labPlayerDev1.Text = "100"
        '
        'labCoachName1
        '
        Me.labCoachName1.AutoSize = True
        Me.labCoachName1.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labCoachName1.Location = New System.Drawing.Point(150, 250)
        Me.labCoachName1.Name = "labCoachName1"
        Me.labCoachName1.Size = New System.Drawing.Size(105, 19)
        Me.labCoachName1.TabIndex = 389
        Me.labCoachName1.Text = "Player Name"
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 181)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 381)
        Me.imgBase.TabIndex = 594
        Me.imgBase.TabStop = False
        '
        'frmAssignments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.picCover)
        Me.Controls.Add(Me.cmbPractice10)
        Me.Controls.Add(Me.labTimeLeft)
        Me.Controls.Add(Me.labSetUse10)
        Me.Controls.Add(Me.cmbJob3)
        Me.Controls.Add(Me.cmbPractice9)
        Me.Controls.Add(Me.butSaveChanges)
        Me.Controls.Add(Me.labSetUse9)
        Me.Controls.Add(Me.labCoachName1)
        Me.Controls.Add(Me.cmbPractice8)
        Me.Controls.Add(Me.cmbPractice20)
        Me.Controls.Add(Me.labSetUse8)
        Me.Controls.Add(Me.labCoachName3)
        Me.Controls.Add(Me.cmbPractice7)
        Me.Controls.Add(Me.labSetUse20)
        Me.Controls.Add(Me.labSetUse7)
        Me.Controls.Add(Me.labPlayerDev2)
        Me.Controls.Add(Me.cmbPractice6)
        Me.Controls.Add(Me.cmbPractice19)
        Me.Controls.Add(Me.labSetUse6)
        Me.Controls.Add(Me.imgCoach3)
        Me.Controls.Add(Me.cmbPractice5)
        Me.Controls.Add(Me.labSetUse19)
        Me.Controls.Add(Me.labSetUse5)
        Me.Controls.Add(Me.labPlayerDev3)
        Me.Controls.Add(Me.cmbPractice4)
        Me.Controls.Add(Me.cmbPractice18)
        Me.Controls.Add(Me.labSetUse4)
        Me.Controls.Add(Me.labPlayerDev1)
        Me.Controls.Add(Me.cmbPractice3)
        Me.Controls.Add(Me.labSetUse18)
        Me.Controls.Add(Me.labSetUse3)
        Me.Controls.Add(Me.labScouting3)
        Me.Controls.Add(Me.cmbPractice2)
        Me.Controls.Add(Me.cmbPractice17)
        Me.Controls.Add(Me.labSetUse2)
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.cmbPractice1)
        Me.Controls.Add(Me.labSetUse1)
        Me.Controls.Add(Me.labSetUse17)
        Me.Controls.Add(Me.labRecruiting3)
        Me.Controls.Add(Me.cmbPractice16)
        Me.Controls.Add(Me.cmbJob1)
        Me.Controls.Add(Me.labSetUse16)
        Me.Controls.Add(Me.labDefense3)
        Me.Controls.Add(Me.cmbPractice15)
        Me.Controls.Add(Me.labScouting1)
        Me.Controls.Add(Me.labSetUse15)
        Me.Controls.Add(Me.labOffense3)
        Me.Controls.Add(Me.cmbPractice14)
        Me.Controls.Add(Me.labScouting2)
        Me.Controls.Add(Me.labSetUse14)
        Me.Controls.Add(Me.imgPlayerDev3)
        Me.Controls.Add(Me.cmbPractice13)
        Me.Controls.Add(Me.imgCoach1)
        Me.Controls.Add(Me.labSetUse13)
        Me.Controls.Add(Me.imgScouting3)
        Me.Controls.Add(Me.cmbPractice12)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.labSetUse12)
        Me.Controls.Add(Me.imgRecruiting3)
        Me.Controls.Add(Me.cmbPractice11)
        Me.Controls.Add(Me.labRecruiting1)
        Me.Controls.Add(Me.labSetUse11)
        Me.Controls.Add(Me.imgDefense3)
        Me.Controls.Add(Me.labRecruiting2)
        Me.Controls.Add(Me.imgOffense3)
        Me.Controls.Add(Me.imgOffense1)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.labDefense1)
        Me.Controls.Add(Me.labDefense2)
        Me.Controls.Add(Me.imgDefense1)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.labOffense1)
        Me.Controls.Add(Me.labOffense2)
        Me.Controls.Add(Me.imgRecruiting1)
        Me.Controls.Add(Me.imgPlayerDev1)
        Me.Controls.Add(Me.imgPlayerDev2)
        Me.Controls.Add(Me.imgScouting1)
        Me.Controls.Add(Me.imgScouting2)
        Me.Controls.Add(Me.imgRecruiting2)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgDefense2)
        Me.Controls.Add(Me.imgCoach2)
        Me.Controls.Add(Me.imgOffense2)
        Me.Controls.Add(Me.labCoachName2)
        Me.Controls.Add(Me.cmbJob2)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmAssignments"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerDev3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerDev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerDev1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picCover As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPractice19 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse19 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice18 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse18 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice17 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPractice14 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse17 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice16 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbJob3 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse16 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice15 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse15 As System.Windows.Forms.Label
    Friend WithEvents labCoachName3 As System.Windows.Forms.Label
    Friend WithEvents labTimeLeft As System.Windows.Forms.Label
    Friend WithEvents butSaveChanges As System.Windows.Forms.Button
    Friend WithEvents cmbPractice20 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse20 As System.Windows.Forms.Label
    Friend WithEvents imgCoach3 As System.Windows.Forms.PictureBox
    Friend WithEvents labSetUse14 As System.Windows.Forms.Label
    Friend WithEvents labPlayerDev3 As System.Windows.Forms.Label
    Friend WithEvents labScouting3 As System.Windows.Forms.Label
    Friend WithEvents labRecruiting3 As System.Windows.Forms.Label
    Friend WithEvents labDefense3 As System.Windows.Forms.Label
    Friend WithEvents labOffense3 As System.Windows.Forms.Label
    Friend WithEvents imgPlayerDev3 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPractice13 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse13 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice12 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse12 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice11 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse11 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice10 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse10 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice9 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse9 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice8 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse8 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice7 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse7 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice6 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse6 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice5 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse5 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice4 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse4 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice3 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse3 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice2 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse2 As System.Windows.Forms.Label
    Friend WithEvents cmbPractice1 As System.Windows.Forms.ComboBox
    Friend WithEvents labSetUse1 As System.Windows.Forms.Label
    Friend WithEvents labPlayerDev2 As System.Windows.Forms.Label
    Friend WithEvents labScouting2 As System.Windows.Forms.Label
    Friend WithEvents labRecruiting2 As System.Windows.Forms.Label
    Friend WithEvents labDefense2 As System.Windows.Forms.Label
    Friend WithEvents labOffense2 As System.Windows.Forms.Label
    Friend WithEvents imgPlayerDev2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScouting2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgRecruiting2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDefense2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgOffense2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbJob2 As System.Windows.Forms.ComboBox
    Friend WithEvents labCoachName2 As System.Windows.Forms.Label
    Friend WithEvents imgCoach2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgRecruiting3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgDefense3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgOffense3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgScouting3 As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents imgScouting1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayerDev1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgRecruiting1 As System.Windows.Forms.PictureBox
    Friend WithEvents labOffense1 As System.Windows.Forms.Label
    Friend WithEvents imgDefense1 As System.Windows.Forms.PictureBox
    Friend WithEvents labDefense1 As System.Windows.Forms.Label
    Friend WithEvents imgOffense1 As System.Windows.Forms.PictureBox
    Friend WithEvents labRecruiting1 As System.Windows.Forms.Label
    Friend WithEvents imgCoach1 As System.Windows.Forms.PictureBox
    Friend WithEvents labScouting1 As System.Windows.Forms.Label
    Friend WithEvents cmbJob1 As System.Windows.Forms.ComboBox
    Friend WithEvents labPlayerDev1 As System.Windows.Forms.Label
    Friend WithEvents labCoachName1 As System.Windows.Forms.Label
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
End Class
