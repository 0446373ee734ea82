Partial Class frmYearAwards
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmYearAwards))
        Me.labBPG2_4 = New System.Windows.Forms.Label()
        Me.labSPG2_4 = New System.Windows.Forms.Label()
        Me.labRPG2_4 = New System.Windows.Forms.Label()
        Me.labAPG2_4 = New System.Windows.Forms.Label()
        Me.AwardTimer = New System.Windows.Forms.Timer(Me.components)
        Me.labPPG2_4 = New System.Windows.Forms.Label()
        Me.labInfo2_4 = New System.Windows.Forms.Label()
        Me.labTeamName2_4 = New System.Windows.Forms.Label()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox()
        Me.labPlayerName = New System.Windows.Forms.Label()
        Me.imgTeamLogo2_4 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer2_4 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer = New System.Windows.Forms.PictureBox()
        Me.labBPG2_3 = New System.Windows.Forms.Label()
        Me.labPPG = New System.Windows.Forms.Label()
        Me.labInfo = New System.Windows.Forms.Label()
        Me.labSPG2_3 = New System.Windows.Forms.Label()
        Me.labSPG = New System.Windows.Forms.Label()
        Me.labRPG2_3 = New System.Windows.Forms.Label()
        Me.labAPG2_3 = New System.Windows.Forms.Label()
        Me.labBPG = New System.Windows.Forms.Label()
        Me.labInfo2_3 = New System.Windows.Forms.Label()
        Me.labRPG = New System.Windows.Forms.Label()
        Me.labPPG2_3 = New System.Windows.Forms.Label()
        Me.labTeamName2_3 = New System.Windows.Forms.Label()
        Me.labAPG = New System.Windows.Forms.Label()
        Me.imgTeamLogo2_3 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer2_3 = New System.Windows.Forms.PictureBox()
        Me.fraAward3 = New System.Windows.Forms.Panel()
        Me.labPct = New System.Windows.Forms.Label()
        Me.labLosses = New System.Windows.Forms.Label()
        Me.labWins = New System.Windows.Forms.Label()
        Me.labTeamName3 = New System.Windows.Forms.Label()
        Me.labCoachName = New System.Windows.Forms.Label()
        Me.imgTeamLogo3 = New System.Windows.Forms.PictureBox()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.labBPG2_2 = New System.Windows.Forms.Label()
        Me.labSPG2_2 = New System.Windows.Forms.Label()
        Me.labRPG2_2 = New System.Windows.Forms.Label()
        Me.labAPG2_2 = New System.Windows.Forms.Label()
        Me.labPPG2_2 = New System.Windows.Forms.Label()
        Me.labInfo2_2 = New System.Windows.Forms.Label()
        Me.labTeamName2_2 = New System.Windows.Forms.Label()
        Me.imgTeamLogo2_2 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer2_2 = New System.Windows.Forms.PictureBox()
        Me.fraAward1 = New System.Windows.Forms.Panel()
        Me.labBPG2_1 = New System.Windows.Forms.Label()
        Me.labSPG2_1 = New System.Windows.Forms.Label()
        Me.labRPG2_1 = New System.Windows.Forms.Label()
        Me.labAPG2_1 = New System.Windows.Forms.Label()
        Me.labPPG2_1 = New System.Windows.Forms.Label()
        Me.labInfo2_1 = New System.Windows.Forms.Label()
        Me.labTeamName2_1 = New System.Windows.Forms.Label()
        Me.imgTeamLogo2_1 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer2_1 = New System.Windows.Forms.PictureBox()
        Me.labBPG2_0 = New System.Windows.Forms.Label()
        Me.labSPG2_0 = New System.Windows.Forms.Label()
        Me.labRPG2_0 = New System.Windows.Forms.Label()
        Me.labAPG2_0 = New System.Windows.Forms.Label()
        Me.labPPG2_0 = New System.Windows.Forms.Label()
        Me.labInfo2_0 = New System.Windows.Forms.Label()
        Me.labTeamName2_0 = New System.Windows.Forms.Label()
        Me.imgConfLogo = New System.Windows.Forms.PictureBox()
        Me.cmbAward = New System.Windows.Forms.ComboBox()
        Me.imgTeamLogo2_0 = New System.Windows.Forms.PictureBox()
        Me.fraAward2 = New System.Windows.Forms.Panel()
        Me.imgPlayer2_0 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName2_4 = New System.Windows.Forms.Label()
        Me.labPlayerName2_3 = New System.Windows.Forms.Label()
        Me.labPlayerName2_2 = New System.Windows.Forms.Label()
        Me.labPlayerName2_1 = New System.Windows.Forms.Label()
        Me.labPlayerName2_0 = New System.Windows.Forms.Label()
        Me.labBPG2_5 = New System.Windows.Forms.Label()
        Me.labSPG2_5 = New System.Windows.Forms.Label()
        Me.labInfo2_5 = New System.Windows.Forms.Label()
        Me.labRPG2_5 = New System.Windows.Forms.Label()
        Me.labAPG2_5 = New System.Windows.Forms.Label()
        Me.labPPG2_5 = New System.Windows.Forms.Label()
        Me.labTeamName2_5 = New System.Windows.Forms.Label()
        Me.labPlayerName2_5 = New System.Windows.Forms.Label()
        Me.imgTeamLogo2_5 = New System.Windows.Forms.PictureBox()
        Me.imgPlayer2_5 = New System.Windows.Forms.PictureBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.butAdvance = New System.Windows.Forms.Button()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.labAwardName = New System.Windows.Forms.Label()
        Me.imgAward = New System.Windows.Forms.PictureBox()
        Me.labConfName = New System.Windows.Forms.Label()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAward3.SuspendLayout()
        CType(Me.imgTeamLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAward1.SuspendLayout()
        CType(Me.imgTeamLogo2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgConfLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAward2.SuspendLayout()
        CType(Me.imgPlayer2_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labBPG2_4
        '
        Me.labBPG2_4.AutoSize = True
        Me.labBPG2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labBPG2_4.Location = New System.Drawing.Point(321, 414)
        Me.labBPG2_4.Name = "labBPG2_4"
        Me.labBPG2_4.Size = New System.Drawing.Size(28, 14)
        Me.labBPG2_4.TabIndex = 64
        Me.labBPG2_4.Text = "10.2"
        Me.labBPG2_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labBPG2_4.Visible = False
        '
        'labSPG2_4
        '
        Me.labSPG2_4.AutoSize = True
        Me.labSPG2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labSPG2_4.Location = New System.Drawing.Point(321, 400)
        Me.labSPG2_4.Name = "labSPG2_4"
        Me.labSPG2_4.Size = New System.Drawing.Size(28, 14)
        Me.labSPG2_4.TabIndex = 63
        Me.labSPG2_4.Text = "20.5"
        Me.labSPG2_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labSPG2_4.Visible = False
        '
        'labRPG2_4
        '
        Me.labRPG2_4.AutoSize = True
        Me.labRPG2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labRPG2_4.Location = New System.Drawing.Point(321, 386)
        Me.labRPG2_4.Name = "labRPG2_4"
        Me.labRPG2_4.Size = New System.Drawing.Size(28, 14)
        Me.labRPG2_4.TabIndex = 62
        Me.labRPG2_4.Text = "10.2"
        Me.labRPG2_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labRPG2_4.Visible = False
        '
        'labAPG2_4
        '
        Me.labAPG2_4.AutoSize = True
        Me.labAPG2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labAPG2_4.Location = New System.Drawing.Point(321, 372)
        Me.labAPG2_4.Name = "labAPG2_4"
        Me.labAPG2_4.Size = New System.Drawing.Size(28, 14)
        Me.labAPG2_4.TabIndex = 61
        Me.labAPG2_4.Text = "20.5"
        Me.labAPG2_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAPG2_4.Visible = False
        '
        'AwardTimer
        '
        Me.AwardTimer.Interval = 1500
        '
        'labPPG2_4
        '
        Me.labPPG2_4.AutoSize = True
        Me.labPPG2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labPPG2_4.Location = New System.Drawing.Point(321, 358)
        Me.labPPG2_4.Name = "labPPG2_4"
        Me.labPPG2_4.Size = New System.Drawing.Size(28, 14)
        Me.labPPG2_4.TabIndex = 60
        Me.labPPG2_4.Text = "20.5"
        Me.labPPG2_4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labPPG2_4.Visible = False
        '
        'labInfo2_4
        '
        Me.labInfo2_4.AutoSize = True
        Me.labInfo2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labInfo2_4.Location = New System.Drawing.Point(321, 344)
        Me.labInfo2_4.Name = "labInfo2_4"
        Me.labInfo2_4.Size = New System.Drawing.Size(43, 14)
        Me.labInfo2_4.TabIndex = 59
        Me.labInfo2_4.Text = "#33 SG"
        Me.labInfo2_4.Visible = False
        '
        'labTeamName2_4
        '
        Me.labTeamName2_4.AutoSize = True
        Me.labTeamName2_4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName2_4.ForeColor = System.Drawing.Color.Yellow
        Me.labTeamName2_4.Location = New System.Drawing.Point(321, 330)
        Me.labTeamName2_4.Name = "labTeamName2_4"
        Me.labTeamName2_4.Size = New System.Drawing.Size(72, 14)
        Me.labTeamName2_4.TabIndex = 58
        Me.labTeamName2_4.Text = "Team Name"
        Me.labTeamName2_4.Visible = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(80, 36)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(85, 16)
        Me.labTeamName.TabIndex = 3
        Me.labTeamName.Text = "Team Name"
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.imgTeamLogo.Location = New System.Drawing.Point(5, 105)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(65, 40)
        Me.imgTeamLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgTeamLogo.TabIndex = 1
        Me.imgTeamLogo.TabStop = False
        '
        'labPlayerName
        '
        Me.labPlayerName.AutoSize = True
        Me.labPlayerName.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labPlayerName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName.Location = New System.Drawing.Point(80, 12)
        Me.labPlayerName.Name = "labPlayerName"
        Me.labPlayerName.Size = New System.Drawing.Size(105, 19)
        Me.labPlayerName.TabIndex = 2
        Me.labPlayerName.Text = "Player Name"
        '
        'imgTeamLogo2_4
        '
        Me.imgTeamLogo2_4.Location = New System.Drawing.Point(261, 316)
        Me.imgTeamLogo2_4.Name = "imgTeamLogo2_4"
        Me.imgTeamLogo2_4.Size = New System.Drawing.Size(31, 31)
        Me.imgTeamLogo2_4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo2_4.TabIndex = 56
        Me.imgTeamLogo2_4.TabStop = False
        Me.imgTeamLogo2_4.Visible = False
        '
        'imgPlayer2_4
        '
        Me.imgPlayer2_4.Location = New System.Drawing.Point(250, 345)
        Me.imgPlayer2_4.Name = "imgPlayer2_4"
        Me.imgPlayer2_4.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer2_4.TabIndex = 55
        Me.imgPlayer2_4.TabStop = False
        Me.imgPlayer2_4.Visible = False
        '
        'imgPlayer
        '
        Me.imgPlayer.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.imgPlayer.Location = New System.Drawing.Point(5, 11)
        Me.imgPlayer.Name = "imgPlayer"
        Me.imgPlayer.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer.TabIndex = 0
        Me.imgPlayer.TabStop = False
        '
        'labBPG2_3
        '
        Me.labBPG2_3.AutoSize = True
        Me.labBPG2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labBPG2_3.Location = New System.Drawing.Point(158, 414)
        Me.labBPG2_3.Name = "labBPG2_3"
        Me.labBPG2_3.Size = New System.Drawing.Size(28, 14)
        Me.labBPG2_3.TabIndex = 54
        Me.labBPG2_3.Text = "10.2"
        Me.labBPG2_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labBPG2_3.Visible = False
        '
        'labPPG
        '
        Me.labPPG.AutoSize = True
        Me.labPPG.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labPPG.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG.Location = New System.Drawing.Point(75, 119)
        Me.labPPG.Name = "labPPG"
        Me.labPPG.Size = New System.Drawing.Size(36, 18)
        Me.labPPG.TabIndex = 4
        Me.labPPG.Text = "20.5"
        Me.labPPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labInfo
        '
        Me.labInfo.AutoSize = True
        Me.labInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labInfo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labInfo.Location = New System.Drawing.Point(80, 61)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(52, 16)
        Me.labInfo.TabIndex = 7
        Me.labInfo.Text = "#33 SG"
        '
        'labSPG2_3
        '
        Me.labSPG2_3.AutoSize = True
        Me.labSPG2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labSPG2_3.Location = New System.Drawing.Point(158, 400)
        Me.labSPG2_3.Name = "labSPG2_3"
        Me.labSPG2_3.Size = New System.Drawing.Size(28, 14)
        Me.labSPG2_3.TabIndex = 53
        Me.labSPG2_3.Text = "20.5"
        Me.labSPG2_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labSPG2_3.Visible = False
        '
        'labSPG
        '
        Me.labSPG.AutoSize = True
        Me.labSPG.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labSPG.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG.Location = New System.Drawing.Point(206, 119)
        Me.labSPG.Name = "labSPG"
        Me.labSPG.Size = New System.Drawing.Size(36, 18)
        Me.labSPG.TabIndex = 8
        Me.labSPG.Text = "20.5"
        Me.labSPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG2_3
        '
        Me.labRPG2_3.AutoSize = True
        Me.labRPG2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labRPG2_3.Location = New System.Drawing.Point(158, 386)
        Me.labRPG2_3.Name = "labRPG2_3"
        Me.labRPG2_3.Size = New System.Drawing.Size(28, 14)
        Me.labRPG2_3.TabIndex = 52
        Me.labRPG2_3.Text = "10.2"
        Me.labRPG2_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labRPG2_3.Visible = False
        '
        'labAPG2_3
        '
        Me.labAPG2_3.AutoSize = True
        Me.labAPG2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labAPG2_3.Location = New System.Drawing.Point(158, 372)
        Me.labAPG2_3.Name = "labAPG2_3"
        Me.labAPG2_3.Size = New System.Drawing.Size(28, 14)
        Me.labAPG2_3.TabIndex = 51
        Me.labAPG2_3.Text = "20.5"
        Me.labAPG2_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAPG2_3.Visible = False
        '
        'labBPG
        '
        Me.labBPG.AutoSize = True
        Me.labBPG.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labBPG.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG.Location = New System.Drawing.Point(249, 119)
        Me.labBPG.Name = "labBPG"
        Me.labBPG.Size = New System.Drawing.Size(36, 18)
        Me.labBPG.TabIndex = 9
        Me.labBPG.Text = "10.2"
        Me.labBPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labInfo2_3
        '
        Me.labInfo2_3.AutoSize = True
        Me.labInfo2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labInfo2_3.Location = New System.Drawing.Point(158, 344)
        Me.labInfo2_3.Name = "labInfo2_3"
        Me.labInfo2_3.Size = New System.Drawing.Size(43, 14)
        Me.labInfo2_3.TabIndex = 49
        Me.labInfo2_3.Text = "#33 SG"
        Me.labInfo2_3.Visible = False
        '
        'labRPG
        '
        Me.labRPG.AutoSize = True
        Me.labRPG.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labRPG.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG.Location = New System.Drawing.Point(161, 119)
        Me.labRPG.Name = "labRPG"
        Me.labRPG.Size = New System.Drawing.Size(36, 18)
        Me.labRPG.TabIndex = 6
        Me.labRPG.Text = "10.2"
        Me.labRPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG2_3
        '
        Me.labPPG2_3.AutoSize = True
        Me.labPPG2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labPPG2_3.Location = New System.Drawing.Point(158, 358)
        Me.labPPG2_3.Name = "labPPG2_3"
        Me.labPPG2_3.Size = New System.Drawing.Size(28, 14)
        Me.labPPG2_3.TabIndex = 50
        Me.labPPG2_3.Text = "20.5"
        Me.labPPG2_3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labPPG2_3.Visible = False
        '
        'labTeamName2_3
        '
        Me.labTeamName2_3.AutoSize = True
        Me.labTeamName2_3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName2_3.ForeColor = System.Drawing.Color.Yellow
        Me.labTeamName2_3.Location = New System.Drawing.Point(158, 330)
        Me.labTeamName2_3.Name = "labTeamName2_3"
        Me.labTeamName2_3.Size = New System.Drawing.Size(72, 14)
        Me.labTeamName2_3.TabIndex = 48
        Me.labTeamName2_3.Text = "Team Name"
        Me.labTeamName2_3.Visible = False
        '
        'labAPG
        '
        Me.labAPG.AutoSize = True
        Me.labAPG.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labAPG.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG.Location = New System.Drawing.Point(118, 119)
        Me.labAPG.Name = "labAPG"
        Me.labAPG.Size = New System.Drawing.Size(36, 18)
        Me.labAPG.TabIndex = 5
        Me.labAPG.Text = "20.5"
        Me.labAPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgTeamLogo2_3
        '
        Me.imgTeamLogo2_3.Location = New System.Drawing.Point(98, 316)
        Me.imgTeamLogo2_3.Name = "imgTeamLogo2_3"
        Me.imgTeamLogo2_3.Size = New System.Drawing.Size(31, 31)
        Me.imgTeamLogo2_3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo2_3.TabIndex = 46
        Me.imgTeamLogo2_3.TabStop = False
        Me.imgTeamLogo2_3.Visible = False
        '
        'imgPlayer2_3
        '
        Me.imgPlayer2_3.Location = New System.Drawing.Point(87, 345)
        Me.imgPlayer2_3.Name = "imgPlayer2_3"
        Me.imgPlayer2_3.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer2_3.TabIndex = 45
        Me.imgPlayer2_3.TabStop = False
        Me.imgPlayer2_3.Visible = False
        '
        'fraAward3
        '
        Me.fraAward3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fraAward3.BackgroundImage = CType(resources.GetObject("fraAward3.BackgroundImage"), System.Drawing.Image)
        Me.fraAward3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraAward3.Controls.Add(Me.labPct)
        Me.fraAward3.Controls.Add(Me.labLosses)
        Me.fraAward3.Controls.Add(Me.labWins)
        Me.fraAward3.Controls.Add(Me.labTeamName3)
        Me.fraAward3.Controls.Add(Me.labCoachName)
        Me.fraAward3.Controls.Add(Me.imgTeamLogo3)
        Me.fraAward3.Controls.Add(Me.imgCoach)
        Me.fraAward3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.fraAward3.Location = New System.Drawing.Point(656, 251)
        Me.fraAward3.Name = "fraAward3"
        Me.fraAward3.Size = New System.Drawing.Size(291, 155)
        Me.fraAward3.TabIndex = 246
        '
        'labPct
        '
        Me.labPct.AutoSize = True
        Me.labPct.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labPct.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPct.Location = New System.Drawing.Point(170, 119)
        Me.labPct.Name = "labPct"
        Me.labPct.Size = New System.Drawing.Size(44, 18)
        Me.labPct.TabIndex = 6
        Me.labPct.Text = "1.000"
        Me.labPct.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labLosses
        '
        Me.labLosses.AutoSize = True
        Me.labLosses.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labLosses.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLosses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLosses.Location = New System.Drawing.Point(131, 119)
        Me.labLosses.Name = "labLosses"
        Me.labLosses.Size = New System.Drawing.Size(24, 18)
        Me.labLosses.TabIndex = 5
        Me.labLosses.Text = "20"
        Me.labLosses.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labWins
        '
        Me.labWins.AutoSize = True
        Me.labWins.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labWins.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWins.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labWins.Location = New System.Drawing.Point(82, 119)
        Me.labWins.Name = "labWins"
        Me.labWins.Size = New System.Drawing.Size(24, 18)
        Me.labWins.TabIndex = 4
        Me.labWins.Text = "20"
        Me.labWins.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labTeamName3
        '
        Me.labTeamName3.AutoSize = True
        Me.labTeamName3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labTeamName3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName3.Location = New System.Drawing.Point(80, 36)
        Me.labTeamName3.Name = "labTeamName3"
        Me.labTeamName3.Size = New System.Drawing.Size(85, 16)
        Me.labTeamName3.TabIndex = 3
        Me.labTeamName3.Text = "Team Name"
        '
        'labCoachName
        '
        Me.labCoachName.AutoSize = True
        Me.labCoachName.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labCoachName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachName.Location = New System.Drawing.Point(80, 12)
        Me.labCoachName.Name = "labCoachName"
        Me.labCoachName.Size = New System.Drawing.Size(107, 19)
        Me.labCoachName.TabIndex = 2
        Me.labCoachName.Text = "Coach Name"
        '
        'imgTeamLogo3
        '
        Me.imgTeamLogo3.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.imgTeamLogo3.Location = New System.Drawing.Point(5, 105)
        Me.imgTeamLogo3.Name = "imgTeamLogo3"
        Me.imgTeamLogo3.Size = New System.Drawing.Size(65, 40)
        Me.imgTeamLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgTeamLogo3.TabIndex = 1
        Me.imgTeamLogo3.TabStop = False
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.imgCoach.Location = New System.Drawing.Point(5, 11)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 0
        Me.imgCoach.TabStop = False
        '
        'labBPG2_2
        '
        Me.labBPG2_2.AutoSize = True
        Me.labBPG2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labBPG2_2.Location = New System.Drawing.Point(344, 288)
        Me.labBPG2_2.Name = "labBPG2_2"
        Me.labBPG2_2.Size = New System.Drawing.Size(28, 14)
        Me.labBPG2_2.TabIndex = 44
        Me.labBPG2_2.Text = "10.2"
        Me.labBPG2_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labBPG2_2.Visible = False
        '
        'labSPG2_2
        '
        Me.labSPG2_2.AutoSize = True
        Me.labSPG2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labSPG2_2.Location = New System.Drawing.Point(344, 274)
        Me.labSPG2_2.Name = "labSPG2_2"
        Me.labSPG2_2.Size = New System.Drawing.Size(28, 14)
        Me.labSPG2_2.TabIndex = 43
        Me.labSPG2_2.Text = "20.5"
        Me.labSPG2_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labSPG2_2.Visible = False
        '
        'labRPG2_2
        '
        Me.labRPG2_2.AutoSize = True
        Me.labRPG2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRPG2_2.Location = New System.Drawing.Point(344, 260)
        Me.labRPG2_2.Name = "labRPG2_2"
        Me.labRPG2_2.Size = New System.Drawing.Size(28, 14)
        Me.labRPG2_2.TabIndex = 42
        Me.labRPG2_2.Text = "10.2"
        Me.labRPG2_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labRPG2_2.Visible = False
        '
        'labAPG2_2
        '
        Me.labAPG2_2.AutoSize = True
        Me.labAPG2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labAPG2_2.Location = New System.Drawing.Point(344, 246)
        Me.labAPG2_2.Name = "labAPG2_2"
        Me.labAPG2_2.Size = New System.Drawing.Size(28, 14)
        Me.labAPG2_2.TabIndex = 41
        Me.labAPG2_2.Text = "20.5"
        Me.labAPG2_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAPG2_2.Visible = False
        '
        'labPPG2_2
        '
        Me.labPPG2_2.AutoSize = True
        Me.labPPG2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPPG2_2.Location = New System.Drawing.Point(344, 232)
        Me.labPPG2_2.Name = "labPPG2_2"
        Me.labPPG2_2.Size = New System.Drawing.Size(28, 14)
        Me.labPPG2_2.TabIndex = 40
        Me.labPPG2_2.Text = "20.5"
        Me.labPPG2_2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labPPG2_2.Visible = False
        '
        'labInfo2_2
        '
        Me.labInfo2_2.AutoSize = True
        Me.labInfo2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labInfo2_2.Location = New System.Drawing.Point(344, 218)
        Me.labInfo2_2.Name = "labInfo2_2"
        Me.labInfo2_2.Size = New System.Drawing.Size(43, 14)
        Me.labInfo2_2.TabIndex = 39
        Me.labInfo2_2.Text = "#33 SG"
        Me.labInfo2_2.Visible = False
        '
        'labTeamName2_2
        '
        Me.labTeamName2_2.AutoSize = True
        Me.labTeamName2_2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName2_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labTeamName2_2.Location = New System.Drawing.Point(344, 204)
        Me.labTeamName2_2.Name = "labTeamName2_2"
        Me.labTeamName2_2.Size = New System.Drawing.Size(72, 14)
        Me.labTeamName2_2.TabIndex = 38
        Me.labTeamName2_2.Text = "Team Name"
        Me.labTeamName2_2.Visible = False
        '
        'imgTeamLogo2_2
        '
        Me.imgTeamLogo2_2.Location = New System.Drawing.Point(284, 190)
        Me.imgTeamLogo2_2.Name = "imgTeamLogo2_2"
        Me.imgTeamLogo2_2.Size = New System.Drawing.Size(31, 31)
        Me.imgTeamLogo2_2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo2_2.TabIndex = 36
        Me.imgTeamLogo2_2.TabStop = False
        Me.imgTeamLogo2_2.Visible = False
        '
        'imgPlayer2_2
        '
        Me.imgPlayer2_2.Location = New System.Drawing.Point(273, 219)
        Me.imgPlayer2_2.Name = "imgPlayer2_2"
        Me.imgPlayer2_2.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer2_2.TabIndex = 35
        Me.imgPlayer2_2.TabStop = False
        Me.imgPlayer2_2.Visible = False
        '
        'fraAward1
        '
        Me.fraAward1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fraAward1.BackgroundImage = CType(resources.GetObject("fraAward1.BackgroundImage"), System.Drawing.Image)
        Me.fraAward1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraAward1.Controls.Add(Me.labBPG)
        Me.fraAward1.Controls.Add(Me.labSPG)
        Me.fraAward1.Controls.Add(Me.labInfo)
        Me.fraAward1.Controls.Add(Me.labRPG)
        Me.fraAward1.Controls.Add(Me.labAPG)
        Me.fraAward1.Controls.Add(Me.labPPG)
        Me.fraAward1.Controls.Add(Me.labTeamName)
        Me.fraAward1.Controls.Add(Me.labPlayerName)
        Me.fraAward1.Controls.Add(Me.imgTeamLogo)
        Me.fraAward1.Controls.Add(Me.imgPlayer)
        Me.fraAward1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.fraAward1.Location = New System.Drawing.Point(627, 263)
        Me.fraAward1.Name = "fraAward1"
        Me.fraAward1.Size = New System.Drawing.Size(291, 155)
        Me.fraAward1.TabIndex = 247
        '
        'labBPG2_1
        '
        Me.labBPG2_1.AutoSize = True
        Me.labBPG2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labBPG2_1.Location = New System.Drawing.Point(216, 289)
        Me.labBPG2_1.Name = "labBPG2_1"
        Me.labBPG2_1.Size = New System.Drawing.Size(28, 14)
        Me.labBPG2_1.TabIndex = 34
        Me.labBPG2_1.Text = "10.2"
        Me.labBPG2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labBPG2_1.Visible = False
        '
        'labSPG2_1
        '
        Me.labSPG2_1.AutoSize = True
        Me.labSPG2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labSPG2_1.Location = New System.Drawing.Point(216, 275)
        Me.labSPG2_1.Name = "labSPG2_1"
        Me.labSPG2_1.Size = New System.Drawing.Size(28, 14)
        Me.labSPG2_1.TabIndex = 33
        Me.labSPG2_1.Text = "20.5"
        Me.labSPG2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labSPG2_1.Visible = False
        '
        'labRPG2_1
        '
        Me.labRPG2_1.AutoSize = True
        Me.labRPG2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRPG2_1.Location = New System.Drawing.Point(216, 261)
        Me.labRPG2_1.Name = "labRPG2_1"
        Me.labRPG2_1.Size = New System.Drawing.Size(28, 14)
        Me.labRPG2_1.TabIndex = 32
        Me.labRPG2_1.Text = "10.2"
        Me.labRPG2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labRPG2_1.Visible = False
        '
        'labAPG2_1
        '
        Me.labAPG2_1.AutoSize = True
        Me.labAPG2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labAPG2_1.Location = New System.Drawing.Point(216, 247)
        Me.labAPG2_1.Name = "labAPG2_1"
        Me.labAPG2_1.Size = New System.Drawing.Size(28, 14)
        Me.labAPG2_1.TabIndex = 31
        Me.labAPG2_1.Text = "20.5"
        Me.labAPG2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAPG2_1.Visible = False
        '
        'labPPG2_1
        '
        Me.labPPG2_1.AutoSize = True
        Me.labPPG2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPPG2_1.Location = New System.Drawing.Point(216, 233)
        Me.labPPG2_1.Name = "labPPG2_1"
        Me.labPPG2_1.Size = New System.Drawing.Size(28, 14)
        Me.labPPG2_1.TabIndex = 30
        Me.labPPG2_1.Text = "20.5"
        Me.labPPG2_1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labPPG2_1.Visible = False
        '
        'labInfo2_1
        '
        Me.labInfo2_1.AutoSize = True
        Me.labInfo2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labInfo2_1.Location = New System.Drawing.Point(216, 219)
        Me.labInfo2_1.Name = "labInfo2_1"
        Me.labInfo2_1.Size = New System.Drawing.Size(43, 14)
        Me.labInfo2_1.TabIndex = 29
        Me.labInfo2_1.Text = "#33 SG"
        Me.labInfo2_1.Visible = False
        '
        'labTeamName2_1
        '
        Me.labTeamName2_1.AutoSize = True
        Me.labTeamName2_1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName2_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labTeamName2_1.Location = New System.Drawing.Point(216, 205)
        Me.labTeamName2_1.Name = "labTeamName2_1"
        Me.labTeamName2_1.Size = New System.Drawing.Size(72, 14)
        Me.labTeamName2_1.TabIndex = 28
        Me.labTeamName2_1.Text = "Team Name"
        Me.labTeamName2_1.Visible = False
        '
        'imgTeamLogo2_1
        '
        Me.imgTeamLogo2_1.Location = New System.Drawing.Point(156, 191)
        Me.imgTeamLogo2_1.Name = "imgTeamLogo2_1"
        Me.imgTeamLogo2_1.Size = New System.Drawing.Size(31, 31)
        Me.imgTeamLogo2_1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo2_1.TabIndex = 26
        Me.imgTeamLogo2_1.TabStop = False
        Me.imgTeamLogo2_1.Visible = False
        '
        'imgPlayer2_1
        '
        Me.imgPlayer2_1.Location = New System.Drawing.Point(145, 220)
        Me.imgPlayer2_1.Name = "imgPlayer2_1"
        Me.imgPlayer2_1.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer2_1.TabIndex = 25
        Me.imgPlayer2_1.TabStop = False
        Me.imgPlayer2_1.Visible = False
        '
        'labBPG2_0
        '
        Me.labBPG2_0.AutoSize = True
        Me.labBPG2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labBPG2_0.Location = New System.Drawing.Point(86, 289)
        Me.labBPG2_0.Name = "labBPG2_0"
        Me.labBPG2_0.Size = New System.Drawing.Size(28, 14)
        Me.labBPG2_0.TabIndex = 24
        Me.labBPG2_0.Text = "10.2"
        Me.labBPG2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labBPG2_0.Visible = False
        '
        'labSPG2_0
        '
        Me.labSPG2_0.AutoSize = True
        Me.labSPG2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labSPG2_0.Location = New System.Drawing.Point(86, 275)
        Me.labSPG2_0.Name = "labSPG2_0"
        Me.labSPG2_0.Size = New System.Drawing.Size(28, 14)
        Me.labSPG2_0.TabIndex = 23
        Me.labSPG2_0.Text = "20.5"
        Me.labSPG2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labSPG2_0.Visible = False
        '
        'labRPG2_0
        '
        Me.labRPG2_0.AutoSize = True
        Me.labRPG2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRPG2_0.Location = New System.Drawing.Point(86, 261)
        Me.labRPG2_0.Name = "labRPG2_0"
        Me.labRPG2_0.Size = New System.Drawing.Size(28, 14)
        Me.labRPG2_0.TabIndex = 22
        Me.labRPG2_0.Text = "10.2"
        Me.labRPG2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labRPG2_0.Visible = False
        '
        'labAPG2_0
        '
        Me.labAPG2_0.AutoSize = True
        Me.labAPG2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labAPG2_0.Location = New System.Drawing.Point(86, 247)
        Me.labAPG2_0.Name = "labAPG2_0"
        Me.labAPG2_0.Size = New System.Drawing.Size(28, 14)
        Me.labAPG2_0.TabIndex = 21
        Me.labAPG2_0.Text = "20.5"
        Me.labAPG2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labAPG2_0.Visible = False
        '
        'labPPG2_0
        '
        Me.labPPG2_0.AutoSize = True
        Me.labPPG2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPPG2_0.Location = New System.Drawing.Point(86, 233)
        Me.labPPG2_0.Name = "labPPG2_0"
        Me.labPPG2_0.Size = New System.Drawing.Size(28, 14)
        Me.labPPG2_0.TabIndex = 20
        Me.labPPG2_0.Text = "20.5"
        Me.labPPG2_0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labPPG2_0.Visible = False
        '
        'labInfo2_0
        '
        Me.labInfo2_0.AutoSize = True
        Me.labInfo2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labInfo2_0.Location = New System.Drawing.Point(86, 219)
        Me.labInfo2_0.Name = "labInfo2_0"
        Me.labInfo2_0.Size = New System.Drawing.Size(43, 14)
        Me.labInfo2_0.TabIndex = 19
        Me.labInfo2_0.Text = "#33 SG"
        Me.labInfo2_0.Visible = False
        '
        'labTeamName2_0
        '
        Me.labTeamName2_0.AutoSize = True
        Me.labTeamName2_0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName2_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labTeamName2_0.Location = New System.Drawing.Point(86, 205)
        Me.labTeamName2_0.Name = "labTeamName2_0"
        Me.labTeamName2_0.Size = New System.Drawing.Size(72, 14)
        Me.labTeamName2_0.TabIndex = 18
        Me.labTeamName2_0.Text = "Team Name"
        Me.labTeamName2_0.Visible = False
        '
        'imgConfLogo
        '
        Me.imgConfLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgConfLogo.Location = New System.Drawing.Point(29, 117)
        Me.imgConfLogo.Name = "imgConfLogo"
        Me.imgConfLogo.Size = New System.Drawing.Size(60, 60)
        Me.imgConfLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgConfLogo.TabIndex = 244
        Me.imgConfLogo.TabStop = False
        '
        'cmbAward
        '
        Me.cmbAward.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAward.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAward.FormattingEnabled = True
        Me.cmbAward.Location = New System.Drawing.Point(85, 93)
        Me.cmbAward.Name = "cmbAward"
        Me.cmbAward.Size = New System.Drawing.Size(256, 22)
        Me.cmbAward.TabIndex = 242
        '
        'imgTeamLogo2_0
        '
        Me.imgTeamLogo2_0.Location = New System.Drawing.Point(26, 191)
        Me.imgTeamLogo2_0.Name = "imgTeamLogo2_0"
        Me.imgTeamLogo2_0.Size = New System.Drawing.Size(31, 31)
        Me.imgTeamLogo2_0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo2_0.TabIndex = 16
        Me.imgTeamLogo2_0.TabStop = False
        Me.imgTeamLogo2_0.Visible = False
        '
        'fraAward2
        '
        Me.fraAward2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.fraAward2.BackgroundImage = CType(resources.GetObject("fraAward2.BackgroundImage"), System.Drawing.Image)
        Me.fraAward2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraAward2.Controls.Add(Me.labBPG2_4)
        Me.fraAward2.Controls.Add(Me.labSPG2_4)
        Me.fraAward2.Controls.Add(Me.labRPG2_4)
        Me.fraAward2.Controls.Add(Me.labAPG2_4)
        Me.fraAward2.Controls.Add(Me.labPPG2_4)
        Me.fraAward2.Controls.Add(Me.labInfo2_4)
        Me.fraAward2.Controls.Add(Me.labTeamName2_4)
        Me.fraAward2.Controls.Add(Me.imgTeamLogo2_4)
        Me.fraAward2.Controls.Add(Me.imgPlayer2_4)
        Me.fraAward2.Controls.Add(Me.labBPG2_3)
        Me.fraAward2.Controls.Add(Me.labSPG2_3)
        Me.fraAward2.Controls.Add(Me.labRPG2_3)
        Me.fraAward2.Controls.Add(Me.labAPG2_3)
        Me.fraAward2.Controls.Add(Me.labPPG2_3)
        Me.fraAward2.Controls.Add(Me.labInfo2_3)
        Me.fraAward2.Controls.Add(Me.labTeamName2_3)
        Me.fraAward2.Controls.Add(Me.imgTeamLogo2_3)
        Me.fraAward2.Controls.Add(Me.imgPlayer2_3)
        Me.fraAward2.Controls.Add(Me.labBPG2_2)
        Me.fraAward2.Controls.Add(Me.labSPG2_2)
        Me.fraAward2.Controls.Add(Me.labRPG2_2)
        Me.fraAward2.Controls.Add(Me.labAPG2_2)
        Me.fraAward2.Controls.Add(Me.labPPG2_2)
        Me.fraAward2.Controls.Add(Me.labInfo2_2)
        Me.fraAward2.Controls.Add(Me.labTeamName2_2)
        Me.fraAward2.Controls.Add(Me.imgTeamLogo2_2)
        Me.fraAward2.Controls.Add(Me.imgPlayer2_2)
        Me.fraAward2.Controls.Add(Me.labBPG2_1)
        Me.fraAward2.Controls.Add(Me.labSPG2_1)
        Me.fraAward2.Controls.Add(Me.labRPG2_1)
        Me.fraAward2.Controls.Add(Me.labAPG2_1)
        Me.fraAward2.Controls.Add(Me.labPPG2_1)
        Me.fraAward2.Controls.Add(Me.labInfo2_1)
        Me.fraAward2.Controls.Add(Me.labTeamName2_1)
        Me.fraAward2.Controls.Add(Me.imgTeamLogo2_1)
        Me.fraAward2.Controls.Add(Me.imgPlayer2_1)
        Me.fraAward2.Controls.Add(Me.labBPG2_0)
        Me.fraAward2.Controls.Add(Me.labSPG2_0)
        Me.fraAward2.Controls.Add(Me.labRPG2_0)
        Me.fraAward2.Controls.Add(Me.labAPG2_0)
        Me.fraAward2.Controls.Add(Me.labPPG2_0)
        Me.fraAward2.Controls.Add(Me.labInfo2_0)
        Me.fraAward2.Controls.Add(Me.labTeamName2_0)
        Me.fraAward2.Controls.Add(Me.imgTeamLogo2_0)
        Me.fraAward2.Controls.Add(Me.imgPlayer2_0)
        Me.fraAward2.Controls.Add(Me.labPlayerName2_4)
        Me.fraAward2.Controls.Add(Me.labPlayerName2_3)
        Me.fraAward2.Controls.Add(Me.labPlayerName2_2)
        Me.fraAward2.Controls.Add(Me.labPlayerName2_1)
        Me.fraAward2.Controls.Add(Me.labPlayerName2_0)
        Me.fraAward2.Controls.Add(Me.labBPG2_5)
        Me.fraAward2.Controls.Add(Me.labSPG2_5)
        Me.fraAward2.Controls.Add(Me.labInfo2_5)
        Me.fraAward2.Controls.Add(Me.labRPG2_5)
        Me.fraAward2.Controls.Add(Me.labAPG2_5)
        Me.fraAward2.Controls.Add(Me.labPPG2_5)
        Me.fraAward2.Controls.Add(Me.labTeamName2_5)
        Me.fraAward2.Controls.Add(Me.labPlayerName2_5)
        Me.fraAward2.Controls.Add(Me.imgTeamLogo2_5)
        Me.fraAward2.Controls.Add(Me.imgPlayer2_5)
        Me.fraAward2.Location = New System.Drawing.Point(609, 275)
        Me.fraAward2.Name = "fraAward2"
        Me.fraAward2.Size = New System.Drawing.Size(291, 155)
        Me.fraAward2.TabIndex = 248
        '
        'imgPlayer2_0
        '
        Me.imgPlayer2_0.Location = New System.Drawing.Point(15, 220)
        Me.imgPlayer2_0.Name = "imgPlayer2_0"
        Me.imgPlayer2_0.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer2_0.TabIndex = 15
        Me.imgPlayer2_0.TabStop = False
        Me.imgPlayer2_0.Visible = False
        '
        'labPlayerName2_4
        '
        Me.labPlayerName2_4.AutoSize = True
        Me.labPlayerName2_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2_4.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2_4.Location = New System.Drawing.Point(428, 230)
        Me.labPlayerName2_4.Name = "labPlayerName2_4"
        Me.labPlayerName2_4.Size = New System.Drawing.Size(90, 16)
        Me.labPlayerName2_4.TabIndex = 14
        Me.labPlayerName2_4.Text = "Player Name"
        Me.labPlayerName2_4.Visible = False
        '
        'labPlayerName2_3
        '
        Me.labPlayerName2_3.AutoSize = True
        Me.labPlayerName2_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2_3.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2_3.Location = New System.Drawing.Point(428, 212)
        Me.labPlayerName2_3.Name = "labPlayerName2_3"
        Me.labPlayerName2_3.Size = New System.Drawing.Size(90, 16)
        Me.labPlayerName2_3.TabIndex = 13
        Me.labPlayerName2_3.Text = "Player Name"
        Me.labPlayerName2_3.Visible = False
        '
        'labPlayerName2_2
        '
        Me.labPlayerName2_2.AutoSize = True
        Me.labPlayerName2_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2_2.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2_2.Location = New System.Drawing.Point(428, 194)
        Me.labPlayerName2_2.Name = "labPlayerName2_2"
        Me.labPlayerName2_2.Size = New System.Drawing.Size(90, 16)
        Me.labPlayerName2_2.TabIndex = 12
        Me.labPlayerName2_2.Text = "Player Name"
        Me.labPlayerName2_2.Visible = False
        '
        'labPlayerName2_1
        '
        Me.labPlayerName2_1.AutoSize = True
        Me.labPlayerName2_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2_1.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2_1.Location = New System.Drawing.Point(428, 175)
        Me.labPlayerName2_1.Name = "labPlayerName2_1"
        Me.labPlayerName2_1.Size = New System.Drawing.Size(90, 16)
        Me.labPlayerName2_1.TabIndex = 11
        Me.labPlayerName2_1.Text = "Player Name"
        Me.labPlayerName2_1.Visible = False
        '
        'labPlayerName2_0
        '
        Me.labPlayerName2_0.AutoSize = True
        Me.labPlayerName2_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2_0.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2_0.Location = New System.Drawing.Point(428, 157)
        Me.labPlayerName2_0.Name = "labPlayerName2_0"
        Me.labPlayerName2_0.Size = New System.Drawing.Size(90, 16)
        Me.labPlayerName2_0.TabIndex = 10
        Me.labPlayerName2_0.Text = "Player Name"
        Me.labPlayerName2_0.Visible = False
        '
        'labBPG2_5
        '
        Me.labBPG2_5.AutoSize = True
        Me.labBPG2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labBPG2_5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG2_5.Location = New System.Drawing.Point(249, 119)
        Me.labBPG2_5.Name = "labBPG2_5"
        Me.labBPG2_5.Size = New System.Drawing.Size(36, 18)
        Me.labBPG2_5.TabIndex = 9
        Me.labBPG2_5.Text = "10.2"
        Me.labBPG2_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG2_5
        '
        Me.labSPG2_5.AutoSize = True
        Me.labSPG2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labSPG2_5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG2_5.Location = New System.Drawing.Point(206, 119)
        Me.labSPG2_5.Name = "labSPG2_5"
        Me.labSPG2_5.Size = New System.Drawing.Size(36, 18)
        Me.labSPG2_5.TabIndex = 8
        Me.labSPG2_5.Text = "20.5"
        Me.labSPG2_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labInfo2_5
        '
        Me.labInfo2_5.AutoSize = True
        Me.labInfo2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labInfo2_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labInfo2_5.Location = New System.Drawing.Point(80, 61)
        Me.labInfo2_5.Name = "labInfo2_5"
        Me.labInfo2_5.Size = New System.Drawing.Size(52, 16)
        Me.labInfo2_5.TabIndex = 7
        Me.labInfo2_5.Text = "#33 SG"
        '
        'labRPG2_5
        '
        Me.labRPG2_5.AutoSize = True
        Me.labRPG2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labRPG2_5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG2_5.Location = New System.Drawing.Point(161, 119)
        Me.labRPG2_5.Name = "labRPG2_5"
        Me.labRPG2_5.Size = New System.Drawing.Size(36, 18)
        Me.labRPG2_5.TabIndex = 6
        Me.labRPG2_5.Text = "10.2"
        Me.labRPG2_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG2_5
        '
        Me.labAPG2_5.AutoSize = True
        Me.labAPG2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labAPG2_5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG2_5.Location = New System.Drawing.Point(118, 119)
        Me.labAPG2_5.Name = "labAPG2_5"
        Me.labAPG2_5.Size = New System.Drawing.Size(36, 18)
        Me.labAPG2_5.TabIndex = 5
        Me.labAPG2_5.Text = "20.5"
        Me.labAPG2_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG2_5
        '
        Me.labPPG2_5.AutoSize = True
        Me.labPPG2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labPPG2_5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG2_5.Location = New System.Drawing.Point(75, 119)
        Me.labPPG2_5.Name = "labPPG2_5"
        Me.labPPG2_5.Size = New System.Drawing.Size(36, 18)
        Me.labPPG2_5.TabIndex = 4
        Me.labPPG2_5.Text = "20.5"
        Me.labPPG2_5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labTeamName2_5
        '
        Me.labTeamName2_5.AutoSize = True
        Me.labTeamName2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labTeamName2_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName2_5.Location = New System.Drawing.Point(80, 36)
        Me.labTeamName2_5.Name = "labTeamName2_5"
        Me.labTeamName2_5.Size = New System.Drawing.Size(85, 16)
        Me.labTeamName2_5.TabIndex = 3
        Me.labTeamName2_5.Text = "Team Name"
        '
        'labPlayerName2_5
        '
        Me.labPlayerName2_5.AutoSize = True
        Me.labPlayerName2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.labPlayerName2_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName2_5.Location = New System.Drawing.Point(80, 12)
        Me.labPlayerName2_5.Name = "labPlayerName2_5"
        Me.labPlayerName2_5.Size = New System.Drawing.Size(105, 19)
        Me.labPlayerName2_5.TabIndex = 2
        Me.labPlayerName2_5.Text = "Player Name"
        '
        'imgTeamLogo2_5
        '
        Me.imgTeamLogo2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.imgTeamLogo2_5.Location = New System.Drawing.Point(5, 105)
        Me.imgTeamLogo2_5.Name = "imgTeamLogo2_5"
        Me.imgTeamLogo2_5.Size = New System.Drawing.Size(65, 40)
        Me.imgTeamLogo2_5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgTeamLogo2_5.TabIndex = 1
        Me.imgTeamLogo2_5.TabStop = False
        '
        'imgPlayer2_5
        '
        Me.imgPlayer2_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.imgPlayer2_5.Location = New System.Drawing.Point(5, 11)
        Me.imgPlayer2_5.Name = "imgPlayer2_5"
        Me.imgPlayer2_5.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer2_5.TabIndex = 0
        Me.imgPlayer2_5.TabStop = False
        '
        'cmbConferences
        '
        Me.cmbConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConferences.FormattingEnabled = True
        Me.cmbConferences.Location = New System.Drawing.Point(106, 62)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(256, 22)
        Me.cmbConferences.TabIndex = 243
        '
        'butAdvance
        '
        Me.butAdvance.FlatAppearance.BorderSize = 0
        Me.butAdvance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAdvance.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAdvance.Location = New System.Drawing.Point(255, 206)
        Me.butAdvance.Name = "butAdvance"
        Me.butAdvance.Size = New System.Drawing.Size(101, 21)
        Me.butAdvance.TabIndex = 241
        Me.butAdvance.Text = "Advance"
        Me.butAdvance.UseVisualStyleBackColor = True
        '
        'imgHeader
        '
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 232)
        Me.imgHeader.TabIndex = 428
        Me.imgHeader.TabStop = False
        '
        'labAwardName
        '
        Me.labAwardName.AutoSize = True
        Me.labAwardName.BackColor = System.Drawing.Color.Transparent
        Me.labAwardName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwardName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwardName.Location = New System.Drawing.Point(724, 129)
        Me.labAwardName.Name = "labAwardName"
        Me.labAwardName.Size = New System.Drawing.Size(107, 34)
        Me.labAwardName.TabIndex = 592
        Me.labAwardName.Text = "Label1"
        '
        'imgAward
        '
        Me.imgAward.BackColor = System.Drawing.Color.Transparent
        Me.imgAward.Location = New System.Drawing.Point(837, 54)
        Me.imgAward.Name = "imgAward"
        Me.imgAward.Size = New System.Drawing.Size(160, 180)
        Me.imgAward.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAward.TabIndex = 591
        Me.imgAward.TabStop = False
        '
        'labConfName
        '
        Me.labConfName.AutoSize = True
        Me.labConfName.BackColor = System.Drawing.Color.Transparent
        Me.labConfName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfName.ForeColor = System.Drawing.Color.White
        Me.labConfName.Location = New System.Drawing.Point(92, 133)
        Me.labConfName.Name = "labConfName"
        Me.labConfName.Size = New System.Drawing.Size(77, 24)
        Me.labConfName.TabIndex = 593
        Me.labConfName.Text = "Label1"
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 233)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 329)
        Me.imgBase.TabIndex = 594
        Me.imgBase.TabStop = False
        '
        'frmYearAwards
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labConfName)
        Me.Controls.Add(Me.labAwardName)
        Me.Controls.Add(Me.imgAward)
        Me.Controls.Add(Me.fraAward3)
        Me.Controls.Add(Me.fraAward1)
        Me.Controls.Add(Me.imgConfLogo)
        Me.Controls.Add(Me.cmbAward)
        Me.Controls.Add(Me.fraAward2)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.butAdvance)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmYearAwards"
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAward3.ResumeLayout(False)
        Me.fraAward3.PerformLayout()
        CType(Me.imgTeamLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAward1.ResumeLayout(False)
        Me.fraAward1.PerformLayout()
        CType(Me.imgTeamLogo2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgConfLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo2_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAward2.ResumeLayout(False)
        Me.fraAward2.PerformLayout()
        CType(Me.imgPlayer2_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
