Partial Class frmDaySchedule
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaySchedule))
        Me.labSPG4 = New System.Windows.Forms.Label()
        Me.labSPG3 = New System.Windows.Forms.Label()
        Me.labSPG2 = New System.Windows.Forms.Label()
        Me.labBPG5 = New System.Windows.Forms.Label()
        Me.labBPG4 = New System.Windows.Forms.Label()
        Me.labBPG3 = New System.Windows.Forms.Label()
        Me.labSPG1 = New System.Windows.Forms.Label()
        Me.butNext = New System.Windows.Forms.Button()
        Me.butPrev = New System.Windows.Forms.Button()
        Me.butShowGames = New System.Windows.Forms.PictureBox()
        Me.butShowTourneys = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labSPG5 = New System.Windows.Forms.Label()
        Me.labHomeTeam = New System.Windows.Forms.Label()
        Me.labBPG2 = New System.Windows.Forms.Label()
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox()
        Me.imgAwayLogo = New System.Windows.Forms.PictureBox()
        Me.labAwayScore = New System.Windows.Forms.Label()
        Me.labBPG1 = New System.Windows.Forms.Label()
        Me.labHomeScore = New System.Windows.Forms.Label()
        Me.labAwayColor = New System.Windows.Forms.Label()
        Me.labHomeColor = New System.Windows.Forms.Label()
        Me.labAPG5 = New System.Windows.Forms.Label()
        Me.labAPG4 = New System.Windows.Forms.Label()
        Me.labAPG3 = New System.Windows.Forms.Label()
        Me.labAPG2 = New System.Windows.Forms.Label()
        Me.labAPG1 = New System.Windows.Forms.Label()
        Me.labRPG5 = New System.Windows.Forms.Label()
        Me.labRPG4 = New System.Windows.Forms.Label()
        Me.labRPG3 = New System.Windows.Forms.Label()
        Me.labRPG2 = New System.Windows.Forms.Label()
        Me.labAwayTeam = New System.Windows.Forms.Label()
        Me.labRPG1 = New System.Windows.Forms.Label()
        Me.labPPG10 = New System.Windows.Forms.Label()
        Me.labPPG9 = New System.Windows.Forms.Label()
        Me.labPPG8 = New System.Windows.Forms.Label()
        Me.labPPG7 = New System.Windows.Forms.Label()
        Me.labPPG6 = New System.Windows.Forms.Label()
        Me.labPPG5 = New System.Windows.Forms.Label()
        Me.labPPG4 = New System.Windows.Forms.Label()
        Me.labPPG3 = New System.Windows.Forms.Label()
        Me.labPPG2 = New System.Windows.Forms.Label()
        Me.labPPG1 = New System.Windows.Forms.Label()
        Me.fraSimming1 = New System.Windows.Forms.Panel()
        Me.butStopSim = New System.Windows.Forms.Button()
        Me.imgProgressBar = New System.Windows.Forms.PictureBox()
        Me.labNewInjury = New System.Windows.Forms.Label()
        Me.chkEmailStop = New System.Windows.Forms.CheckBox()
        Me.chkInjuryStop = New System.Windows.Forms.CheckBox()
        Me.butPlaySimButton = New System.Windows.Forms.Button()
        Me.cmbDaysToSim = New System.Windows.Forms.ComboBox()
        Me.chkPlay16 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore16 = New System.Windows.Forms.PictureBox()
        Me.labGame16 = New System.Windows.Forms.Label()
        Me.chkPlay15 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore15 = New System.Windows.Forms.PictureBox()
        Me.labGame15 = New System.Windows.Forms.Label()
        Me.chkPlay14 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore14 = New System.Windows.Forms.PictureBox()
        Me.labGame14 = New System.Windows.Forms.Label()
        Me.chkPlay13 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore13 = New System.Windows.Forms.PictureBox()
        Me.labGame13 = New System.Windows.Forms.Label()
        Me.chkPlay12 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore12 = New System.Windows.Forms.PictureBox()
        Me.labGame12 = New System.Windows.Forms.Label()
        Me.chkPlay11 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore11 = New System.Windows.Forms.PictureBox()
        Me.labGame11 = New System.Windows.Forms.Label()
        Me.chkPlay10 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore10 = New System.Windows.Forms.PictureBox()
        Me.labGame10 = New System.Windows.Forms.Label()
        Me.chkPlay9 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore9 = New System.Windows.Forms.PictureBox()
        Me.labGame9 = New System.Windows.Forms.Label()
        Me.chkPlay8 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore8 = New System.Windows.Forms.PictureBox()
        Me.labGame8 = New System.Windows.Forms.Label()
        Me.chkPlay7 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore7 = New System.Windows.Forms.PictureBox()
        Me.labGame7 = New System.Windows.Forms.Label()
        Me.chkPlay6 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore6 = New System.Windows.Forms.PictureBox()
        Me.labGame6 = New System.Windows.Forms.Label()
        Me.chkPlay5 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore5 = New System.Windows.Forms.PictureBox()
        Me.labGame5 = New System.Windows.Forms.Label()
        Me.chkPlay4 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore4 = New System.Windows.Forms.PictureBox()
        Me.labGame4 = New System.Windows.Forms.Label()
        Me.chkPlay3 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore3 = New System.Windows.Forms.PictureBox()
        Me.labGame3 = New System.Windows.Forms.Label()
        Me.chkPlay2 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore2 = New System.Windows.Forms.PictureBox()
        Me.labGame2 = New System.Windows.Forms.Label()
        Me.chkPlay1 = New System.Windows.Forms.CheckBox()
        Me.imgBoxScore1 = New System.Windows.Forms.PictureBox()
        Me.labGame1 = New System.Windows.Forms.Label()
        Me.imgConfLogo = New System.Windows.Forms.PictureBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.cmbPickDay = New System.Windows.Forms.ComboBox()
        Me.labDay = New System.Windows.Forms.Label()
        Me.butPrevGroup = New System.Windows.Forms.Button()
        Me.butNextGroup = New System.Windows.Forms.Button()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.labConf = New System.Windows.Forms.Label()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.imgStripBase = New System.Windows.Forms.PictureBox()
        CType(Me.butShowGames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butShowTourneys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSimming1.SuspendLayout()
        CType(Me.imgProgressBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxScore1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgConfLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStripBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labSPG4
        '
        Me.labSPG4.AutoSize = True
        Me.labSPG4.BackColor = System.Drawing.Color.Transparent
        Me.labSPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG4.ForeColor = System.Drawing.Color.White
        Me.labSPG4.Location = New System.Drawing.Point(864, 464)
        Me.labSPG4.Name = "labSPG4"
        Me.labSPG4.Size = New System.Drawing.Size(106, 11)
        Me.labSPG4.TabIndex = 536
        Me.labSPG4.Text = "F. Lastname (TEM) - ##"
        Me.labSPG4.Visible = False
        '
        'labSPG3
        '
        Me.labSPG3.AutoSize = True
        Me.labSPG3.BackColor = System.Drawing.Color.Transparent
        Me.labSPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG3.ForeColor = System.Drawing.Color.White
        Me.labSPG3.Location = New System.Drawing.Point(864, 452)
        Me.labSPG3.Name = "labSPG3"
        Me.labSPG3.Size = New System.Drawing.Size(106, 11)
        Me.labSPG3.TabIndex = 535
        Me.labSPG3.Text = "F. Lastname (TEM) - ##"
        Me.labSPG3.Visible = False
        '
        'labSPG2
        '
        Me.labSPG2.AutoSize = True
        Me.labSPG2.BackColor = System.Drawing.Color.Transparent
        Me.labSPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2.ForeColor = System.Drawing.Color.White
        Me.labSPG2.Location = New System.Drawing.Point(864, 441)
        Me.labSPG2.Name = "labSPG2"
        Me.labSPG2.Size = New System.Drawing.Size(106, 11)
        Me.labSPG2.TabIndex = 534
        Me.labSPG2.Text = "F. Lastname (TEM) - ##"
        Me.labSPG2.Visible = False
        '
        'labBPG5
        '
        Me.labBPG5.AutoSize = True
        Me.labBPG5.BackColor = System.Drawing.Color.Transparent
        Me.labBPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG5.ForeColor = System.Drawing.Color.White
        Me.labBPG5.Location = New System.Drawing.Point(864, 385)
        Me.labBPG5.Name = "labBPG5"
        Me.labBPG5.Size = New System.Drawing.Size(106, 11)
        Me.labBPG5.TabIndex = 532
        Me.labBPG5.Text = "F. Lastname (TEM) - ##"
        Me.labBPG5.Visible = False
        '
        'labBPG4
        '
        Me.labBPG4.AutoSize = True
        Me.labBPG4.BackColor = System.Drawing.Color.Transparent
        Me.labBPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG4.ForeColor = System.Drawing.Color.White
        Me.labBPG4.Location = New System.Drawing.Point(864, 373)
        Me.labBPG4.Name = "labBPG4"
        Me.labBPG4.Size = New System.Drawing.Size(106, 11)
        Me.labBPG4.TabIndex = 531
        Me.labBPG4.Text = "F. Lastname (TEM) - ##"
        Me.labBPG4.Visible = False
        '
        'labBPG3
        '
        Me.labBPG3.AutoSize = True
        Me.labBPG3.BackColor = System.Drawing.Color.Transparent
        Me.labBPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG3.ForeColor = System.Drawing.Color.White
        Me.labBPG3.Location = New System.Drawing.Point(864, 362)
        Me.labBPG3.Name = "labBPG3"
        Me.labBPG3.Size = New System.Drawing.Size(106, 11)
        Me.labBPG3.TabIndex = 530
        Me.labBPG3.Text = "F. Lastname (TEM) - ##"
        Me.labBPG3.Visible = False
        '
        'labSPG1
        '
        Me.labSPG1.AutoSize = True
        Me.labSPG1.BackColor = System.Drawing.Color.Transparent
        Me.labSPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG1.ForeColor = System.Drawing.Color.White
        Me.labSPG1.Location = New System.Drawing.Point(864, 429)
        Me.labSPG1.Name = "labSPG1"
        Me.labSPG1.Size = New System.Drawing.Size(106, 11)
        Me.labSPG1.TabIndex = 533
        Me.labSPG1.Text = "F. Lastname (TEM) - ##"
        Me.labSPG1.Visible = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butNext.BackgroundImage = CType(resources.GetObject("butNext.BackgroundImage"), System.Drawing.Image)
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Location = New System.Drawing.Point(312, 70)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(20, 20)
        Me.butNext.TabIndex = 539
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butPrev
        '
        Me.butPrev.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butPrev.BackgroundImage = CType(resources.GetObject("butPrev.BackgroundImage"), System.Drawing.Image)
        Me.butPrev.FlatAppearance.BorderSize = 0
        Me.butPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrev.Location = New System.Drawing.Point(137, 70)
        Me.butPrev.Name = "butPrev"
        Me.butPrev.Size = New System.Drawing.Size(20, 20)
        Me.butPrev.TabIndex = 538
        Me.butPrev.UseVisualStyleBackColor = False
        '
        'butShowGames
        '
        Me.butShowGames.BackgroundImage = CType(resources.GetObject("butShowGames.BackgroundImage"), System.Drawing.Image)
        Me.butShowGames.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butShowGames.Location = New System.Drawing.Point(154, 139)
        Me.butShowGames.Name = "butShowGames"
        Me.butShowGames.Size = New System.Drawing.Size(128, 34)
        Me.butShowGames.TabIndex = 544
        Me.butShowGames.TabStop = False
        Me.butShowGames.Visible = False
        '
        'butShowTourneys
        '
        Me.butShowTourneys.BackgroundImage = CType(resources.GetObject("butShowTourneys.BackgroundImage"), System.Drawing.Image)
        Me.butShowTourneys.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butShowTourneys.Location = New System.Drawing.Point(281, 139)
        Me.butShowTourneys.Name = "butShowTourneys"
        Me.butShowTourneys.Size = New System.Drawing.Size(128, 34)
        Me.butShowTourneys.TabIndex = 545
        Me.butShowTourneys.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = CType(resources.GetObject("PictureBox2.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.Location = New System.Drawing.Point(281, 139)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(128, 34)
        Me.PictureBox2.TabIndex = 543
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(154, 139)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(128, 34)
        Me.PictureBox1.TabIndex = 542
        Me.PictureBox1.TabStop = False
        '
        'labSPG5
        '
        Me.labSPG5.AutoSize = True
        Me.labSPG5.BackColor = System.Drawing.Color.Transparent
        Me.labSPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG5.ForeColor = System.Drawing.Color.White
        Me.labSPG5.Location = New System.Drawing.Point(864, 475)
        Me.labSPG5.Name = "labSPG5"
        Me.labSPG5.Size = New System.Drawing.Size(106, 11)
        Me.labSPG5.TabIndex = 537
        Me.labSPG5.Text = "F. Lastname (TEM) - ##"
        Me.labSPG5.Visible = False
        '
        'labHomeTeam
        '
        Me.labHomeTeam.AutoSize = True
        Me.labHomeTeam.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam.Location = New System.Drawing.Point(575, 6)
        Me.labHomeTeam.Name = "labHomeTeam"
        Me.labHomeTeam.Size = New System.Drawing.Size(100, 19)
        Me.labHomeTeam.TabIndex = 110
        Me.labHomeTeam.Text = "Home Team"
        Me.labHomeTeam.UseMnemonic = False
        '
        'labBPG2
        '
        Me.labBPG2.AutoSize = True
        Me.labBPG2.BackColor = System.Drawing.Color.Transparent
        Me.labBPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2.ForeColor = System.Drawing.Color.White
        Me.labBPG2.Location = New System.Drawing.Point(864, 351)
        Me.labBPG2.Name = "labBPG2"
        Me.labBPG2.Size = New System.Drawing.Size(106, 11)
        Me.labBPG2.TabIndex = 529
        Me.labBPG2.Text = "F. Lastname (TEM) - ##"
        Me.labBPG2.Visible = False
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.Location = New System.Drawing.Point(531, 4)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(38, 38)
        Me.imgHomeLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo.TabIndex = 114
        Me.imgHomeLogo.TabStop = False
        '
        'imgAwayLogo
        '
        Me.imgAwayLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo.Location = New System.Drawing.Point(126, 4)
        Me.imgAwayLogo.Name = "imgAwayLogo"
        Me.imgAwayLogo.Size = New System.Drawing.Size(38, 38)
        Me.imgAwayLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayLogo.TabIndex = 113
        Me.imgAwayLogo.TabStop = False
        '
        'labAwayScore
        '
        Me.labAwayScore.AutoSize = True
        Me.labAwayScore.BackColor = System.Drawing.Color.Transparent
        Me.labAwayScore.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayScore.ForeColor = System.Drawing.Color.White
        Me.labAwayScore.Location = New System.Drawing.Point(357, 6)
        Me.labAwayScore.Name = "labAwayScore"
        Me.labAwayScore.Size = New System.Drawing.Size(63, 34)
        Me.labAwayScore.TabIndex = 111
        Me.labAwayScore.Text = "100"
        Me.labAwayScore.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labBPG1
        '
        Me.labBPG1.AutoSize = True
        Me.labBPG1.BackColor = System.Drawing.Color.Transparent
        Me.labBPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG1.ForeColor = System.Drawing.Color.White
        Me.labBPG1.Location = New System.Drawing.Point(864, 339)
        Me.labBPG1.Name = "labBPG1"
        Me.labBPG1.Size = New System.Drawing.Size(106, 11)
        Me.labBPG1.TabIndex = 528
        Me.labBPG1.Text = "F. Lastname (TEM) - ##"
        Me.labBPG1.Visible = False
        '
        'labHomeScore
        '
        Me.labHomeScore.AutoSize = True
        Me.labHomeScore.BackColor = System.Drawing.Color.Transparent
        Me.labHomeScore.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeScore.ForeColor = System.Drawing.Color.White
        Me.labHomeScore.Location = New System.Drawing.Point(465, 6)
        Me.labHomeScore.Name = "labHomeScore"
        Me.labHomeScore.Size = New System.Drawing.Size(63, 34)
        Me.labHomeScore.TabIndex = 112
        Me.labHomeScore.Text = "100"
        '
        'labAwayColor
        '
        Me.labAwayColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayColor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayColor.ForeColor = System.Drawing.Color.White
        Me.labAwayColor.Location = New System.Drawing.Point(171, 27)
        Me.labAwayColor.Name = "labAwayColor"
        Me.labAwayColor.Size = New System.Drawing.Size(185, 12)
        Me.labAwayColor.TabIndex = 116
        '
        'labHomeColor
        '
        Me.labHomeColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeColor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeColor.ForeColor = System.Drawing.Color.White
        Me.labHomeColor.Location = New System.Drawing.Point(575, 27)
        Me.labHomeColor.Name = "labHomeColor"
        Me.labHomeColor.Size = New System.Drawing.Size(185, 12)
        Me.labHomeColor.TabIndex = 115
        '
        'labAPG5
        '
        Me.labAPG5.AutoSize = True
        Me.labAPG5.BackColor = System.Drawing.Color.Transparent
        Me.labAPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG5.ForeColor = System.Drawing.Color.White
        Me.labAPG5.Location = New System.Drawing.Point(864, 296)
        Me.labAPG5.Name = "labAPG5"
        Me.labAPG5.Size = New System.Drawing.Size(106, 11)
        Me.labAPG5.TabIndex = 527
        Me.labAPG5.Text = "F. Lastname (TEM) - ##"
        Me.labAPG5.Visible = False
        '
        'labAPG4
        '
        Me.labAPG4.AutoSize = True
        Me.labAPG4.BackColor = System.Drawing.Color.Transparent
        Me.labAPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG4.ForeColor = System.Drawing.Color.White
        Me.labAPG4.Location = New System.Drawing.Point(864, 284)
        Me.labAPG4.Name = "labAPG4"
        Me.labAPG4.Size = New System.Drawing.Size(106, 11)
        Me.labAPG4.TabIndex = 526
        Me.labAPG4.Text = "F. Lastname (TEM) - ##"
        Me.labAPG4.Visible = False
        '
        'labAPG3
        '
        Me.labAPG3.AutoSize = True
        Me.labAPG3.BackColor = System.Drawing.Color.Transparent
        Me.labAPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG3.ForeColor = System.Drawing.Color.White
        Me.labAPG3.Location = New System.Drawing.Point(864, 272)
        Me.labAPG3.Name = "labAPG3"
        Me.labAPG3.Size = New System.Drawing.Size(106, 11)
        Me.labAPG3.TabIndex = 525
        Me.labAPG3.Text = "F. Lastname (TEM) - ##"
        Me.labAPG3.Visible = False
        '
        'labAPG2
        '
        Me.labAPG2.AutoSize = True
        Me.labAPG2.BackColor = System.Drawing.Color.Transparent
        Me.labAPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2.ForeColor = System.Drawing.Color.White
        Me.labAPG2.Location = New System.Drawing.Point(864, 261)
        Me.labAPG2.Name = "labAPG2"
        Me.labAPG2.Size = New System.Drawing.Size(106, 11)
        Me.labAPG2.TabIndex = 524
        Me.labAPG2.Text = "F. Lastname (TEM) - ##"
        Me.labAPG2.Visible = False
        '
        'labAPG1
        '
        Me.labAPG1.AutoSize = True
        Me.labAPG1.BackColor = System.Drawing.Color.Transparent
        Me.labAPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG1.ForeColor = System.Drawing.Color.White
        Me.labAPG1.Location = New System.Drawing.Point(864, 249)
        Me.labAPG1.Name = "labAPG1"
        Me.labAPG1.Size = New System.Drawing.Size(106, 11)
        Me.labAPG1.TabIndex = 523
        Me.labAPG1.Text = "F. Lastname (TEM) - ##"
        Me.labAPG1.Visible = False
        '
        'labRPG5
        '
        Me.labRPG5.AutoSize = True
        Me.labRPG5.BackColor = System.Drawing.Color.Transparent
        Me.labRPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG5.ForeColor = System.Drawing.Color.White
        Me.labRPG5.Location = New System.Drawing.Point(682, 444)
        Me.labRPG5.Name = "labRPG5"
        Me.labRPG5.Size = New System.Drawing.Size(106, 11)
        Me.labRPG5.TabIndex = 522
        Me.labRPG5.Text = "F. Lastname (TEM) - ##"
        Me.labRPG5.Visible = False
        '
        'labRPG4
        '
        Me.labRPG4.AutoSize = True
        Me.labRPG4.BackColor = System.Drawing.Color.Transparent
        Me.labRPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG4.ForeColor = System.Drawing.Color.White
        Me.labRPG4.Location = New System.Drawing.Point(682, 433)
        Me.labRPG4.Name = "labRPG4"
        Me.labRPG4.Size = New System.Drawing.Size(106, 11)
        Me.labRPG4.TabIndex = 521
        Me.labRPG4.Text = "F. Lastname (TEM) - ##"
        Me.labRPG4.Visible = False
        '
        'labRPG3
        '
        Me.labRPG3.AutoSize = True
        Me.labRPG3.BackColor = System.Drawing.Color.Transparent
        Me.labRPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG3.ForeColor = System.Drawing.Color.White
        Me.labRPG3.Location = New System.Drawing.Point(682, 422)
        Me.labRPG3.Name = "labRPG3"
        Me.labRPG3.Size = New System.Drawing.Size(106, 11)
        Me.labRPG3.TabIndex = 520
        Me.labRPG3.Text = "F. Lastname (TEM) - ##"
        Me.labRPG3.Visible = False
        '
        'labRPG2
        '
        Me.labRPG2.AutoSize = True
        Me.labRPG2.BackColor = System.Drawing.Color.Transparent
        Me.labRPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2.ForeColor = System.Drawing.Color.White
        Me.labRPG2.Location = New System.Drawing.Point(682, 411)
        Me.labRPG2.Name = "labRPG2"
        Me.labRPG2.Size = New System.Drawing.Size(106, 11)
        Me.labRPG2.TabIndex = 519
        Me.labRPG2.Text = "F. Lastname (TEM) - ##"
        Me.labRPG2.Visible = False
        '
        'labAwayTeam
        '
        Me.labAwayTeam.AutoSize = True
        Me.labAwayTeam.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam.Location = New System.Drawing.Point(171, 6)
        Me.labAwayTeam.Name = "labAwayTeam"
        Me.labAwayTeam.Size = New System.Drawing.Size(97, 19)
        Me.labAwayTeam.TabIndex = 109
        Me.labAwayTeam.Text = "Away Team"
        Me.labAwayTeam.UseMnemonic = False
        '
        'labRPG1
        '
        Me.labRPG1.AutoSize = True
        Me.labRPG1.BackColor = System.Drawing.Color.Transparent
        Me.labRPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG1.ForeColor = System.Drawing.Color.White
        Me.labRPG1.Location = New System.Drawing.Point(682, 399)
        Me.labRPG1.Name = "labRPG1"
        Me.labRPG1.Size = New System.Drawing.Size(106, 11)
        Me.labRPG1.TabIndex = 518
        Me.labRPG1.Text = "F. Lastname (TEM) - ##"
        Me.labRPG1.Visible = False
        '
        'labPPG10
        '
        Me.labPPG10.AutoSize = True
        Me.labPPG10.BackColor = System.Drawing.Color.Transparent
        Me.labPPG10.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG10.ForeColor = System.Drawing.Color.White
        Me.labPPG10.Location = New System.Drawing.Point(682, 350)
        Me.labPPG10.Name = "labPPG10"
        Me.labPPG10.Size = New System.Drawing.Size(106, 11)
        Me.labPPG10.TabIndex = 517
        Me.labPPG10.Text = "F. Lastname (TEM) - ##"
        Me.labPPG10.Visible = False
        '
        'labPPG9
        '
        Me.labPPG9.AutoSize = True
        Me.labPPG9.BackColor = System.Drawing.Color.Transparent
        Me.labPPG9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG9.ForeColor = System.Drawing.Color.White
        Me.labPPG9.Location = New System.Drawing.Point(682, 339)
        Me.labPPG9.Name = "labPPG9"
        Me.labPPG9.Size = New System.Drawing.Size(106, 11)
        Me.labPPG9.TabIndex = 516
        Me.labPPG9.Text = "F. Lastname (TEM) - ##"
        Me.labPPG9.Visible = False
        '
        'labPPG8
        '
        Me.labPPG8.AutoSize = True
        Me.labPPG8.BackColor = System.Drawing.Color.Transparent
        Me.labPPG8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG8.ForeColor = System.Drawing.Color.White
        Me.labPPG8.Location = New System.Drawing.Point(682, 328)
        Me.labPPG8.Name = "labPPG8"
        Me.labPPG8.Size = New System.Drawing.Size(106, 11)
        Me.labPPG8.TabIndex = 515
        Me.labPPG8.Text = "F. Lastname (TEM) - ##"
        Me.labPPG8.Visible = False
        '
        'labPPG7
        '
        Me.labPPG7.AutoSize = True
        Me.labPPG7.BackColor = System.Drawing.Color.Transparent
        Me.labPPG7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG7.ForeColor = System.Drawing.Color.White
        Me.labPPG7.Location = New System.Drawing.Point(682, 316)
        Me.labPPG7.Name = "labPPG7"
        Me.labPPG7.Size = New System.Drawing.Size(106, 11)
        Me.labPPG7.TabIndex = 514
        Me.labPPG7.Text = "F. Lastname (TEM) - ##"
        Me.labPPG7.Visible = False
        '
        'labPPG6
        '
        Me.labPPG6.AutoSize = True
        Me.labPPG6.BackColor = System.Drawing.Color.Transparent
        Me.labPPG6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG6.ForeColor = System.Drawing.Color.White
        Me.labPPG6.Location = New System.Drawing.Point(682, 304)
        Me.labPPG6.Name = "labPPG6"
        Me.labPPG6.Size = New System.Drawing.Size(106, 11)
        Me.labPPG6.TabIndex = 513
        Me.labPPG6.Text = "F. Lastname (TEM) - ##"
        Me.labPPG6.Visible = False
        '
        'labPPG5
        '
        Me.labPPG5.AutoSize = True
        Me.labPPG5.BackColor = System.Drawing.Color.Transparent
        Me.labPPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG5.ForeColor = System.Drawing.Color.White
        Me.labPPG5.Location = New System.Drawing.Point(682, 293)
        Me.labPPG5.Name = "labPPG5"
        Me.labPPG5.Size = New System.Drawing.Size(106, 11)
        Me.labPPG5.TabIndex = 512
        Me.labPPG5.Text = "F. Lastname (TEM) - ##"
        Me.labPPG5.Visible = False
        '
        'labPPG4
        '
        Me.labPPG4.AutoSize = True
        Me.labPPG4.BackColor = System.Drawing.Color.Transparent
        Me.labPPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG4.ForeColor = System.Drawing.Color.White
        Me.labPPG4.Location = New System.Drawing.Point(682, 281)
        Me.labPPG4.Name = "labPPG4"
        Me.labPPG4.Size = New System.Drawing.Size(106, 11)
        Me.labPPG4.TabIndex = 511
        Me.labPPG4.Text = "F. Lastname (TEM) - ##"
        Me.labPPG4.Visible = False
        '
        'labPPG3
        '
        Me.labPPG3.AutoSize = True
        Me.labPPG3.BackColor = System.Drawing.Color.Transparent
        Me.labPPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG3.ForeColor = System.Drawing.Color.White
        Me.labPPG3.Location = New System.Drawing.Point(682, 270)
        Me.labPPG3.Name = "labPPG3"
        Me.labPPG3.Size = New System.Drawing.Size(106, 11)
        Me.labPPG3.TabIndex = 510
        Me.labPPG3.Text = "F. Lastname (TEM) - ##"
        Me.labPPG3.Visible = False
        '
        'labPPG2
        '
        Me.labPPG2.AutoSize = True
        Me.labPPG2.BackColor = System.Drawing.Color.Transparent
        Me.labPPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2.ForeColor = System.Drawing.Color.White
        Me.labPPG2.Location = New System.Drawing.Point(682, 259)
        Me.labPPG2.Name = "labPPG2"
        Me.labPPG2.Size = New System.Drawing.Size(106, 11)
        Me.labPPG2.TabIndex = 509
        Me.labPPG2.Text = "F. Lastname (TEM) - ##"
        Me.labPPG2.Visible = False
        '
        'labPPG1
        '
        Me.labPPG1.AutoSize = True
        Me.labPPG1.BackColor = System.Drawing.Color.Transparent
        Me.labPPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG1.ForeColor = System.Drawing.Color.White
        Me.labPPG1.Location = New System.Drawing.Point(682, 247)
        Me.labPPG1.Name = "labPPG1"
        Me.labPPG1.Size = New System.Drawing.Size(106, 11)
        Me.labPPG1.TabIndex = 508
        Me.labPPG1.Text = "F. Lastname (TEM) - ##"
        Me.labPPG1.Visible = False
        '
        'fraSimming1
        '
        Me.fraSimming1.BackgroundImage = CType(resources.GetObject("fraSimming1.BackgroundImage"), System.Drawing.Image)
        Me.fraSimming1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fraSimming1.Controls.Add(Me.butStopSim)
        Me.fraSimming1.Controls.Add(Me.imgProgressBar)
        Me.fraSimming1.Controls.Add(Me.labAwayTeam)
        Me.fraSimming1.Controls.Add(Me.labHomeTeam)
        Me.fraSimming1.Controls.Add(Me.imgHomeLogo)
        Me.fraSimming1.Controls.Add(Me.imgAwayLogo)
        Me.fraSimming1.Controls.Add(Me.labAwayScore)
        Me.fraSimming1.Controls.Add(Me.labHomeScore)
        Me.fraSimming1.Controls.Add(Me.labAwayColor)
        Me.fraSimming1.Controls.Add(Me.labHomeColor)
        Me.fraSimming1.Location = New System.Drawing.Point(0, 510)
        Me.fraSimming1.Name = "fraSimming1"
        Me.fraSimming1.Size = New System.Drawing.Size(1014, 45)
        Me.fraSimming1.TabIndex = 454
        Me.fraSimming1.Visible = False
        '
        'butStopSim
        '
        Me.butStopSim.Enabled = False
        Me.butStopSim.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butStopSim.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butStopSim.Location = New System.Drawing.Point(817, 22)
        Me.butStopSim.Name = "butStopSim"
        Me.butStopSim.Size = New System.Drawing.Size(146, 20)
        Me.butStopSim.TabIndex = 118
        Me.butStopSim.Text = "Stop Simulation"
        Me.butStopSim.UseVisualStyleBackColor = True
        '
        'imgProgressBar
        '
        Me.imgProgressBar.Image = CType(resources.GetObject("imgProgressBar.Image"), System.Drawing.Image)
        Me.imgProgressBar.Location = New System.Drawing.Point(767, 10)
        Me.imgProgressBar.Name = "imgProgressBar"
        Me.imgProgressBar.Size = New System.Drawing.Size(228, 10)
        Me.imgProgressBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgProgressBar.TabIndex = 117
        Me.imgProgressBar.TabStop = False
        '
        'labNewInjury
        '
        Me.labNewInjury.AutoSize = True
        Me.labNewInjury.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.labNewInjury.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNewInjury.ForeColor = System.Drawing.Color.Red
        Me.labNewInjury.Location = New System.Drawing.Point(746, 516)
        Me.labNewInjury.Name = "labNewInjury"
        Me.labNewInjury.Size = New System.Drawing.Size(102, 16)
        Me.labNewInjury.TabIndex = 507
        Me.labNewInjury.Text = "Injured Player!"
        Me.labNewInjury.Visible = False
        '
        'chkEmailStop
        '
        Me.chkEmailStop.AutoSize = True
        Me.chkEmailStop.BackColor = System.Drawing.Color.Transparent
        Me.chkEmailStop.Checked = True
        Me.chkEmailStop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEmailStop.Location = New System.Drawing.Point(724, 535)
        Me.chkEmailStop.Name = "chkEmailStop"
        Me.chkEmailStop.Size = New System.Drawing.Size(15, 14)
        Me.chkEmailStop.TabIndex = 506
        Me.chkEmailStop.UseVisualStyleBackColor = False
        '
        'chkInjuryStop
        '
        Me.chkInjuryStop.AutoSize = True
        Me.chkInjuryStop.BackColor = System.Drawing.Color.Transparent
        Me.chkInjuryStop.Checked = True
        Me.chkInjuryStop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInjuryStop.Location = New System.Drawing.Point(724, 517)
        Me.chkInjuryStop.Name = "chkInjuryStop"
        Me.chkInjuryStop.Size = New System.Drawing.Size(15, 14)
        Me.chkInjuryStop.TabIndex = 505
        Me.chkInjuryStop.UseVisualStyleBackColor = False
        '
        'butPlaySimButton
        '
        Me.butPlaySimButton.Enabled = False
        Me.butPlaySimButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPlaySimButton.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPlaySimButton.Location = New System.Drawing.Point(856, 524)
        Me.butPlaySimButton.Name = "butPlaySimButton"
        Me.butPlaySimButton.Size = New System.Drawing.Size(146, 20)
        Me.butPlaySimButton.TabIndex = 504
        Me.butPlaySimButton.Text = "Play/Sim Games"
        Me.butPlaySimButton.UseVisualStyleBackColor = True
        '
        'cmbDaysToSim
        '
        Me.cmbDaysToSim.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDaysToSim.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDaysToSim.FormattingEnabled = True
        Me.cmbDaysToSim.Location = New System.Drawing.Point(253, 522)
        Me.cmbDaysToSim.Name = "cmbDaysToSim"
        Me.cmbDaysToSim.Size = New System.Drawing.Size(183, 22)
        Me.cmbDaysToSim.TabIndex = 503
        '
        'chkPlay16
        '
        Me.chkPlay16.AutoSize = True
        Me.chkPlay16.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay16.Location = New System.Drawing.Point(43, 490)
        Me.chkPlay16.Name = "chkPlay16"
        Me.chkPlay16.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay16.TabIndex = 502
        Me.chkPlay16.UseVisualStyleBackColor = False
        Me.chkPlay16.Visible = False
        '
        'imgBoxScore16
        '
        Me.imgBoxScore16.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore16.Image = CType(resources.GetObject("imgBoxScore16.Image"), System.Drawing.Image)
        Me.imgBoxScore16.Location = New System.Drawing.Point(425, 490)
        Me.imgBoxScore16.Name = "imgBoxScore16"
        Me.imgBoxScore16.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore16.TabIndex = 501
        Me.imgBoxScore16.TabStop = False
        Me.imgBoxScore16.Visible = False
        '
        'labGame16
        '
        Me.labGame16.AutoSize = True
        Me.labGame16.BackColor = System.Drawing.Color.Transparent
        Me.labGame16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame16.ForeColor = System.Drawing.Color.White
        Me.labGame16.Location = New System.Drawing.Point(66, 490)
        Me.labGame16.Name = "labGame16"
        Me.labGame16.Size = New System.Drawing.Size(140, 14)
        Me.labGame16.TabIndex = 500
        Me.labGame16.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame16.UseMnemonic = False
        Me.labGame16.Visible = False
        '
        'chkPlay15
        '
        Me.chkPlay15.AutoSize = True
        Me.chkPlay15.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay15.Location = New System.Drawing.Point(43, 472)
        Me.chkPlay15.Name = "chkPlay15"
        Me.chkPlay15.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay15.TabIndex = 499
        Me.chkPlay15.UseVisualStyleBackColor = False
        Me.chkPlay15.Visible = False
        '
        'imgBoxScore15
        '
        Me.imgBoxScore15.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore15.Image = CType(resources.GetObject("imgBoxScore15.Image"), System.Drawing.Image)
        Me.imgBoxScore15.Location = New System.Drawing.Point(425, 472)
        Me.imgBoxScore15.Name = "imgBoxScore15"
        Me.imgBoxScore15.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore15.TabIndex = 498
        Me.imgBoxScore15.TabStop = False
        Me.imgBoxScore15.Visible = False
        '
        'labGame15
        '
        Me.labGame15.AutoSize = True
        Me.labGame15.BackColor = System.Drawing.Color.Transparent
        Me.labGame15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame15.ForeColor = System.Drawing.Color.White
        Me.labGame15.Location = New System.Drawing.Point(66, 472)
        Me.labGame15.Name = "labGame15"
        Me.labGame15.Size = New System.Drawing.Size(140, 14)
        Me.labGame15.TabIndex = 497
        Me.labGame15.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame15.UseMnemonic = False
        Me.labGame15.Visible = False
        '
        'chkPlay14
        '
        Me.chkPlay14.AutoSize = True
        Me.chkPlay14.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay14.Location = New System.Drawing.Point(43, 454)
        Me.chkPlay14.Name = "chkPlay14"
        Me.chkPlay14.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay14.TabIndex = 496
        Me.chkPlay14.UseVisualStyleBackColor = False
        Me.chkPlay14.Visible = False
        '
        'imgBoxScore14
        '
        Me.imgBoxScore14.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore14.Image = CType(resources.GetObject("imgBoxScore14.Image"), System.Drawing.Image)
        Me.imgBoxScore14.Location = New System.Drawing.Point(425, 454)
        Me.imgBoxScore14.Name = "imgBoxScore14"
        Me.imgBoxScore14.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore14.TabIndex = 495
        Me.imgBoxScore14.TabStop = False
        Me.imgBoxScore14.Visible = False
        '
        'labGame14
        '
        Me.labGame14.AutoSize = True
        Me.labGame14.BackColor = System.Drawing.Color.Transparent
        Me.labGame14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame14.ForeColor = System.Drawing.Color.White
        Me.labGame14.Location = New System.Drawing.Point(66, 454)
        Me.labGame14.Name = "labGame14"
        Me.labGame14.Size = New System.Drawing.Size(140, 14)
        Me.labGame14.TabIndex = 494
        Me.labGame14.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame14.UseMnemonic = False
        Me.labGame14.Visible = False
        '
        'chkPlay13
        '
        Me.chkPlay13.AutoSize = True
        Me.chkPlay13.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay13.Location = New System.Drawing.Point(43, 436)
        Me.chkPlay13.Name = "chkPlay13"
        Me.chkPlay13.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay13.TabIndex = 493
        Me.chkPlay13.UseVisualStyleBackColor = False
        Me.chkPlay13.Visible = False
        '
        'imgBoxScore13
        '
        Me.imgBoxScore13.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore13.Image = CType(resources.GetObject("imgBoxScore13.Image"), System.Drawing.Image)
        Me.imgBoxScore13.Location = New System.Drawing.Point(425, 436)
        Me.imgBoxScore13.Name = "imgBoxScore13"
        Me.imgBoxScore13.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore13.TabIndex = 492
        Me.imgBoxScore13.TabStop = False
        Me.imgBoxScore13.Visible = False
        '
        'labGame13
        '
        Me.labGame13.AutoSize = True
        Me.labGame13.BackColor = System.Drawing.Color.Transparent
        Me.labGame13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame13.ForeColor = System.Drawing.Color.White
        Me.labGame13.Location = New System.Drawing.Point(66, 436)
        Me.labGame13.Name = "labGame13"
        Me.labGame13.Size = New System.Drawing.Size(140, 14)
        Me.labGame13.TabIndex = 491
        Me.labGame13.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame13.UseMnemonic = False
        Me.labGame13.Visible = False
        '
        'chkPlay12
        '
        Me.chkPlay12.AutoSize = True
        Me.chkPlay12.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay12.Location = New System.Drawing.Point(43, 418)
        Me.chkPlay12.Name = "chkPlay12"
        Me.chkPlay12.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay12.TabIndex = 490
        Me.chkPlay12.UseVisualStyleBackColor = False
        Me.chkPlay12.Visible = False
        '
        'imgBoxScore12
        '
        Me.imgBoxScore12.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore12.Image = CType(resources.GetObject("imgBoxScore12.Image"), System.Drawing.Image)
        Me.imgBoxScore12.Location = New System.Drawing.Point(425, 418)
        Me.imgBoxScore12.Name = "imgBoxScore12"
        Me.imgBoxScore12.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore12.TabIndex = 489
        Me.imgBoxScore12.TabStop = False
        Me.imgBoxScore12.Visible = False
        '
        'labGame12
        '
        Me.labGame12.AutoSize = True
        Me.labGame12.BackColor = System.Drawing.Color.Transparent
        Me.labGame12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame12.ForeColor = System.Drawing.Color.White
        Me.labGame12.Location = New System.Drawing.Point(66, 418)
        Me.labGame12.Name = "labGame12"
        Me.labGame12.Size = New System.Drawing.Size(140, 14)
        Me.labGame12.TabIndex = 488
        Me.labGame12.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame12.UseMnemonic = False
        Me.labGame12.Visible = False
        '
        'chkPlay11
        '
        Me.chkPlay11.AutoSize = True
        Me.chkPlay11.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay11.Location = New System.Drawing.Point(43, 400)
        Me.chkPlay11.Name = "chkPlay11"
        Me.chkPlay11.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay11.TabIndex = 487
        Me.chkPlay11.UseVisualStyleBackColor = False
        Me.chkPlay11.Visible = False
        '
        'imgBoxScore11
        '
        Me.imgBoxScore11.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore11.Image = CType(resources.GetObject("imgBoxScore11.Image"), System.Drawing.Image)
        Me.imgBoxScore11.Location = New System.Drawing.Point(425, 400)
        Me.imgBoxScore11.Name = "imgBoxScore11"
        Me.imgBoxScore11.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore11.TabIndex = 486
        Me.imgBoxScore11.TabStop = False
        Me.imgBoxScore11.Visible = False
        '
        'labGame11
        '
        Me.labGame11.AutoSize = True
        Me.labGame11.BackColor = System.Drawing.Color.Transparent
        Me.labGame11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame11.ForeColor = System.Drawing.Color.White
        Me.labGame11.Location = New System.Drawing.Point(66, 400)
        Me.labGame11.Name = "labGame11"
        Me.labGame11.Size = New System.Drawing.Size(140, 14)
        Me.labGame11.TabIndex = 485
        Me.labGame11.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame11.UseMnemonic = False
        Me.labGame11.Visible = False
        '
        'chkPlay10
        '
        Me.chkPlay10.AutoSize = True
        Me.chkPlay10.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay10.Location = New System.Drawing.Point(43, 382)
        Me.chkPlay10.Name = "chkPlay10"
        Me.chkPlay10.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay10.TabIndex = 484
        Me.chkPlay10.UseVisualStyleBackColor = False
        Me.chkPlay10.Visible = False
        '
        'imgBoxScore10
        '
        Me.imgBoxScore10.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore10.Image = CType(resources.GetObject("imgBoxScore10.Image"), System.Drawing.Image)
        Me.imgBoxScore10.Location = New System.Drawing.Point(425, 382)
        Me.imgBoxScore10.Name = "imgBoxScore10"
        Me.imgBoxScore10.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore10.TabIndex = 483
        Me.imgBoxScore10.TabStop = False
        Me.imgBoxScore10.Visible = False
        '
        'labGame10
        '
        Me.labGame10.AutoSize = True
        Me.labGame10.BackColor = System.Drawing.Color.Transparent
        Me.labGame10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame10.ForeColor = System.Drawing.Color.White
        Me.labGame10.Location = New System.Drawing.Point(66, 382)
        Me.labGame10.Name = "labGame10"
        Me.labGame10.Size = New System.Drawing.Size(140, 14)
        Me.labGame10.TabIndex = 482
        Me.labGame10.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame10.UseMnemonic = False
        Me.labGame10.Visible = False
        '
        'chkPlay9
        '
        Me.chkPlay9.AutoSize = True
        Me.chkPlay9.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay9.Location = New System.Drawing.Point(43, 364)
        Me.chkPlay9.Name = "chkPlay9"
        Me.chkPlay9.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay9.TabIndex = 481
        Me.chkPlay9.UseVisualStyleBackColor = False
        Me.chkPlay9.Visible = False
        '
        'imgBoxScore9
        '
        Me.imgBoxScore9.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore9.Image = CType(resources.GetObject("imgBoxScore9.Image"), System.Drawing.Image)
        Me.imgBoxScore9.Location = New System.Drawing.Point(425, 364)
        Me.imgBoxScore9.Name = "imgBoxScore9"
        Me.imgBoxScore9.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore9.TabIndex = 480
        Me.imgBoxScore9.TabStop = False
        Me.imgBoxScore9.Visible = False
        '
        'labGame9
        '
        Me.labGame9.AutoSize = True
        Me.labGame9.BackColor = System.Drawing.Color.Transparent
        Me.labGame9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame9.ForeColor = System.Drawing.Color.White
        Me.labGame9.Location = New System.Drawing.Point(66, 364)
        Me.labGame9.Name = "labGame9"
        Me.labGame9.Size = New System.Drawing.Size(140, 14)
        Me.labGame9.TabIndex = 479
        Me.labGame9.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame9.UseMnemonic = False
        Me.labGame9.Visible = False
        '
        'chkPlay8
        '
        Me.chkPlay8.AutoSize = True
        Me.chkPlay8.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay8.Location = New System.Drawing.Point(43, 346)
        Me.chkPlay8.Name = "chkPlay8"
        Me.chkPlay8.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay8.TabIndex = 478
        Me.chkPlay8.UseVisualStyleBackColor = False
        Me.chkPlay8.Visible = False
        '
        'imgBoxScore8
        '
        Me.imgBoxScore8.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore8.Image = CType(resources.GetObject("imgBoxScore8.Image"), System.Drawing.Image)
        Me.imgBoxScore8.Location = New System.Drawing.Point(425, 346)
        Me.imgBoxScore8.Name = "imgBoxScore8"
        Me.imgBoxScore8.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore8.TabIndex = 477
        Me.imgBoxScore8.TabStop = False
        Me.imgBoxScore8.Visible = False
        '
        'labGame8
        '
        Me.labGame8.AutoSize = True
        Me.labGame8.BackColor = System.Drawing.Color.Transparent
        Me.labGame8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame8.ForeColor = System.Drawing.Color.White
        Me.labGame8.Location = New System.Drawing.Point(66, 346)
        Me.labGame8.Name = "labGame8"
        Me.labGame8.Size = New System.Drawing.Size(140, 14)
        Me.labGame8.TabIndex = 476
        Me.labGame8.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame8.UseMnemonic = False
        Me.labGame8.Visible = False
        '
        'chkPlay7
        '
        Me.chkPlay7.AutoSize = True
        Me.chkPlay7.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay7.Location = New System.Drawing.Point(43, 328)
        Me.chkPlay7.Name = "chkPlay7"
        Me.chkPlay7.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay7.TabIndex = 475
        Me.chkPlay7.UseVisualStyleBackColor = False
        Me.chkPlay7.Visible = False
        '
        'imgBoxScore7
        '
        Me.imgBoxScore7.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore7.Image = CType(resources.GetObject("imgBoxScore7.Image"), System.Drawing.Image)
        Me.imgBoxScore7.Location = New System.Drawing.Point(425, 328)
        Me.imgBoxScore7.Name = "imgBoxScore7"
        Me.imgBoxScore7.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore7.TabIndex = 474
        Me.imgBoxScore7.TabStop = False
        Me.imgBoxScore7.Visible = False
        '
        'labGame7
        '
        Me.labGame7.AutoSize = True
        Me.labGame7.BackColor = System.Drawing.Color.Transparent
        Me.labGame7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame7.ForeColor = System.Drawing.Color.White
        Me.labGame7.Location = New System.Drawing.Point(66, 328)
        Me.labGame7.Name = "labGame7"
        Me.labGame7.Size = New System.Drawing.Size(140, 14)
        Me.labGame7.TabIndex = 473
        Me.labGame7.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame7.UseMnemonic = False
        Me.labGame7.Visible = False
        '
        'chkPlay6
        '
        Me.chkPlay6.AutoSize = True
        Me.chkPlay6.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay6.Location = New System.Drawing.Point(43, 310)
        Me.chkPlay6.Name = "chkPlay6"
        Me.chkPlay6.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay6.TabIndex = 472
        Me.chkPlay6.UseVisualStyleBackColor = False
        Me.chkPlay6.Visible = False
        '
        'imgBoxScore6
        '
        Me.imgBoxScore6.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore6.Image = CType(resources.GetObject("imgBoxScore6.Image"), System.Drawing.Image)
        Me.imgBoxScore6.Location = New System.Drawing.Point(425, 310)
        Me.imgBoxScore6.Name = "imgBoxScore6"
        Me.imgBoxScore6.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore6.TabIndex = 471
        Me.imgBoxScore6.TabStop = False
        Me.imgBoxScore6.Visible = False
        '
        'labGame6
        '
        Me.labGame6.AutoSize = True
        Me.labGame6.BackColor = System.Drawing.Color.Transparent
        Me.labGame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame6.ForeColor = System.Drawing.Color.White
        Me.labGame6.Location = New System.Drawing.Point(66, 310)
        Me.labGame6.Name = "labGame6"
        Me.labGame6.Size = New System.Drawing.Size(140, 14)
        Me.labGame6.TabIndex = 470
        Me.labGame6.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame6.UseMnemonic = False
        Me.labGame6.Visible = False
        '
        'chkPlay5
        '
        Me.chkPlay5.AutoSize = True
        Me.chkPlay5.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay5.Location = New System.Drawing.Point(43, 292)
        Me.chkPlay5.Name = "chkPlay5"
        Me.chkPlay5.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay5.TabIndex = 469
        Me.chkPlay5.UseVisualStyleBackColor = False
        Me.chkPlay5.Visible = False
        '
        'imgBoxScore5
        '
        Me.imgBoxScore5.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore5.Image = CType(resources.GetObject("imgBoxScore5.Image"), System.Drawing.Image)
        Me.imgBoxScore5.Location = New System.Drawing.Point(425, 292)
        Me.imgBoxScore5.Name = "imgBoxScore5"
        Me.imgBoxScore5.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore5.TabIndex = 468
        Me.imgBoxScore5.TabStop = False
        Me.imgBoxScore5.Visible = False
        '
        'labGame5
        '
        Me.labGame5.AutoSize = True
        Me.labGame5.BackColor = System.Drawing.Color.Transparent
        Me.labGame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame5.ForeColor = System.Drawing.Color.White
        Me.labGame5.Location = New System.Drawing.Point(66, 292)
        Me.labGame5.Name = "labGame5"
        Me.labGame5.Size = New System.Drawing.Size(140, 14)
        Me.labGame5.TabIndex = 467
        Me.labGame5.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame5.UseMnemonic = False
        Me.labGame5.Visible = False
        '
        'chkPlay4
        '
        Me.chkPlay4.AutoSize = True
        Me.chkPlay4.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay4.Location = New System.Drawing.Point(43, 274)
        Me.chkPlay4.Name = "chkPlay4"
        Me.chkPlay4.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay4.TabIndex = 466
        Me.chkPlay4.UseVisualStyleBackColor = False
        Me.chkPlay4.Visible = False
        '
        'imgBoxScore4
        '
        Me.imgBoxScore4.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore4.Image = CType(resources.GetObject("imgBoxScore4.Image"), System.Drawing.Image)
        Me.imgBoxScore4.Location = New System.Drawing.Point(425, 274)
        Me.imgBoxScore4.Name = "imgBoxScore4"
        Me.imgBoxScore4.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore4.TabIndex = 465
        Me.imgBoxScore4.TabStop = False
        Me.imgBoxScore4.Visible = False
        '
        'labGame4
        '
        Me.labGame4.AutoSize = True
        Me.labGame4.BackColor = System.Drawing.Color.Transparent
        Me.labGame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame4.ForeColor = System.Drawing.Color.White
        Me.labGame4.Location = New System.Drawing.Point(66, 274)
        Me.labGame4.Name = "labGame4"
        Me.labGame4.Size = New System.Drawing.Size(140, 14)
        Me.labGame4.TabIndex = 464
        Me.labGame4.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame4.UseMnemonic = False
        Me.labGame4.Visible = False
        '
        'chkPlay3
        '
        Me.chkPlay3.AutoSize = True
        Me.chkPlay3.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay3.Location = New System.Drawing.Point(43, 256)
        Me.chkPlay3.Name = "chkPlay3"
        Me.chkPlay3.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay3.TabIndex = 463
        Me.chkPlay3.UseVisualStyleBackColor = False
        Me.chkPlay3.Visible = False
        '
        'imgBoxScore3
        '
        Me.imgBoxScore3.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore3.Image = CType(resources.GetObject("imgBoxScore3.Image"), System.Drawing.Image)
        Me.imgBoxScore3.Location = New System.Drawing.Point(425, 256)
        Me.imgBoxScore3.Name = "imgBoxScore3"
        Me.imgBoxScore3.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore3.TabIndex = 462
        Me.imgBoxScore3.TabStop = False
        Me.imgBoxScore3.Visible = False
        '
        'labGame3
        '
        Me.labGame3.AutoSize = True
        Me.labGame3.BackColor = System.Drawing.Color.Transparent
        Me.labGame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame3.ForeColor = System.Drawing.Color.White
        Me.labGame3.Location = New System.Drawing.Point(66, 256)
        Me.labGame3.Name = "labGame3"
        Me.labGame3.Size = New System.Drawing.Size(140, 14)
        Me.labGame3.TabIndex = 461
        Me.labGame3.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame3.UseMnemonic = False
        Me.labGame3.Visible = False
        '
        'chkPlay2
        '
        Me.chkPlay2.AutoSize = True
        Me.chkPlay2.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay2.Location = New System.Drawing.Point(43, 238)
        Me.chkPlay2.Name = "chkPlay2"
        Me.chkPlay2.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay2.TabIndex = 460
        Me.chkPlay2.UseVisualStyleBackColor = False
        Me.chkPlay2.Visible = False
        '
        'imgBoxScore2
        '
        Me.imgBoxScore2.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore2.Image = CType(resources.GetObject("imgBoxScore2.Image"), System.Drawing.Image)
        Me.imgBoxScore2.Location = New System.Drawing.Point(425, 238)
        Me.imgBoxScore2.Name = "imgBoxScore2"
        Me.imgBoxScore2.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore2.TabIndex = 459
        Me.imgBoxScore2.TabStop = False
        Me.imgBoxScore2.Visible = False
        '
        'labGame2
        '
        Me.labGame2.AutoSize = True
        Me.labGame2.BackColor = System.Drawing.Color.Transparent
        Me.labGame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame2.ForeColor = System.Drawing.Color.White
        Me.labGame2.Location = New System.Drawing.Point(66, 238)
        Me.labGame2.Name = "labGame2"
        Me.labGame2.Size = New System.Drawing.Size(140, 14)
        Me.labGame2.TabIndex = 458
        Me.labGame2.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame2.UseMnemonic = False
        Me.labGame2.Visible = False
        '
        'chkPlay1
        '
        Me.chkPlay1.AutoSize = True
        Me.chkPlay1.BackColor = System.Drawing.Color.Transparent
        Me.chkPlay1.Location = New System.Drawing.Point(43, 220)
        Me.chkPlay1.Name = "chkPlay1"
        Me.chkPlay1.Size = New System.Drawing.Size(15, 14)
        Me.chkPlay1.TabIndex = 457
        Me.chkPlay1.UseVisualStyleBackColor = False
        Me.chkPlay1.Visible = False
        '
        'imgBoxScore1
        '
        Me.imgBoxScore1.BackColor = System.Drawing.Color.Transparent
        Me.imgBoxScore1.Image = CType(resources.GetObject("imgBoxScore1.Image"), System.Drawing.Image)
        Me.imgBoxScore1.Location = New System.Drawing.Point(425, 220)
        Me.imgBoxScore1.Name = "imgBoxScore1"
        Me.imgBoxScore1.Size = New System.Drawing.Size(11, 13)
        Me.imgBoxScore1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBoxScore1.TabIndex = 456
        Me.imgBoxScore1.TabStop = False
        Me.imgBoxScore1.Visible = False
        '
        'labGame1
        '
        Me.labGame1.AutoSize = True
        Me.labGame1.BackColor = System.Drawing.Color.Transparent
        Me.labGame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame1.ForeColor = System.Drawing.Color.White
        Me.labGame1.Location = New System.Drawing.Point(66, 220)
        Me.labGame1.Name = "labGame1"
        Me.labGame1.Size = New System.Drawing.Size(140, 14)
        Me.labGame1.TabIndex = 455
        Me.labGame1.Text = "Away (0-0) @ Home (0-0)"
        Me.labGame1.UseMnemonic = False
        Me.labGame1.Visible = False
        '
        'imgConfLogo
        '
        Me.imgConfLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgConfLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgConfLogo.Name = "imgConfLogo"
        Me.imgConfLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgConfLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgConfLogo.TabIndex = 453
        Me.imgConfLogo.TabStop = False
        '
        'cmbConferences
        '
        Me.cmbConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConferences.FormattingEnabled = True
        Me.cmbConferences.Location = New System.Drawing.Point(162, 104)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(206, 22)
        Me.cmbConferences.TabIndex = 452
        '
        'cmbPickDay
        '
        Me.cmbPickDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPickDay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPickDay.FormattingEnabled = True
        Me.cmbPickDay.Location = New System.Drawing.Point(464, 69)
        Me.cmbPickDay.Name = "cmbPickDay"
        Me.cmbPickDay.Size = New System.Drawing.Size(168, 22)
        Me.cmbPickDay.TabIndex = 451
        '
        'labDay
        '
        Me.labDay.AutoSize = True
        Me.labDay.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.labDay.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labDay.Location = New System.Drawing.Point(157, 71)
        Me.labDay.Name = "labDay"
        Me.labDay.Size = New System.Drawing.Size(153, 19)
        Me.labDay.TabIndex = 450
        Me.labDay.Text = "December 31, 2008"
        '
        'butPrevGroup
        '
        Me.butPrevGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butPrevGroup.BackgroundImage = CType(resources.GetObject("butPrevGroup.BackgroundImage"), System.Drawing.Image)
        Me.butPrevGroup.FlatAppearance.BorderSize = 0
        Me.butPrevGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrevGroup.Location = New System.Drawing.Point(43, 137)
        Me.butPrevGroup.Name = "butPrevGroup"
        Me.butPrevGroup.Size = New System.Drawing.Size(20, 20)
        Me.butPrevGroup.TabIndex = 547
        Me.butPrevGroup.UseVisualStyleBackColor = False
        '
        'butNextGroup
        '
        Me.butNextGroup.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butNextGroup.BackgroundImage = CType(resources.GetObject("butNextGroup.BackgroundImage"), System.Drawing.Image)
        Me.butNextGroup.FlatAppearance.BorderSize = 0
        Me.butNextGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNextGroup.Location = New System.Drawing.Point(100, 137)
        Me.butNextGroup.Name = "butNextGroup"
        Me.butNextGroup.Size = New System.Drawing.Size(20, 20)
        Me.butNextGroup.TabIndex = 548
        Me.butNextGroup.UseVisualStyleBackColor = False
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
        Me.imgHeader.TabIndex = 549
        Me.imgHeader.TabStop = False
        '
        'labConf
        '
        Me.labConf.AutoSize = True
        Me.labConf.BackColor = System.Drawing.Color.Transparent
        Me.labConf.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConf.Location = New System.Drawing.Point(728, 100)
        Me.labConf.Name = "labConf"
        Me.labConf.Size = New System.Drawing.Size(107, 34)
        Me.labConf.TabIndex = 550
        Me.labConf.Text = "Label1"
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.BackgroundImage = CType(resources.GetObject("imgBase.BackgroundImage"), System.Drawing.Image)
        Me.imgBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 181)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 392)
        Me.imgBase.TabIndex = 551
        Me.imgBase.TabStop = False
        '
        'imgStripBase
        '
        Me.imgStripBase.BackgroundImage = CType(resources.GetObject("imgStripBase.BackgroundImage"), System.Drawing.Image)
        Me.imgStripBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgStripBase.Image = CType(resources.GetObject("imgStripBase.Image"), System.Drawing.Image)
        Me.imgStripBase.Location = New System.Drawing.Point(0, 510)
        Me.imgStripBase.Name = "imgStripBase"
        Me.imgStripBase.Size = New System.Drawing.Size(1014, 45)
        Me.imgStripBase.TabIndex = 552
        Me.imgStripBase.TabStop = False
        '
        'frmDaySchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraSimming1)
        Me.Controls.Add(Me.labConf)
        Me.Controls.Add(Me.butNextGroup)
        Me.Controls.Add(Me.butPrevGroup)
        Me.Controls.Add(Me.labSPG4)
        Me.Controls.Add(Me.labSPG3)
        Me.Controls.Add(Me.labSPG2)
        Me.Controls.Add(Me.labBPG5)
        Me.Controls.Add(Me.labBPG4)
        Me.Controls.Add(Me.labBPG3)
        Me.Controls.Add(Me.labSPG1)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butPrev)
        Me.Controls.Add(Me.butShowGames)
        Me.Controls.Add(Me.butShowTourneys)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.labSPG5)
        Me.Controls.Add(Me.labBPG2)
        Me.Controls.Add(Me.labBPG1)
        Me.Controls.Add(Me.labAPG5)
        Me.Controls.Add(Me.labAPG4)
        Me.Controls.Add(Me.labAPG3)
        Me.Controls.Add(Me.labAPG2)
        Me.Controls.Add(Me.labAPG1)
        Me.Controls.Add(Me.labRPG5)
        Me.Controls.Add(Me.labRPG4)
        Me.Controls.Add(Me.labRPG3)
        Me.Controls.Add(Me.labRPG2)
        Me.Controls.Add(Me.labRPG1)
        Me.Controls.Add(Me.labPPG10)
        Me.Controls.Add(Me.labPPG9)
        Me.Controls.Add(Me.labPPG8)
        Me.Controls.Add(Me.labPPG7)
        Me.Controls.Add(Me.labPPG6)
        Me.Controls.Add(Me.labPPG5)
        Me.Controls.Add(Me.labPPG4)
        Me.Controls.Add(Me.labPPG3)
        Me.Controls.Add(Me.labPPG2)
        Me.Controls.Add(Me.labPPG1)
        Me.Controls.Add(Me.labNewInjury)
        Me.Controls.Add(Me.chkEmailStop)
        Me.Controls.Add(Me.chkInjuryStop)
        Me.Controls.Add(Me.butPlaySimButton)
        Me.Controls.Add(Me.cmbDaysToSim)
        Me.Controls.Add(Me.chkPlay16)
        Me.Controls.Add(Me.imgBoxScore16)
        Me.Controls.Add(Me.labGame16)
        Me.Controls.Add(Me.chkPlay15)
        Me.Controls.Add(Me.imgBoxScore15)
        Me.Controls.Add(Me.labGame15)
        Me.Controls.Add(Me.chkPlay14)
        Me.Controls.Add(Me.imgBoxScore14)
        Me.Controls.Add(Me.labGame14)
        Me.Controls.Add(Me.chkPlay13)
        Me.Controls.Add(Me.imgBoxScore13)
        Me.Controls.Add(Me.labGame13)
        Me.Controls.Add(Me.chkPlay12)
        Me.Controls.Add(Me.imgBoxScore12)
        Me.Controls.Add(Me.labGame12)
        Me.Controls.Add(Me.chkPlay11)
        Me.Controls.Add(Me.imgBoxScore11)
        Me.Controls.Add(Me.labGame11)
        Me.Controls.Add(Me.chkPlay10)
        Me.Controls.Add(Me.imgBoxScore10)
        Me.Controls.Add(Me.labGame10)
        Me.Controls.Add(Me.chkPlay9)
        Me.Controls.Add(Me.imgBoxScore9)
        Me.Controls.Add(Me.labGame9)
        Me.Controls.Add(Me.chkPlay8)
        Me.Controls.Add(Me.imgBoxScore8)
        Me.Controls.Add(Me.labGame8)
        Me.Controls.Add(Me.chkPlay7)
        Me.Controls.Add(Me.imgBoxScore7)
        Me.Controls.Add(Me.labGame7)
        Me.Controls.Add(Me.chkPlay6)
        Me.Controls.Add(Me.imgBoxScore6)
        Me.Controls.Add(Me.labGame6)
        Me.Controls.Add(Me.chkPlay5)
        Me.Controls.Add(Me.imgBoxScore5)
        Me.Controls.Add(Me.labGame5)
        Me.Controls.Add(Me.chkPlay4)
        Me.Controls.Add(Me.imgBoxScore4)
        Me.Controls.Add(Me.labGame4)
        Me.Controls.Add(Me.chkPlay3)
        Me.Controls.Add(Me.imgBoxScore3)
        Me.Controls.Add(Me.labGame3)
        Me.Controls.Add(Me.chkPlay2)
        Me.Controls.Add(Me.imgBoxScore2)
        Me.Controls.Add(Me.labGame2)
        Me.Controls.Add(Me.chkPlay1)
        Me.Controls.Add(Me.imgBoxScore1)
        Me.Controls.Add(Me.labGame1)
        Me.Controls.Add(Me.imgConfLogo)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.cmbPickDay)
        Me.Controls.Add(Me.labDay)
        Me.Controls.Add(Me.imgStripBase)
        Me.Controls.Add(Me.imgBase)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmDaySchedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.butShowGames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butShowTourneys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSimming1.ResumeLayout(False)
        Me.fraSimming1.PerformLayout()
        CType(Me.imgProgressBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxScore1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgConfLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStripBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
