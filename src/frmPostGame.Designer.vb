<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmPostGame
    Inherits LoadOnceForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPostGame))
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.butExit = New System.Windows.Forms.Button()
        Me.HomeSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butReturn = New System.Windows.Forms.Button()
        Me.butPOTH = New System.Windows.Forms.Button()
        Me.butPOTG = New System.Windows.Forms.Button()
        Me.butPlayerStats = New System.Windows.Forms.Button()
        Me.AwaySource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butTeamStats = New System.Windows.Forms.Button()
        Me.butScore = New System.Windows.Forms.Button()
        Me.labArena = New System.Windows.Forms.Label()
        Me.labAway = New System.Windows.Forms.Label()
        Me.labHome = New System.Windows.Forms.Label()
        Me.labA1 = New System.Windows.Forms.Label()
        Me.labH1 = New System.Windows.Forms.Label()
        Me.labA2 = New System.Windows.Forms.Label()
        Me.labH2 = New System.Windows.Forms.Label()
        Me.labAOT = New System.Windows.Forms.Label()
        Me.labLC = New System.Windows.Forms.Label()
        Me.labTie = New System.Windows.Forms.Label()
        Me.labHOT = New System.Windows.Forms.Label()
        Me.labAF = New System.Windows.Forms.Label()
        Me.labHF = New System.Windows.Forms.Label()
        Me.labHomeMascot = New System.Windows.Forms.Label()
        Me.labAwayMascot = New System.Windows.Forms.Label()
        Me.labHomeScore = New System.Windows.Forms.Label()
        Me.labAwayScore = New System.Windows.Forms.Label()
        Me.imgHomeLogo0 = New System.Windows.Forms.PictureBox()
        Me.imgAwayLogo0 = New System.Windows.Forms.PictureBox()
        Me.labHomeTeam0 = New System.Windows.Forms.Label()
        Me.labAwayTeam0 = New System.Windows.Forms.Label()
        Me.fraPOTG = New System.Windows.Forms.Panel()
        Me.labPlayer2 = New System.Windows.Forms.Label()
        Me.imgPlayer2 = New System.Windows.Forms.PictureBox()
        Me.imgPOTGlogo = New System.Windows.Forms.PictureBox()
        Me.labPoints2 = New System.Windows.Forms.Label()
        Me.labRebs2 = New System.Windows.Forms.Label()
        Me.labAssists2 = New System.Windows.Forms.Label()
        Me.labBlocks2 = New System.Windows.Forms.Label()
        Me.labSteals2 = New System.Windows.Forms.Label()
        Me.picPOTG = New System.Windows.Forms.PictureBox()
        Me.fraPOTH = New System.Windows.Forms.Panel()
        Me.imgPlayer1 = New System.Windows.Forms.PictureBox()
        Me.imgPOTHlogo1 = New System.Windows.Forms.PictureBox()
        Me.labPlayer1 = New System.Windows.Forms.Label()
        Me.labPoints1 = New System.Windows.Forms.Label()
        Me.labRebs1 = New System.Windows.Forms.Label()
        Me.labAssists1 = New System.Windows.Forms.Label()
        Me.labBlocks1 = New System.Windows.Forms.Label()
        Me.labSteals1 = New System.Windows.Forms.Label()
        Me.labSteals0 = New System.Windows.Forms.Label()
        Me.imgPlayer0 = New System.Windows.Forms.PictureBox()
        Me.labBlocks0 = New System.Windows.Forms.Label()
        Me.imgPOTHlogo0 = New System.Windows.Forms.PictureBox()
        Me.labAssists0 = New System.Windows.Forms.Label()
        Me.labPlayer0 = New System.Windows.Forms.Label()
        Me.labRebs0 = New System.Windows.Forms.Label()
        Me.labPoints0 = New System.Windows.Forms.Label()
        Me.picPOTH = New System.Windows.Forms.PictureBox()
        Me.fraPlayerStats = New System.Windows.Forms.Panel()
        Me.HomeStatsGrid = New System.Windows.Forms.DataGridView()
        Me.AwayStatsGrid = New System.Windows.Forms.DataGridView()
        Me.imgAwayLogo2 = New System.Windows.Forms.PictureBox()
        Me.imgHomeLogo2 = New System.Windows.Forms.PictureBox()
        Me.picPlayerStats = New System.Windows.Forms.PictureBox()
        Me.fraTeamStats = New System.Windows.Forms.Panel()
        Me.imgAwayLogo1 = New System.Windows.Forms.PictureBox()
        Me.imgHomeLogo1 = New System.Windows.Forms.PictureBox()
        Me.labTeamStat19 = New System.Windows.Forms.Label()
        Me.labTeamStat0 = New System.Windows.Forms.Label()
        Me.labTeamStat1 = New System.Windows.Forms.Label()
        Me.labTeamStat2 = New System.Windows.Forms.Label()
        Me.labTeamStat3 = New System.Windows.Forms.Label()
        Me.labTeamStat4 = New System.Windows.Forms.Label()
        Me.labTeamStat5 = New System.Windows.Forms.Label()
        Me.labTeamStat6 = New System.Windows.Forms.Label()
        Me.labTeamStat7 = New System.Windows.Forms.Label()
        Me.labTeamStat8 = New System.Windows.Forms.Label()
        Me.labTeamStat9 = New System.Windows.Forms.Label()
        Me.labTeamStat10 = New System.Windows.Forms.Label()
        Me.labTeamStat11 = New System.Windows.Forms.Label()
        Me.labHomeTeam1 = New System.Windows.Forms.Label()
        Me.labAwayTeam1 = New System.Windows.Forms.Label()
        Me.labTeamStat12 = New System.Windows.Forms.Label()
        Me.labTeamStat13 = New System.Windows.Forms.Label()
        Me.labTeamStat14 = New System.Windows.Forms.Label()
        Me.labTeamStat15 = New System.Windows.Forms.Label()
        Me.labTeamStat16 = New System.Windows.Forms.Label()
        Me.labTeamStat17 = New System.Windows.Forms.Label()
        Me.labTeamStat18 = New System.Windows.Forms.Label()
        Me.labTeamStat20 = New System.Windows.Forms.Label()
        Me.labTeamStat21 = New System.Windows.Forms.Label()
        Me.labTeamStat22 = New System.Windows.Forms.Label()
        Me.labTeamStat23 = New System.Windows.Forms.Label()
        Me.labTeamStat24 = New System.Windows.Forms.Label()
        Me.labTeamStat37 = New System.Windows.Forms.Label()
        Me.labTeamStat25 = New System.Windows.Forms.Label()
        Me.labTeamStat36 = New System.Windows.Forms.Label()
        Me.labTeamStat26 = New System.Windows.Forms.Label()
        Me.labTeamStat35 = New System.Windows.Forms.Label()
        Me.labTeamStat27 = New System.Windows.Forms.Label()
        Me.labTeamStat34 = New System.Windows.Forms.Label()
        Me.labTeamStat28 = New System.Windows.Forms.Label()
        Me.labTeamStat33 = New System.Windows.Forms.Label()
        Me.labTeamStat29 = New System.Windows.Forms.Label()
        Me.labTeamStat32 = New System.Windows.Forms.Label()
        Me.labTeamStat30 = New System.Windows.Forms.Label()
        Me.labTeamStat31 = New System.Windows.Forms.Label()
        Me.picTeamStats = New System.Windows.Forms.PictureBox()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwaySource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPOTG.SuspendLayout()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTGlogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPOTG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPOTH.SuspendLayout()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTHlogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTHlogo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPOTH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPlayerStats.SuspendLayout()
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPlayerStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTeamStats.SuspendLayout()
        CType(Me.imgAwayLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeamStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 591)
        Me.imgBase.TabIndex = 5
        Me.imgBase.TabStop = False
        '
        'butExit
        '
        Me.butExit.FlatAppearance.BorderSize = 0
        Me.butExit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExit.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butExit.Location = New System.Drawing.Point(896, 81)
        Me.butExit.Name = "butExit"
        Me.butExit.Size = New System.Drawing.Size(101, 21)
        Me.butExit.TabIndex = 455
        Me.butExit.Text = "Exit"
        Me.butExit.UseVisualStyleBackColor = True
        '
        'HomeSource
        '
        '
        'butReturn
        '
        Me.butReturn.FlatAppearance.BorderSize = 0
        Me.butReturn.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butReturn.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butReturn.Location = New System.Drawing.Point(789, 81)
        Me.butReturn.Name = "butReturn"
        Me.butReturn.Size = New System.Drawing.Size(101, 21)
        Me.butReturn.TabIndex = 454
        Me.butReturn.Text = "2nd Half"
        Me.butReturn.UseVisualStyleBackColor = True
        '
        'butPOTH
        '
        Me.butPOTH.FlatAppearance.BorderSize = 0
        Me.butPOTH.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPOTH.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPOTH.Location = New System.Drawing.Point(872, 542)
        Me.butPOTH.Name = "butPOTH"
        Me.butPOTH.Size = New System.Drawing.Size(101, 21)
        Me.butPOTH.TabIndex = 460
        Me.butPOTH.Text = "Top Players"
        Me.butPOTH.UseVisualStyleBackColor = True
        '
        'butPOTG
        '
        Me.butPOTG.FlatAppearance.BorderSize = 0
        Me.butPOTG.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPOTG.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPOTG.Location = New System.Drawing.Point(872, 541)
        Me.butPOTG.Name = "butPOTG"
        Me.butPOTG.Size = New System.Drawing.Size(101, 21)
        Me.butPOTG.TabIndex = 459
        Me.butPOTG.Text = "Player of the Game"
        Me.butPOTG.UseVisualStyleBackColor = True
        Me.butPOTG.Visible = False
        '
        'butPlayerStats
        '
        Me.butPlayerStats.FlatAppearance.BorderSize = 0
        Me.butPlayerStats.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPlayerStats.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPlayerStats.Location = New System.Drawing.Point(749, 541)
        Me.butPlayerStats.Name = "butPlayerStats"
        Me.butPlayerStats.Size = New System.Drawing.Size(101, 21)
        Me.butPlayerStats.TabIndex = 458
        Me.butPlayerStats.Text = "Player Stats"
        Me.butPlayerStats.UseVisualStyleBackColor = True
        '
        'AwaySource
        '
        '
        'butTeamStats
        '
        Me.butTeamStats.FlatAppearance.BorderSize = 0
        Me.butTeamStats.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butTeamStats.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTeamStats.Location = New System.Drawing.Point(625, 541)
        Me.butTeamStats.Name = "butTeamStats"
        Me.butTeamStats.Size = New System.Drawing.Size(101, 21)
        Me.butTeamStats.TabIndex = 457
        Me.butTeamStats.Text = "Team Stats"
        Me.butTeamStats.UseVisualStyleBackColor = True
        '
        'butScore
        '
        Me.butScore.FlatAppearance.BorderSize = 0
        Me.butScore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butScore.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butScore.Location = New System.Drawing.Point(503, 541)
        Me.butScore.Name = "butScore"
        Me.butScore.Size = New System.Drawing.Size(101, 21)
        Me.butScore.TabIndex = 456
        Me.butScore.Text = "Game Score"
        Me.butScore.UseVisualStyleBackColor = True
        '
        'labArena
        '
        Me.labArena.AutoSize = True
        Me.labArena.BackColor = System.Drawing.Color.Transparent
        Me.labArena.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArena.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labArena.Location = New System.Drawing.Point(88, 544)
        Me.labArena.Name = "labArena"
        Me.labArena.Size = New System.Drawing.Size(40, 14)
        Me.labArena.TabIndex = 453
        Me.labArena.Text = "Arena"
        '
        'labAway
        '
        Me.labAway.AutoSize = True
        Me.labAway.BackColor = System.Drawing.Color.Transparent
        Me.labAway.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAway.ForeColor = System.Drawing.Color.White
        Me.labAway.Location = New System.Drawing.Point(655, 300)
        Me.labAway.Name = "labAway"
        Me.labAway.Size = New System.Drawing.Size(33, 14)
        Me.labAway.TabIndex = 461
        Me.labAway.Text = "AWA"
        '
        'labHome
        '
        Me.labHome.AutoSize = True
        Me.labHome.BackColor = System.Drawing.Color.Transparent
        Me.labHome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHome.ForeColor = System.Drawing.Color.White
        Me.labHome.Location = New System.Drawing.Point(656, 324)
        Me.labHome.Name = "labHome"
        Me.labHome.Size = New System.Drawing.Size(32, 14)
        Me.labHome.TabIndex = 466
        Me.labHome.Text = "HOM"
        '
        'labA1
        '
        Me.labA1.AutoSize = True
        Me.labA1.BackColor = System.Drawing.Color.Transparent
        Me.labA1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labA1.ForeColor = System.Drawing.Color.White
        Me.labA1.Location = New System.Drawing.Point(737, 300)
        Me.labA1.Name = "labA1"
        Me.labA1.Size = New System.Drawing.Size(19, 14)
        Me.labA1.TabIndex = 462
        Me.labA1.Text = "00"
        '
        'labH1
        '
        Me.labH1.AutoSize = True
        Me.labH1.BackColor = System.Drawing.Color.Transparent
        Me.labH1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labH1.ForeColor = System.Drawing.Color.White
        Me.labH1.Location = New System.Drawing.Point(737, 324)
        Me.labH1.Name = "labH1"
        Me.labH1.Size = New System.Drawing.Size(19, 14)
        Me.labH1.TabIndex = 467
        Me.labH1.Text = "00"
        '
        'labA2
        '
        Me.labA2.AutoSize = True
        Me.labA2.BackColor = System.Drawing.Color.Transparent
        Me.labA2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labA2.ForeColor = System.Drawing.Color.White
        Me.labA2.Location = New System.Drawing.Point(816, 300)
        Me.labA2.Name = "labA2"
        Me.labA2.Size = New System.Drawing.Size(19, 14)
        Me.labA2.TabIndex = 463
        Me.labA2.Text = "00"
        '
        'labH2
        '
        Me.labH2.AutoSize = True
        Me.labH2.BackColor = System.Drawing.Color.Transparent
        Me.labH2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labH2.ForeColor = System.Drawing.Color.White
        Me.labH2.Location = New System.Drawing.Point(816, 324)
        Me.labH2.Name = "labH2"
        Me.labH2.Size = New System.Drawing.Size(19, 14)
        Me.labH2.TabIndex = 468
        Me.labH2.Text = "00"
        '
        'labAOT
        '
        Me.labAOT.AutoSize = True
        Me.labAOT.BackColor = System.Drawing.Color.Transparent
        Me.labAOT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAOT.ForeColor = System.Drawing.Color.White
        Me.labAOT.Location = New System.Drawing.Point(868, 300)
        Me.labAOT.Name = "labAOT"
        Me.labAOT.Size = New System.Drawing.Size(19, 14)
        Me.labAOT.TabIndex = 464
        Me.labAOT.Text = "00"
        '
        'labLC
        '
        Me.labLC.AutoSize = True
        Me.labLC.BackColor = System.Drawing.Color.Transparent
        Me.labLC.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLC.ForeColor = System.Drawing.Color.White
        Me.labLC.Location = New System.Drawing.Point(748, 351)
        Me.labLC.Name = "labLC"
        Me.labLC.Size = New System.Drawing.Size(19, 14)
        Me.labLC.TabIndex = 471
        Me.labLC.Text = "00"
        '
        'labTie
        '
        Me.labTie.AutoSize = True
        Me.labTie.BackColor = System.Drawing.Color.Transparent
        Me.labTie.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTie.ForeColor = System.Drawing.Color.White
        Me.labTie.Location = New System.Drawing.Point(910, 351)
        Me.labTie.Name = "labTie"
        Me.labTie.Size = New System.Drawing.Size(19, 14)
        Me.labTie.TabIndex = 472
        Me.labTie.Text = "00"
        '
        'labHOT
        '
        Me.labHOT.AutoSize = True
        Me.labHOT.BackColor = System.Drawing.Color.Transparent
        Me.labHOT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHOT.ForeColor = System.Drawing.Color.White
        Me.labHOT.Location = New System.Drawing.Point(868, 324)
        Me.labHOT.Name = "labHOT"
        Me.labHOT.Size = New System.Drawing.Size(19, 14)
        Me.labHOT.TabIndex = 469
        Me.labHOT.Text = "00"
        '
        'labAF
        '
        Me.labAF.AutoSize = True
        Me.labAF.BackColor = System.Drawing.Color.Transparent
        Me.labAF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAF.ForeColor = System.Drawing.Color.White
        Me.labAF.Location = New System.Drawing.Point(915, 300)
        Me.labAF.Name = "labAF"
        Me.labAF.Size = New System.Drawing.Size(19, 14)
        Me.labAF.TabIndex = 465
        Me.labAF.Text = "00"
        '
        'labHF
        '
        Me.labHF.AutoSize = True
        Me.labHF.BackColor = System.Drawing.Color.Transparent
        Me.labHF.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHF.ForeColor = System.Drawing.Color.White
        Me.labHF.Location = New System.Drawing.Point(915, 324)
        Me.labHF.Name = "labHF"
        Me.labHF.Size = New System.Drawing.Size(19, 14)
        Me.labHF.TabIndex = 470
        Me.labHF.Text = "00"
        '
        'labHomeMascot
        '
        Me.labHomeMascot.AutoSize = True
        Me.labHomeMascot.BackColor = System.Drawing.Color.Transparent
        Me.labHomeMascot.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeMascot.ForeColor = System.Drawing.Color.White
        Me.labHomeMascot.Location = New System.Drawing.Point(192, 397)
        Me.labHomeMascot.Name = "labHomeMascot"
        Me.labHomeMascot.Size = New System.Drawing.Size(325, 56)
        Me.labHomeMascot.TabIndex = 478
        Me.labHomeMascot.Text = "HomeMascot"
        '
        'labAwayMascot
        '
        Me.labAwayMascot.AutoSize = True
        Me.labAwayMascot.BackColor = System.Drawing.Color.Transparent
        Me.labAwayMascot.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayMascot.ForeColor = System.Drawing.Color.White
        Me.labAwayMascot.Location = New System.Drawing.Point(192, 205)
        Me.labAwayMascot.Name = "labAwayMascot"
        Me.labAwayMascot.Size = New System.Drawing.Size(317, 56)
        Me.labAwayMascot.TabIndex = 477
        Me.labAwayMascot.Text = "AwayMascot"
        '
        'labHomeScore
        '
        Me.labHomeScore.AutoSize = True
        Me.labHomeScore.BackColor = System.Drawing.Color.Transparent
        Me.labHomeScore.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeScore.ForeColor = System.Drawing.Color.White
        Me.labHomeScore.Location = New System.Drawing.Point(667, 390)
        Me.labHomeScore.Name = "labHomeScore"
        Me.labHomeScore.Size = New System.Drawing.Size(104, 75)
        Me.labHomeScore.TabIndex = 480
        Me.labHomeScore.Text = "00"
        '
        'labAwayScore
        '
        Me.labAwayScore.AutoSize = True
        Me.labAwayScore.BackColor = System.Drawing.Color.Transparent
        Me.labAwayScore.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayScore.ForeColor = System.Drawing.Color.White
        Me.labAwayScore.Location = New System.Drawing.Point(667, 182)
        Me.labAwayScore.Name = "labAwayScore"
        Me.labAwayScore.Size = New System.Drawing.Size(104, 75)
        Me.labAwayScore.TabIndex = 479
        Me.labAwayScore.Text = "00"
        '
        'imgHomeLogo0
        '
        Me.imgHomeLogo0.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo0.Location = New System.Drawing.Point(47, 352)
        Me.imgHomeLogo0.Name = "imgHomeLogo0"
        Me.imgHomeLogo0.Size = New System.Drawing.Size(125, 125)
        Me.imgHomeLogo0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo0.TabIndex = 476
        Me.imgHomeLogo0.TabStop = False
        '
        'imgAwayLogo0
        '
        Me.imgAwayLogo0.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo0.Location = New System.Drawing.Point(47, 157)
        Me.imgAwayLogo0.Name = "imgAwayLogo0"
        Me.imgAwayLogo0.Size = New System.Drawing.Size(125, 125)
        Me.imgAwayLogo0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayLogo0.TabIndex = 475
        Me.imgAwayLogo0.TabStop = False
        '
        'labHomeTeam0
        '
        Me.labHomeTeam0.AutoSize = True
        Me.labHomeTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam0.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam0.Location = New System.Drawing.Point(192, 361)
        Me.labHomeTeam0.Name = "labHomeTeam0"
        Me.labHomeTeam0.Size = New System.Drawing.Size(167, 32)
        Me.labHomeTeam0.TabIndex = 474
        Me.labHomeTeam0.Text = "HomeTeam"
        '
        'labAwayTeam0
        '
        Me.labAwayTeam0.AutoSize = True
        Me.labAwayTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam0.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam0.Location = New System.Drawing.Point(192, 166)
        Me.labAwayTeam0.Name = "labAwayTeam0"
        Me.labAwayTeam0.Size = New System.Drawing.Size(159, 32)
        Me.labAwayTeam0.TabIndex = 473
        Me.labAwayTeam0.Text = "AwayTeam"
        '
        'fraPOTG
        '
        Me.fraPOTG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraPOTG.Controls.Add(Me.labPlayer2)
        Me.fraPOTG.Controls.Add(Me.imgPlayer2)
        Me.fraPOTG.Controls.Add(Me.imgPOTGlogo)
        Me.fraPOTG.Controls.Add(Me.labPoints2)
        Me.fraPOTG.Controls.Add(Me.labRebs2)
        Me.fraPOTG.Controls.Add(Me.labAssists2)
        Me.fraPOTG.Controls.Add(Me.labBlocks2)
        Me.fraPOTG.Controls.Add(Me.labSteals2)
        Me.fraPOTG.Controls.Add(Me.picPOTG)
        Me.fraPOTG.Location = New System.Drawing.Point(1042, 390)
        Me.fraPOTG.Name = "fraPOTG"
        Me.fraPOTG.Size = New System.Drawing.Size(1014, 420)
        Me.fraPOTG.TabIndex = 481
        Me.fraPOTG.Visible = False
        '
        'labPlayer2
        '
        Me.labPlayer2.AutoSize = True
        Me.labPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer2.Font = New System.Drawing.Font("Arial", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer2.ForeColor = System.Drawing.Color.White
        Me.labPlayer2.Location = New System.Drawing.Point(262, 106)
        Me.labPlayer2.Name = "labPlayer2"
        Me.labPlayer2.Size = New System.Drawing.Size(233, 44)
        Me.labPlayer2.TabIndex = 382
        Me.labPlayer2.Text = "PlayerName"
        '
        'imgPlayer2
        '
        Me.imgPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer2.Location = New System.Drawing.Point(192, 81)
        Me.imgPlayer2.Name = "imgPlayer2"
        Me.imgPlayer2.Size = New System.Drawing.Size(64, 99)
        Me.imgPlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer2.TabIndex = 380
        Me.imgPlayer2.TabStop = False
        '
        'imgPOTGlogo
        '
        Me.imgPOTGlogo.BackColor = System.Drawing.Color.Transparent
        Me.imgPOTGlogo.Location = New System.Drawing.Point(676, 40)
        Me.imgPOTGlogo.Name = "imgPOTGlogo"
        Me.imgPOTGlogo.Size = New System.Drawing.Size(64, 58)
        Me.imgPOTGlogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPOTGlogo.TabIndex = 381
        Me.imgPOTGlogo.TabStop = False
        '
        'labPoints2
        '
        Me.labPoints2.AutoSize = True
        Me.labPoints2.BackColor = System.Drawing.Color.Transparent
        Me.labPoints2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints2.ForeColor = System.Drawing.Color.White
        Me.labPoints2.Location = New System.Drawing.Point(824, 84)
        Me.labPoints2.Name = "labPoints2"
        Me.labPoints2.Size = New System.Drawing.Size(19, 14)
        Me.labPoints2.TabIndex = 383
        Me.labPoints2.Text = "00"
        '
        'labRebs2
        '
        Me.labRebs2.AutoSize = True
        Me.labRebs2.BackColor = System.Drawing.Color.Transparent
        Me.labRebs2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRebs2.ForeColor = System.Drawing.Color.White
        Me.labRebs2.Location = New System.Drawing.Point(824, 130)
        Me.labRebs2.Name = "labRebs2"
        Me.labRebs2.Size = New System.Drawing.Size(19, 14)
        Me.labRebs2.TabIndex = 384
        Me.labRebs2.Text = "00"
        '
        'labAssists2
        '
        Me.labAssists2.AutoSize = True
        Me.labAssists2.BackColor = System.Drawing.Color.Transparent
        Me.labAssists2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAssists2.ForeColor = System.Drawing.Color.White
        Me.labAssists2.Location = New System.Drawing.Point(824, 107)
        Me.labAssists2.Name = "labAssists2"
        Me.labAssists2.Size = New System.Drawing.Size(19, 14)
        Me.labAssists2.TabIndex = 385
        Me.labAssists2.Text = "00"
        '
        'labBlocks2
        '
        Me.labBlocks2.AutoSize = True
        Me.labBlocks2.BackColor = System.Drawing.Color.Transparent
        Me.labBlocks2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBlocks2.ForeColor = System.Drawing.Color.White
        Me.labBlocks2.Location = New System.Drawing.Point(824, 176)
        Me.labBlocks2.Name = "labBlocks2"
        Me.labBlocks2.Size = New System.Drawing.Size(19, 14)
        Me.labBlocks2.TabIndex = 386
        Me.labBlocks2.Text = "00"
        '
        'labSteals2
        '
        Me.labSteals2.AutoSize = True
        Me.labSteals2.BackColor = System.Drawing.Color.Transparent
        Me.labSteals2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSteals2.ForeColor = System.Drawing.Color.White
        Me.labSteals2.Location = New System.Drawing.Point(824, 153)
        Me.labSteals2.Name = "labSteals2"
        Me.labSteals2.Size = New System.Drawing.Size(19, 14)
        Me.labSteals2.TabIndex = 387
        Me.labSteals2.Text = "00"
        '
        'picPOTG
        '
        Me.picPOTG.BackColor = System.Drawing.Color.Transparent
        Me.picPOTG.Image = CType(resources.GetObject("picPOTG.Image"), System.Drawing.Image)
        Me.picPOTG.Location = New System.Drawing.Point(0, -111)
        Me.picPOTG.Name = "picPOTG"
        Me.picPOTG.Size = New System.Drawing.Size(1014, 581)
        Me.picPOTG.TabIndex = 0
        Me.picPOTG.TabStop = False
        '
        'fraPOTH
        '
        Me.fraPOTH.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraPOTH.Controls.Add(Me.imgPlayer1)
        Me.fraPOTH.Controls.Add(Me.imgPOTHlogo1)
        Me.fraPOTH.Controls.Add(Me.labPlayer1)
        Me.fraPOTH.Controls.Add(Me.labPoints1)
        Me.fraPOTH.Controls.Add(Me.labRebs1)
        Me.fraPOTH.Controls.Add(Me.labAssists1)
        Me.fraPOTH.Controls.Add(Me.labBlocks1)
        Me.fraPOTH.Controls.Add(Me.labSteals1)
        Me.fraPOTH.Controls.Add(Me.labSteals0)
        Me.fraPOTH.Controls.Add(Me.imgPlayer0)
        Me.fraPOTH.Controls.Add(Me.labBlocks0)
        Me.fraPOTH.Controls.Add(Me.imgPOTHlogo0)
        Me.fraPOTH.Controls.Add(Me.labAssists0)
        Me.fraPOTH.Controls.Add(Me.labPlayer0)
        Me.fraPOTH.Controls.Add(Me.labRebs0)
        Me.fraPOTH.Controls.Add(Me.labPoints0)
        Me.fraPOTH.Controls.Add(Me.picPOTH)
        Me.fraPOTH.Location = New System.Drawing.Point(1080, 351)
        Me.fraPOTH.Name = "fraPOTH"
        Me.fraPOTH.Size = New System.Drawing.Size(1014, 420)
        Me.fraPOTH.TabIndex = 482
        Me.fraPOTH.Visible = False
        '
        'imgPlayer1
        '
        Me.imgPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer1.Location = New System.Drawing.Point(46, 53)
        Me.imgPlayer1.Name = "imgPlayer1"
        Me.imgPlayer1.Size = New System.Drawing.Size(64, 99)
        Me.imgPlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer1.TabIndex = 376
        Me.imgPlayer1.TabStop = False
        '
        'imgPOTHlogo1
        '
        Me.imgPOTHlogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgPOTHlogo1.Location = New System.Drawing.Point(342, 22)
        Me.imgPOTHlogo1.Name = "imgPOTHlogo1"
        Me.imgPOTHlogo1.Size = New System.Drawing.Size(64, 58)
        Me.imgPOTHlogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPOTHlogo1.TabIndex = 378
        Me.imgPOTHlogo1.TabStop = False
        '
        'labPlayer1
        '
        Me.labPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer1.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer1.ForeColor = System.Drawing.Color.White
        Me.labPlayer1.Location = New System.Drawing.Point(116, 100)
        Me.labPlayer1.Name = "labPlayer1"
        Me.labPlayer1.Size = New System.Drawing.Size(294, 43)
        Me.labPlayer1.TabIndex = 380
        Me.labPlayer1.Text = "PlayerName"
        '
        'labPoints1
        '
        Me.labPoints1.AutoSize = True
        Me.labPoints1.BackColor = System.Drawing.Color.Transparent
        Me.labPoints1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints1.ForeColor = System.Drawing.Color.White
        Me.labPoints1.Location = New System.Drawing.Point(441, 60)
        Me.labPoints1.Name = "labPoints1"
        Me.labPoints1.Size = New System.Drawing.Size(19, 14)
        Me.labPoints1.TabIndex = 386
        Me.labPoints1.Text = "00"
        '
        'labRebs1
        '
        Me.labRebs1.AutoSize = True
        Me.labRebs1.BackColor = System.Drawing.Color.Transparent
        Me.labRebs1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRebs1.ForeColor = System.Drawing.Color.White
        Me.labRebs1.Location = New System.Drawing.Point(441, 95)
        Me.labRebs1.Name = "labRebs1"
        Me.labRebs1.Size = New System.Drawing.Size(19, 14)
        Me.labRebs1.TabIndex = 387
        Me.labRebs1.Text = "00"
        '
        'labAssists1
        '
        Me.labAssists1.AutoSize = True
        Me.labAssists1.BackColor = System.Drawing.Color.Transparent
        Me.labAssists1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAssists1.ForeColor = System.Drawing.Color.White
        Me.labAssists1.Location = New System.Drawing.Point(441, 78)
        Me.labAssists1.Name = "labAssists1"
        Me.labAssists1.Size = New System.Drawing.Size(19, 14)
        Me.labAssists1.TabIndex = 388
        Me.labAssists1.Text = "00"
        '
        'labBlocks1
        '
        Me.labBlocks1.AutoSize = True
        Me.labBlocks1.BackColor = System.Drawing.Color.Transparent
        Me.labBlocks1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBlocks1.ForeColor = System.Drawing.Color.White
        Me.labBlocks1.Location = New System.Drawing.Point(441, 130)
        Me.labBlocks1.Name = "labBlocks1"
        Me.labBlocks1.Size = New System.Drawing.Size(19, 14)
        Me.labBlocks1.TabIndex = 389
        Me.labBlocks1.Text = "00"
        '
        'labSteals1
        '
        Me.labSteals1.AutoSize = True
        Me.labSteals1.BackColor = System.Drawing.Color.Transparent
        Me.labSteals1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSteals1.ForeColor = System.Drawing.Color.White
        Me.labSteals1.Location = New System.Drawing.Point(441, 113)
        Me.labSteals1.Name = "labSteals1"
        Me.labSteals1.Size = New System.Drawing.Size(19, 14)
        Me.labSteals1.TabIndex = 390
        Me.labSteals1.Text = "00"
        '
        'labSteals0
        '
        Me.labSteals0.AutoSize = True
        Me.labSteals0.BackColor = System.Drawing.Color.Transparent
        Me.labSteals0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSteals0.ForeColor = System.Drawing.Color.White
        Me.labSteals0.Location = New System.Drawing.Point(559, 113)
        Me.labSteals0.Name = "labSteals0"
        Me.labSteals0.Size = New System.Drawing.Size(19, 14)
        Me.labSteals0.TabIndex = 385
        Me.labSteals0.Text = "00"
        '
        'imgPlayer0
        '
        Me.imgPlayer0.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer0.Location = New System.Drawing.Point(903, 57)
        Me.imgPlayer0.Name = "imgPlayer0"
        Me.imgPlayer0.Size = New System.Drawing.Size(64, 99)
        Me.imgPlayer0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer0.TabIndex = 375
        Me.imgPlayer0.TabStop = False
        '
        'labBlocks0
        '
        Me.labBlocks0.AutoSize = True
        Me.labBlocks0.BackColor = System.Drawing.Color.Transparent
        Me.labBlocks0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBlocks0.ForeColor = System.Drawing.Color.White
        Me.labBlocks0.Location = New System.Drawing.Point(559, 130)
        Me.labBlocks0.Name = "labBlocks0"
        Me.labBlocks0.Size = New System.Drawing.Size(19, 14)
        Me.labBlocks0.TabIndex = 384
        Me.labBlocks0.Text = "00"
        '
        'imgPOTHlogo0
        '
        Me.imgPOTHlogo0.BackColor = System.Drawing.Color.Transparent
        Me.imgPOTHlogo0.Location = New System.Drawing.Point(607, 22)
        Me.imgPOTHlogo0.Name = "imgPOTHlogo0"
        Me.imgPOTHlogo0.Size = New System.Drawing.Size(64, 58)
        Me.imgPOTHlogo0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPOTHlogo0.TabIndex = 377
        Me.imgPOTHlogo0.TabStop = False
        '
        'labAssists0
        '
        Me.labAssists0.AutoSize = True
        Me.labAssists0.BackColor = System.Drawing.Color.Transparent
        Me.labAssists0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAssists0.ForeColor = System.Drawing.Color.White
        Me.labAssists0.Location = New System.Drawing.Point(559, 78)
        Me.labAssists0.Name = "labAssists0"
        Me.labAssists0.Size = New System.Drawing.Size(19, 14)
        Me.labAssists0.TabIndex = 383
        Me.labAssists0.Text = "00"
        '
        'labPlayer0
        '
        Me.labPlayer0.BackColor = System.Drawing.Color.Transparent
        Me.labPlayer0.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer0.ForeColor = System.Drawing.Color.White
        Me.labPlayer0.Location = New System.Drawing.Point(601, 100)
        Me.labPlayer0.Name = "labPlayer0"
        Me.labPlayer0.Size = New System.Drawing.Size(294, 43)
        Me.labPlayer0.TabIndex = 379
        Me.labPlayer0.Text = "PlayerName"
        Me.labPlayer0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labRebs0
        '
        Me.labRebs0.AutoSize = True
        Me.labRebs0.BackColor = System.Drawing.Color.Transparent
        Me.labRebs0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRebs0.ForeColor = System.Drawing.Color.White
        Me.labRebs0.Location = New System.Drawing.Point(559, 95)
        Me.labRebs0.Name = "labRebs0"
        Me.labRebs0.Size = New System.Drawing.Size(19, 14)
        Me.labRebs0.TabIndex = 382
        Me.labRebs0.Text = "00"
        '
        'labPoints0
        '
        Me.labPoints0.AutoSize = True
        Me.labPoints0.BackColor = System.Drawing.Color.Transparent
        Me.labPoints0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPoints0.ForeColor = System.Drawing.Color.White
        Me.labPoints0.Location = New System.Drawing.Point(559, 60)
        Me.labPoints0.Name = "labPoints0"
        Me.labPoints0.Size = New System.Drawing.Size(19, 14)
        Me.labPoints0.TabIndex = 381
        Me.labPoints0.Text = "00"
        '
        'picPOTH
        '
        Me.picPOTH.BackColor = System.Drawing.Color.Transparent
        Me.picPOTH.Image = CType(resources.GetObject("picPOTH.Image"), System.Drawing.Image)
        Me.picPOTH.Location = New System.Drawing.Point(0, -111)
        Me.picPOTH.Name = "picPOTH"
        Me.picPOTH.Size = New System.Drawing.Size(1014, 581)
        Me.picPOTH.TabIndex = 0
        Me.picPOTH.TabStop = False
        '
        'fraPlayerStats
        '
        Me.fraPlayerStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraPlayerStats.Controls.Add(Me.HomeStatsGrid)
        Me.fraPlayerStats.Controls.Add(Me.AwayStatsGrid)
        Me.fraPlayerStats.Controls.Add(Me.imgAwayLogo2)
        Me.fraPlayerStats.Controls.Add(Me.imgHomeLogo2)
        Me.fraPlayerStats.Controls.Add(Me.picPlayerStats)
        Me.fraPlayerStats.Location = New System.Drawing.Point(1115, 300)
        Me.fraPlayerStats.Name = "fraPlayerStats"
        Me.fraPlayerStats.Size = New System.Drawing.Size(1014, 420)
        Me.fraPlayerStats.TabIndex = 483
        Me.fraPlayerStats.Visible = False
        '
        'HomeStatsGrid
        '
        Me.HomeStatsGrid.AllowUserToAddRows = False
        Me.HomeStatsGrid.AllowUserToDeleteRows = False
        Me.HomeStatsGrid.AllowUserToResizeColumns = False
        Me.HomeStatsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HomeStatsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.HomeStatsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.HomeStatsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HomeStatsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.HomeStatsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HomeStatsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.HomeStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HomeStatsGrid.DefaultCellStyle = DataGridViewCellStyle39
        Me.HomeStatsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.HomeStatsGrid.EnableHeadersVisualStyles = False
        Me.HomeStatsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.HomeStatsGrid.Location = New System.Drawing.Point(205, 219)
        Me.HomeStatsGrid.MultiSelect = False
        Me.HomeStatsGrid.Name = "HomeStatsGrid"
        Me.HomeStatsGrid.ReadOnly = True
        Me.HomeStatsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HomeStatsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.HomeStatsGrid.RowHeadersVisible = False
        Me.HomeStatsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.HomeStatsGrid.RowTemplate.Height = 20
        Me.HomeStatsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HomeStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HomeStatsGrid.Size = New System.Drawing.Size(768, 174)
        Me.HomeStatsGrid.TabIndex = 477
        '
        'AwayStatsGrid
        '
        Me.AwayStatsGrid.AllowUserToAddRows = False
        Me.AwayStatsGrid.AllowUserToDeleteRows = False
        Me.AwayStatsGrid.AllowUserToResizeColumns = False
        Me.AwayStatsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AwayStatsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle41
        Me.AwayStatsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.AwayStatsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AwayStatsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AwayStatsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwayStatsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.AwayStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle43.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AwayStatsGrid.DefaultCellStyle = DataGridViewCellStyle43
        Me.AwayStatsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AwayStatsGrid.EnableHeadersVisualStyles = False
        Me.AwayStatsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.AwayStatsGrid.Location = New System.Drawing.Point(205, 28)
        Me.AwayStatsGrid.MultiSelect = False
        Me.AwayStatsGrid.Name = "AwayStatsGrid"
        Me.AwayStatsGrid.ReadOnly = True
        Me.AwayStatsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle44.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwayStatsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.AwayStatsGrid.RowHeadersVisible = False
        Me.AwayStatsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AwayStatsGrid.RowTemplate.Height = 20
        Me.AwayStatsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AwayStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwayStatsGrid.Size = New System.Drawing.Size(768, 174)
        Me.AwayStatsGrid.TabIndex = 476
        '
        'imgAwayLogo2
        '
        Me.imgAwayLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo2.Location = New System.Drawing.Point(59, 57)
        Me.imgAwayLogo2.Name = "imgAwayLogo2"
        Me.imgAwayLogo2.Size = New System.Drawing.Size(125, 125)
        Me.imgAwayLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayLogo2.TabIndex = 474
        Me.imgAwayLogo2.TabStop = False
        '
        'imgHomeLogo2
        '
        Me.imgHomeLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo2.Location = New System.Drawing.Point(59, 250)
        Me.imgHomeLogo2.Name = "imgHomeLogo2"
        Me.imgHomeLogo2.Size = New System.Drawing.Size(125, 125)
        Me.imgHomeLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo2.TabIndex = 475
        Me.imgHomeLogo2.TabStop = False
        '
        'picPlayerStats
        '
        Me.picPlayerStats.BackColor = System.Drawing.Color.Transparent
        Me.picPlayerStats.Image = CType(resources.GetObject("picPlayerStats.Image"), System.Drawing.Image)
        Me.picPlayerStats.Location = New System.Drawing.Point(0, -111)
        Me.picPlayerStats.Name = "picPlayerStats"
        Me.picPlayerStats.Size = New System.Drawing.Size(1014, 581)
        Me.picPlayerStats.TabIndex = 0
        Me.picPlayerStats.TabStop = False
        '
        'fraTeamStats
        '
        Me.fraTeamStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraTeamStats.Controls.Add(Me.imgAwayLogo1)
        Me.fraTeamStats.Controls.Add(Me.imgHomeLogo1)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat19)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat0)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat1)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat2)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat3)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat4)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat5)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat6)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat7)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat8)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat9)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat10)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat11)
        Me.fraTeamStats.Controls.Add(Me.labHomeTeam1)
        Me.fraTeamStats.Controls.Add(Me.labAwayTeam1)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat12)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat13)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat14)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat15)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat16)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat17)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat18)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat20)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat21)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat22)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat23)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat24)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat37)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat25)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat36)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat26)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat35)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat27)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat34)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat28)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat33)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat29)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat32)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat30)
        Me.fraTeamStats.Controls.Add(Me.labTeamStat31)
        Me.fraTeamStats.Controls.Add(Me.picTeamStats)
        Me.fraTeamStats.Location = New System.Drawing.Point(1145, 255)
        Me.fraTeamStats.Name = "fraTeamStats"
        Me.fraTeamStats.Size = New System.Drawing.Size(1014, 420)
        Me.fraTeamStats.TabIndex = 484
        Me.fraTeamStats.Visible = False
        '
        'imgAwayLogo1
        '
        Me.imgAwayLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo1.Location = New System.Drawing.Point(124, 132)
        Me.imgAwayLogo1.Name = "imgAwayLogo1"
        Me.imgAwayLogo1.Size = New System.Drawing.Size(125, 125)
        Me.imgAwayLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayLogo1.TabIndex = 55
        Me.imgAwayLogo1.TabStop = False
        '
        'imgHomeLogo1
        '
        Me.imgHomeLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo1.Location = New System.Drawing.Point(762, 132)
        Me.imgHomeLogo1.Name = "imgHomeLogo1"
        Me.imgHomeLogo1.Size = New System.Drawing.Size(125, 125)
        Me.imgHomeLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo1.TabIndex = 56
        Me.imgHomeLogo1.TabStop = False
        '
        'labTeamStat19
        '
        Me.labTeamStat19.AutoSize = True
        Me.labTeamStat19.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat19.ForeColor = System.Drawing.Color.White
        Me.labTeamStat19.Location = New System.Drawing.Point(600, 59)
        Me.labTeamStat19.Name = "labTeamStat19"
        Me.labTeamStat19.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat19.TabIndex = 76
        Me.labTeamStat19.Text = "00"
        '
        'labTeamStat0
        '
        Me.labTeamStat0.AutoSize = True
        Me.labTeamStat0.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat0.ForeColor = System.Drawing.Color.White
        Me.labTeamStat0.Location = New System.Drawing.Point(392, 59)
        Me.labTeamStat0.Name = "labTeamStat0"
        Me.labTeamStat0.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat0.TabIndex = 57
        Me.labTeamStat0.Text = "00"
        Me.labTeamStat0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat1
        '
        Me.labTeamStat1.AutoSize = True
        Me.labTeamStat1.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat1.ForeColor = System.Drawing.Color.White
        Me.labTeamStat1.Location = New System.Drawing.Point(392, 77)
        Me.labTeamStat1.Name = "labTeamStat1"
        Me.labTeamStat1.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat1.TabIndex = 58
        Me.labTeamStat1.Text = "00"
        Me.labTeamStat1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat2
        '
        Me.labTeamStat2.AutoSize = True
        Me.labTeamStat2.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat2.ForeColor = System.Drawing.Color.White
        Me.labTeamStat2.Location = New System.Drawing.Point(392, 95)
        Me.labTeamStat2.Name = "labTeamStat2"
        Me.labTeamStat2.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat2.TabIndex = 59
        Me.labTeamStat2.Text = "00"
        Me.labTeamStat2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat3
        '
        Me.labTeamStat3.AutoSize = True
        Me.labTeamStat3.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat3.ForeColor = System.Drawing.Color.White
        Me.labTeamStat3.Location = New System.Drawing.Point(392, 114)
        Me.labTeamStat3.Name = "labTeamStat3"
        Me.labTeamStat3.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat3.TabIndex = 60
        Me.labTeamStat3.Text = "00"
        Me.labTeamStat3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat4
        '
        Me.labTeamStat4.AutoSize = True
        Me.labTeamStat4.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat4.ForeColor = System.Drawing.Color.White
        Me.labTeamStat4.Location = New System.Drawing.Point(392, 132)
        Me.labTeamStat4.Name = "labTeamStat4"
        Me.labTeamStat4.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat4.TabIndex = 61
        Me.labTeamStat4.Text = "00"
        Me.labTeamStat4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat5
        '
        Me.labTeamStat5.AutoSize = True
        Me.labTeamStat5.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat5.ForeColor = System.Drawing.Color.White
        Me.labTeamStat5.Location = New System.Drawing.Point(392, 149)
        Me.labTeamStat5.Name = "labTeamStat5"
        Me.labTeamStat5.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat5.TabIndex = 62
        Me.labTeamStat5.Text = "00"
        Me.labTeamStat5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat6
        '
        Me.labTeamStat6.AutoSize = True
        Me.labTeamStat6.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat6.ForeColor = System.Drawing.Color.White
        Me.labTeamStat6.Location = New System.Drawing.Point(392, 167)
        Me.labTeamStat6.Name = "labTeamStat6"
        Me.labTeamStat6.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat6.TabIndex = 63
        Me.labTeamStat6.Text = "00"
        Me.labTeamStat6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat7
        '
        Me.labTeamStat7.AutoSize = True
        Me.labTeamStat7.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat7.ForeColor = System.Drawing.Color.White
        Me.labTeamStat7.Location = New System.Drawing.Point(392, 185)
        Me.labTeamStat7.Name = "labTeamStat7"
        Me.labTeamStat7.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat7.TabIndex = 64
        Me.labTeamStat7.Text = "00"
        Me.labTeamStat7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat8
        '
        Me.labTeamStat8.AutoSize = True
        Me.labTeamStat8.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat8.ForeColor = System.Drawing.Color.White
        Me.labTeamStat8.Location = New System.Drawing.Point(392, 203)
        Me.labTeamStat8.Name = "labTeamStat8"
        Me.labTeamStat8.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat8.TabIndex = 65
        Me.labTeamStat8.Text = "00"
        Me.labTeamStat8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat9
        '
        Me.labTeamStat9.AutoSize = True
        Me.labTeamStat9.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat9.ForeColor = System.Drawing.Color.White
        Me.labTeamStat9.Location = New System.Drawing.Point(392, 221)
        Me.labTeamStat9.Name = "labTeamStat9"
        Me.labTeamStat9.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat9.TabIndex = 66
        Me.labTeamStat9.Text = "00"
        Me.labTeamStat9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat10
        '
        Me.labTeamStat10.AutoSize = True
        Me.labTeamStat10.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat10.ForeColor = System.Drawing.Color.White
        Me.labTeamStat10.Location = New System.Drawing.Point(392, 239)
        Me.labTeamStat10.Name = "labTeamStat10"
        Me.labTeamStat10.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat10.TabIndex = 67
        Me.labTeamStat10.Text = "00"
        Me.labTeamStat10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat11
        '
        Me.labTeamStat11.AutoSize = True
        Me.labTeamStat11.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat11.ForeColor = System.Drawing.Color.White
        Me.labTeamStat11.Location = New System.Drawing.Point(392, 256)
        Me.labTeamStat11.Name = "labTeamStat11"
        Me.labTeamStat11.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat11.TabIndex = 68
        Me.labTeamStat11.Text = "00"
        Me.labTeamStat11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labHomeTeam1
        '
        Me.labHomeTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam1.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam1.Location = New System.Drawing.Point(623, 25)
        Me.labHomeTeam1.Name = "labHomeTeam1"
        Me.labHomeTeam1.Size = New System.Drawing.Size(270, 14)
        Me.labHomeTeam1.TabIndex = 54
        Me.labHomeTeam1.Text = "HomeTeam"
        Me.labHomeTeam1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayTeam1
        '
        Me.labAwayTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam1.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam1.Location = New System.Drawing.Point(121, 25)
        Me.labAwayTeam1.Name = "labAwayTeam1"
        Me.labAwayTeam1.Size = New System.Drawing.Size(270, 14)
        Me.labAwayTeam1.TabIndex = 53
        Me.labAwayTeam1.Text = "AwayTeam"
        '
        'labTeamStat12
        '
        Me.labTeamStat12.AutoSize = True
        Me.labTeamStat12.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat12.ForeColor = System.Drawing.Color.White
        Me.labTeamStat12.Location = New System.Drawing.Point(392, 274)
        Me.labTeamStat12.Name = "labTeamStat12"
        Me.labTeamStat12.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat12.TabIndex = 69
        Me.labTeamStat12.Text = "00"
        Me.labTeamStat12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat13
        '
        Me.labTeamStat13.AutoSize = True
        Me.labTeamStat13.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat13.ForeColor = System.Drawing.Color.White
        Me.labTeamStat13.Location = New System.Drawing.Point(392, 292)
        Me.labTeamStat13.Name = "labTeamStat13"
        Me.labTeamStat13.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat13.TabIndex = 70
        Me.labTeamStat13.Text = "00"
        Me.labTeamStat13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat14
        '
        Me.labTeamStat14.AutoSize = True
        Me.labTeamStat14.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat14.ForeColor = System.Drawing.Color.White
        Me.labTeamStat14.Location = New System.Drawing.Point(392, 310)
        Me.labTeamStat14.Name = "labTeamStat14"
        Me.labTeamStat14.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat14.TabIndex = 71
        Me.labTeamStat14.Text = "00"
        Me.labTeamStat14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat15
        '
        Me.labTeamStat15.AutoSize = True
        Me.labTeamStat15.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat15.ForeColor = System.Drawing.Color.White
        Me.labTeamStat15.Location = New System.Drawing.Point(392, 329)
        Me.labTeamStat15.Name = "labTeamStat15"
        Me.labTeamStat15.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat15.TabIndex = 72
        Me.labTeamStat15.Text = "00"
        Me.labTeamStat15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat16
        '
        Me.labTeamStat16.AutoSize = True
        Me.labTeamStat16.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat16.ForeColor = System.Drawing.Color.White
        Me.labTeamStat16.Location = New System.Drawing.Point(392, 347)
        Me.labTeamStat16.Name = "labTeamStat16"
        Me.labTeamStat16.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat16.TabIndex = 73
        Me.labTeamStat16.Text = "00"
        Me.labTeamStat16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat17
        '
        Me.labTeamStat17.AutoSize = True
        Me.labTeamStat17.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat17.ForeColor = System.Drawing.Color.White
        Me.labTeamStat17.Location = New System.Drawing.Point(392, 365)
        Me.labTeamStat17.Name = "labTeamStat17"
        Me.labTeamStat17.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat17.TabIndex = 74
        Me.labTeamStat17.Text = "00"
        Me.labTeamStat17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat18
        '
        Me.labTeamStat18.AutoSize = True
        Me.labTeamStat18.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat18.ForeColor = System.Drawing.Color.White
        Me.labTeamStat18.Location = New System.Drawing.Point(392, 382)
        Me.labTeamStat18.Name = "labTeamStat18"
        Me.labTeamStat18.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat18.TabIndex = 75
        Me.labTeamStat18.Text = "00"
        Me.labTeamStat18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labTeamStat20
        '
        Me.labTeamStat20.AutoSize = True
        Me.labTeamStat20.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat20.ForeColor = System.Drawing.Color.White
        Me.labTeamStat20.Location = New System.Drawing.Point(600, 77)
        Me.labTeamStat20.Name = "labTeamStat20"
        Me.labTeamStat20.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat20.TabIndex = 77
        Me.labTeamStat20.Text = "00"
        '
        'labTeamStat21
        '
        Me.labTeamStat21.AutoSize = True
        Me.labTeamStat21.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat21.ForeColor = System.Drawing.Color.White
        Me.labTeamStat21.Location = New System.Drawing.Point(600, 95)
        Me.labTeamStat21.Name = "labTeamStat21"
        Me.labTeamStat21.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat21.TabIndex = 78
        Me.labTeamStat21.Text = "00"
        '
        'labTeamStat22
        '
        Me.labTeamStat22.AutoSize = True
        Me.labTeamStat22.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat22.ForeColor = System.Drawing.Color.White
        Me.labTeamStat22.Location = New System.Drawing.Point(600, 114)
        Me.labTeamStat22.Name = "labTeamStat22"
        Me.labTeamStat22.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat22.TabIndex = 79
        Me.labTeamStat22.Text = "00"
        '
        'labTeamStat23
        '
        Me.labTeamStat23.AutoSize = True
        Me.labTeamStat23.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat23.ForeColor = System.Drawing.Color.White
        Me.labTeamStat23.Location = New System.Drawing.Point(600, 130)
        Me.labTeamStat23.Name = "labTeamStat23"
        Me.labTeamStat23.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat23.TabIndex = 80
        Me.labTeamStat23.Text = "00"
        '
        'labTeamStat24
        '
        Me.labTeamStat24.AutoSize = True
        Me.labTeamStat24.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat24.ForeColor = System.Drawing.Color.White
        Me.labTeamStat24.Location = New System.Drawing.Point(600, 149)
        Me.labTeamStat24.Name = "labTeamStat24"
        Me.labTeamStat24.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat24.TabIndex = 81
        Me.labTeamStat24.Text = "00"
        '
        'labTeamStat37
        '
        Me.labTeamStat37.AutoSize = True
        Me.labTeamStat37.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat37.ForeColor = System.Drawing.Color.White
        Me.labTeamStat37.Location = New System.Drawing.Point(600, 382)
        Me.labTeamStat37.Name = "labTeamStat37"
        Me.labTeamStat37.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat37.TabIndex = 94
        Me.labTeamStat37.Text = "00"
        '
        'labTeamStat25
        '
        Me.labTeamStat25.AutoSize = True
        Me.labTeamStat25.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat25.ForeColor = System.Drawing.Color.White
        Me.labTeamStat25.Location = New System.Drawing.Point(600, 167)
        Me.labTeamStat25.Name = "labTeamStat25"
        Me.labTeamStat25.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat25.TabIndex = 82
        Me.labTeamStat25.Text = "00"
        '
        'labTeamStat36
        '
        Me.labTeamStat36.AutoSize = True
        Me.labTeamStat36.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat36.ForeColor = System.Drawing.Color.White
        Me.labTeamStat36.Location = New System.Drawing.Point(600, 365)
        Me.labTeamStat36.Name = "labTeamStat36"
        Me.labTeamStat36.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat36.TabIndex = 93
        Me.labTeamStat36.Text = "00"
        '
        'labTeamStat26
        '
        Me.labTeamStat26.AutoSize = True
        Me.labTeamStat26.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat26.ForeColor = System.Drawing.Color.White
        Me.labTeamStat26.Location = New System.Drawing.Point(600, 185)
        Me.labTeamStat26.Name = "labTeamStat26"
        Me.labTeamStat26.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat26.TabIndex = 83
        Me.labTeamStat26.Text = "00"
        '
        'labTeamStat35
        '
        Me.labTeamStat35.AutoSize = True
        Me.labTeamStat35.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat35.ForeColor = System.Drawing.Color.White
        Me.labTeamStat35.Location = New System.Drawing.Point(600, 347)
        Me.labTeamStat35.Name = "labTeamStat35"
        Me.labTeamStat35.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat35.TabIndex = 92
        Me.labTeamStat35.Text = "00"
        '
        'labTeamStat27
        '
        Me.labTeamStat27.AutoSize = True
        Me.labTeamStat27.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat27.ForeColor = System.Drawing.Color.White
        Me.labTeamStat27.Location = New System.Drawing.Point(600, 203)
        Me.labTeamStat27.Name = "labTeamStat27"
        Me.labTeamStat27.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat27.TabIndex = 84
        Me.labTeamStat27.Text = "00"
        '
        'labTeamStat34
        '
        Me.labTeamStat34.AutoSize = True
        Me.labTeamStat34.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat34.ForeColor = System.Drawing.Color.White
        Me.labTeamStat34.Location = New System.Drawing.Point(600, 329)
        Me.labTeamStat34.Name = "labTeamStat34"
        Me.labTeamStat34.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat34.TabIndex = 91
        Me.labTeamStat34.Text = "00"
        '
        'labTeamStat28
        '
        Me.labTeamStat28.AutoSize = True
        Me.labTeamStat28.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat28.ForeColor = System.Drawing.Color.White
        Me.labTeamStat28.Location = New System.Drawing.Point(600, 221)
        Me.labTeamStat28.Name = "labTeamStat28"
        Me.labTeamStat28.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat28.TabIndex = 85
        Me.labTeamStat28.Text = "00"
        '
        'labTeamStat33
        '
        Me.labTeamStat33.AutoSize = True
        Me.labTeamStat33.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat33.ForeColor = System.Drawing.Color.White
        Me.labTeamStat33.Location = New System.Drawing.Point(600, 310)
        Me.labTeamStat33.Name = "labTeamStat33"
        Me.labTeamStat33.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat33.TabIndex = 90
        Me.labTeamStat33.Text = "00"
        '
        'labTeamStat29
        '
        Me.labTeamStat29.AutoSize = True
        Me.labTeamStat29.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat29.ForeColor = System.Drawing.Color.White
        Me.labTeamStat29.Location = New System.Drawing.Point(600, 239)
        Me.labTeamStat29.Name = "labTeamStat29"
        Me.labTeamStat29.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat29.TabIndex = 86
        Me.labTeamStat29.Text = "00"
        '
        'labTeamStat32
        '
        Me.labTeamStat32.AutoSize = True
        Me.labTeamStat32.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat32.ForeColor = System.Drawing.Color.White
        Me.labTeamStat32.Location = New System.Drawing.Point(600, 292)
        Me.labTeamStat32.Name = "labTeamStat32"
        Me.labTeamStat32.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat32.TabIndex = 89
        Me.labTeamStat32.Text = "00"
        '
        'labTeamStat30
        '
        Me.labTeamStat30.AutoSize = True
        Me.labTeamStat30.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat30.ForeColor = System.Drawing.Color.White
        Me.labTeamStat30.Location = New System.Drawing.Point(600, 256)
        Me.labTeamStat30.Name = "labTeamStat30"
        Me.labTeamStat30.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat30.TabIndex = 87
        Me.labTeamStat30.Text = "00"
        '
        'labTeamStat31
        '
        Me.labTeamStat31.AutoSize = True
        Me.labTeamStat31.BackColor = System.Drawing.Color.Transparent
        Me.labTeamStat31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamStat31.ForeColor = System.Drawing.Color.White
        Me.labTeamStat31.Location = New System.Drawing.Point(600, 274)
        Me.labTeamStat31.Name = "labTeamStat31"
        Me.labTeamStat31.Size = New System.Drawing.Size(19, 14)
        Me.labTeamStat31.TabIndex = 88
        Me.labTeamStat31.Text = "00"
        '
        'picTeamStats
        '
        Me.picTeamStats.BackColor = System.Drawing.Color.Transparent
        Me.picTeamStats.Image = CType(resources.GetObject("picTeamStats.Image"), System.Drawing.Image)
        Me.picTeamStats.Location = New System.Drawing.Point(0, -111)
        Me.picTeamStats.Name = "picTeamStats"
        Me.picTeamStats.Size = New System.Drawing.Size(1014, 581)
        Me.picTeamStats.TabIndex = 0
        Me.picTeamStats.TabStop = False
        '
        'frmPostGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1452, 591)
        Me.Controls.Add(Me.fraTeamStats)
        Me.Controls.Add(Me.fraPlayerStats)
        Me.Controls.Add(Me.fraPOTH)
        Me.Controls.Add(Me.fraPOTG)
        Me.Controls.Add(Me.labHomeMascot)
        Me.Controls.Add(Me.labAwayMascot)
        Me.Controls.Add(Me.labHomeScore)
        Me.Controls.Add(Me.labAwayScore)
        Me.Controls.Add(Me.imgHomeLogo0)
        Me.Controls.Add(Me.imgAwayLogo0)
        Me.Controls.Add(Me.labHomeTeam0)
        Me.Controls.Add(Me.labAwayTeam0)
        Me.Controls.Add(Me.labAway)
        Me.Controls.Add(Me.labHome)
        Me.Controls.Add(Me.labA1)
        Me.Controls.Add(Me.labH1)
        Me.Controls.Add(Me.labA2)
        Me.Controls.Add(Me.labH2)
        Me.Controls.Add(Me.labAOT)
        Me.Controls.Add(Me.labLC)
        Me.Controls.Add(Me.labTie)
        Me.Controls.Add(Me.labHOT)
        Me.Controls.Add(Me.labAF)
        Me.Controls.Add(Me.labHF)
        Me.Controls.Add(Me.butExit)
        Me.Controls.Add(Me.butReturn)
        Me.Controls.Add(Me.butPOTH)
        Me.Controls.Add(Me.butPOTG)
        Me.Controls.Add(Me.butPlayerStats)
        Me.Controls.Add(Me.butTeamStats)
        Me.Controls.Add(Me.butScore)
        Me.Controls.Add(Me.labArena)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmPostGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwaySource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPOTG.ResumeLayout(False)
        Me.fraPOTG.PerformLayout()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTGlogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPOTG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPOTH.ResumeLayout(False)
        Me.fraPOTH.PerformLayout()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTHlogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTHlogo0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPOTH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPlayerStats.ResumeLayout(False)
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPlayerStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTeamStats.ResumeLayout(False)
        Me.fraTeamStats.PerformLayout()
        CType(Me.imgAwayLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeamStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents butExit As System.Windows.Forms.Button
    Friend WithEvents HomeSource As System.Windows.Forms.BindingSource
    Friend WithEvents butReturn As System.Windows.Forms.Button
    Friend WithEvents butPOTH As System.Windows.Forms.Button
    Friend WithEvents butPOTG As System.Windows.Forms.Button
    Friend WithEvents butPlayerStats As System.Windows.Forms.Button
    Friend WithEvents AwaySource As System.Windows.Forms.BindingSource
    Friend WithEvents butTeamStats As System.Windows.Forms.Button
    Friend WithEvents butScore As System.Windows.Forms.Button
    Friend WithEvents labArena As System.Windows.Forms.Label
    Friend WithEvents labAway As System.Windows.Forms.Label
    Friend WithEvents labHome As System.Windows.Forms.Label
    Friend WithEvents labA1 As System.Windows.Forms.Label
    Friend WithEvents labH1 As System.Windows.Forms.Label
    Friend WithEvents labA2 As System.Windows.Forms.Label
    Friend WithEvents labH2 As System.Windows.Forms.Label
    Friend WithEvents labAOT As System.Windows.Forms.Label
    Friend WithEvents labLC As System.Windows.Forms.Label
    Friend WithEvents labTie As System.Windows.Forms.Label
    Friend WithEvents labHOT As System.Windows.Forms.Label
    Friend WithEvents labAF As System.Windows.Forms.Label
    Friend WithEvents labHF As System.Windows.Forms.Label
    Friend WithEvents labHomeMascot As System.Windows.Forms.Label
    Friend WithEvents labAwayMascot As System.Windows.Forms.Label
    Friend WithEvents labHomeScore As System.Windows.Forms.Label
    Friend WithEvents labAwayScore As System.Windows.Forms.Label
    Friend WithEvents imgHomeLogo0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayLogo0 As System.Windows.Forms.PictureBox
    Friend WithEvents labHomeTeam0 As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam0 As System.Windows.Forms.Label
    Friend WithEvents fraPOTG As System.Windows.Forms.Panel
    Friend WithEvents picPOTG As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayer2 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPOTGlogo As System.Windows.Forms.PictureBox
    Friend WithEvents labPoints2 As System.Windows.Forms.Label
    Friend WithEvents labRebs2 As System.Windows.Forms.Label
    Friend WithEvents labAssists2 As System.Windows.Forms.Label
    Friend WithEvents labBlocks2 As System.Windows.Forms.Label
    Friend WithEvents labSteals2 As System.Windows.Forms.Label
    Friend WithEvents fraPOTH As System.Windows.Forms.Panel
    Friend WithEvents picPOTH As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayer1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgPOTHlogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayer1 As System.Windows.Forms.Label
    Friend WithEvents labPoints1 As System.Windows.Forms.Label
    Friend WithEvents labRebs1 As System.Windows.Forms.Label
    Friend WithEvents labAssists1 As System.Windows.Forms.Label
    Friend WithEvents labBlocks1 As System.Windows.Forms.Label
    Friend WithEvents labSteals1 As System.Windows.Forms.Label
    Friend WithEvents labSteals0 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer0 As System.Windows.Forms.PictureBox
    Friend WithEvents labBlocks0 As System.Windows.Forms.Label
    Friend WithEvents imgPOTHlogo0 As System.Windows.Forms.PictureBox
    Friend WithEvents labAssists0 As System.Windows.Forms.Label
    Friend WithEvents labPlayer0 As System.Windows.Forms.Label
    Friend WithEvents labRebs0 As System.Windows.Forms.Label
    Friend WithEvents labPoints0 As System.Windows.Forms.Label
    Friend WithEvents fraPlayerStats As System.Windows.Forms.Panel
    Friend WithEvents picPlayerStats As System.Windows.Forms.PictureBox
    Friend WithEvents HomeStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AwayStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgAwayLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents fraTeamStats As System.Windows.Forms.Panel
    Friend WithEvents imgAwayLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamStat19 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat0 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat1 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat2 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat3 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat4 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat5 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat6 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat7 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat8 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat9 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat10 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat11 As System.Windows.Forms.Label
    Friend WithEvents labHomeTeam1 As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam1 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat12 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat13 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat14 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat15 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat16 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat17 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat18 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat20 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat21 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat22 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat23 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat24 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat37 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat25 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat36 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat26 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat35 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat27 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat34 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat28 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat33 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat29 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat32 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat30 As System.Windows.Forms.Label
    Friend WithEvents labTeamStat31 As System.Windows.Forms.Label
    Friend WithEvents picTeamStats As System.Windows.Forms.PictureBox
End Class
