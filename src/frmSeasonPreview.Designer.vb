<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSeasonPreview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSeasonPreview))
        Me.butNextTeam = New System.Windows.Forms.Button
        Me.butPrevTeam = New System.Windows.Forms.Button
        Me.butClose = New System.Windows.Forms.Button
        Me.labTeam = New System.Windows.Forms.Label
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox
        Me.labRank = New System.Windows.Forms.Label
        Me.labConfName = New System.Windows.Forms.Label
        Me.labConfRank = New System.Windows.Forms.Label
        Me.labRecord = New System.Windows.Forms.Label
        Me.labPtsFor = New System.Windows.Forms.Label
        Me.labPtsAgainst = New System.Windows.Forms.Label
        Me.labCoach = New System.Windows.Forms.Label
        Me.labBench3 = New System.Windows.Forms.Label
        Me.labBench2 = New System.Windows.Forms.Label
        Me.labFT5 = New System.Windows.Forms.Label
        Me.labBench4 = New System.Windows.Forms.Label
        Me.labBench1 = New System.Windows.Forms.Label
        Me.labFG5 = New System.Windows.Forms.Label
        Me.labBench5 = New System.Windows.Forms.Label
        Me.labBPG5 = New System.Windows.Forms.Label
        Me.labAPG5 = New System.Windows.Forms.Label
        Me.labRPG5 = New System.Windows.Forms.Label
        Me.labPPG5 = New System.Windows.Forms.Label
        Me.labPos5 = New System.Windows.Forms.Label
        Me.labFT4 = New System.Windows.Forms.Label
        Me.labPlayer5 = New System.Windows.Forms.Label
        Me.labSPG5 = New System.Windows.Forms.Label
        Me.labPlayer4 = New System.Windows.Forms.Label
        Me.labPlayer2 = New System.Windows.Forms.Label
        Me.labPlayer3 = New System.Windows.Forms.Label
        Me.labBench0 = New System.Windows.Forms.Label
        Me.labPlayer1 = New System.Windows.Forms.Label
        Me.picHolder = New System.Windows.Forms.Panel
        Me.labFG4 = New System.Windows.Forms.Label
        Me.labSPG4 = New System.Windows.Forms.Label
        Me.labBPG4 = New System.Windows.Forms.Label
        Me.labAPG4 = New System.Windows.Forms.Label
        Me.labRPG4 = New System.Windows.Forms.Label
        Me.labPPG4 = New System.Windows.Forms.Label
        Me.labPos4 = New System.Windows.Forms.Label
        Me.labFT3 = New System.Windows.Forms.Label
        Me.labFG3 = New System.Windows.Forms.Label
        Me.labSPG3 = New System.Windows.Forms.Label
        Me.labBPG3 = New System.Windows.Forms.Label
        Me.labAPG3 = New System.Windows.Forms.Label
        Me.labRPG3 = New System.Windows.Forms.Label
        Me.labPPG3 = New System.Windows.Forms.Label
        Me.labPos3 = New System.Windows.Forms.Label
        Me.labFT2 = New System.Windows.Forms.Label
        Me.labFG2 = New System.Windows.Forms.Label
        Me.labSPG2 = New System.Windows.Forms.Label
        Me.labBPG2 = New System.Windows.Forms.Label
        Me.labAPG2 = New System.Windows.Forms.Label
        Me.labRPG2 = New System.Windows.Forms.Label
        Me.labPPG2 = New System.Windows.Forms.Label
        Me.labPos2 = New System.Windows.Forms.Label
        Me.labFT1 = New System.Windows.Forms.Label
        Me.labFG1 = New System.Windows.Forms.Label
        Me.labSPG1 = New System.Windows.Forms.Label
        Me.labBPG1 = New System.Windows.Forms.Label
        Me.labAPG1 = New System.Windows.Forms.Label
        Me.labRPG1 = New System.Windows.Forms.Label
        Me.labPPG1 = New System.Windows.Forms.Label
        Me.labPos1 = New System.Windows.Forms.Label
        Me.imgBoxPF = New System.Windows.Forms.PictureBox
        Me.imgBoxSF = New System.Windows.Forms.PictureBox
        Me.imgBoxC = New System.Windows.Forms.PictureBox
        Me.imgBoxSG = New System.Windows.Forms.PictureBox
        Me.imgBoxPG = New System.Windows.Forms.PictureBox
        Me.imgCourt = New System.Windows.Forms.PictureBox
        Me.labBench6 = New System.Windows.Forms.Label
        Me.labBench7 = New System.Windows.Forms.Label
        Me.labBench8 = New System.Windows.Forms.Label
        Me.labBench9 = New System.Windows.Forms.Label
        Me.imgTeam24 = New System.Windows.Forms.PictureBox
        Me.imgTeam23 = New System.Windows.Forms.PictureBox
        Me.imgTeam22 = New System.Windows.Forms.PictureBox
        Me.imgTeam21 = New System.Windows.Forms.PictureBox
        Me.imgTeam20 = New System.Windows.Forms.PictureBox
        Me.imgTeam19 = New System.Windows.Forms.PictureBox
        Me.imgTeam18 = New System.Windows.Forms.PictureBox
        Me.imgTeam17 = New System.Windows.Forms.PictureBox
        Me.imgTeam16 = New System.Windows.Forms.PictureBox
        Me.imgTeam15 = New System.Windows.Forms.PictureBox
        Me.imgTeam14 = New System.Windows.Forms.PictureBox
        Me.imgTeam13 = New System.Windows.Forms.PictureBox
        Me.imgTeam12 = New System.Windows.Forms.PictureBox
        Me.imgTeam11 = New System.Windows.Forms.PictureBox
        Me.imgTeam10 = New System.Windows.Forms.PictureBox
        Me.imgTeam9 = New System.Windows.Forms.PictureBox
        Me.imgTeam8 = New System.Windows.Forms.PictureBox
        Me.imgTeam7 = New System.Windows.Forms.PictureBox
        Me.imgTeam6 = New System.Windows.Forms.PictureBox
        Me.imgTeam5 = New System.Windows.Forms.PictureBox
        Me.imgTeam4 = New System.Windows.Forms.PictureBox
        Me.imgTeam3 = New System.Windows.Forms.PictureBox
        Me.imgTeam2 = New System.Windows.Forms.PictureBox
        Me.imgTeam1 = New System.Windows.Forms.PictureBox
        Me.imgTeam0 = New System.Windows.Forms.PictureBox
        Me.imgConf = New System.Windows.Forms.PictureBox
        Me.labYear = New System.Windows.Forms.Label
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picHolder.SuspendLayout()
        CType(Me.imgBoxPF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxSF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxSG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBoxPG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCourt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgConf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butNextTeam
        '
        Me.butNextTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butNextTeam.BackgroundImage = CType(resources.GetObject("butNextTeam.BackgroundImage"), System.Drawing.Image)
        Me.butNextTeam.FlatAppearance.BorderSize = 0
        Me.butNextTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNextTeam.Location = New System.Drawing.Point(804, 29)
        Me.butNextTeam.Name = "butNextTeam"
        Me.butNextTeam.Size = New System.Drawing.Size(20, 20)
        Me.butNextTeam.TabIndex = 670
        Me.butNextTeam.UseVisualStyleBackColor = False
        '
        'butPrevTeam
        '
        Me.butPrevTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butPrevTeam.BackgroundImage = CType(resources.GetObject("butPrevTeam.BackgroundImage"), System.Drawing.Image)
        Me.butPrevTeam.FlatAppearance.BorderSize = 0
        Me.butPrevTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrevTeam.Location = New System.Drawing.Point(773, 29)
        Me.butPrevTeam.Name = "butPrevTeam"
        Me.butPrevTeam.Size = New System.Drawing.Size(20, 20)
        Me.butPrevTeam.TabIndex = 669
        Me.butPrevTeam.UseVisualStyleBackColor = False
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(899, 11)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 668
        Me.butClose.UseVisualStyleBackColor = False
        '
        'labTeam
        '
        Me.labTeam.BackColor = System.Drawing.Color.Transparent
        Me.labTeam.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeam.ForeColor = System.Drawing.Color.White
        Me.labTeam.Location = New System.Drawing.Point(666, 209)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(250, 18)
        Me.labTeam.TabIndex = 674
        Me.labTeam.Text = "Firstname Lastname"
        Me.labTeam.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamLogo.Location = New System.Drawing.Point(742, 103)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(100, 100)
        Me.imgTeamLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo.TabIndex = 673
        Me.imgTeamLogo.TabStop = False
        '
        'labRank
        '
        Me.labRank.AutoSize = True
        Me.labRank.BackColor = System.Drawing.Color.Transparent
        Me.labRank.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRank.Location = New System.Drawing.Point(760, 230)
        Me.labRank.Name = "labRank"
        Me.labRank.Size = New System.Drawing.Size(150, 18)
        Me.labRank.TabIndex = 675
        Me.labRank.Text = "Firstname Lastname"
        '
        'labConfName
        '
        Me.labConfName.AutoSize = True
        Me.labConfName.BackColor = System.Drawing.Color.Transparent
        Me.labConfName.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConfName.Location = New System.Drawing.Point(739, 255)
        Me.labConfName.Name = "labConfName"
        Me.labConfName.Size = New System.Drawing.Size(150, 18)
        Me.labConfName.TabIndex = 676
        Me.labConfName.Text = "Firstname Lastname"
        '
        'labConfRank
        '
        Me.labConfRank.AutoSize = True
        Me.labConfRank.BackColor = System.Drawing.Color.Transparent
        Me.labConfRank.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfRank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConfRank.Location = New System.Drawing.Point(775, 279)
        Me.labConfRank.Name = "labConfRank"
        Me.labConfRank.Size = New System.Drawing.Size(150, 18)
        Me.labConfRank.TabIndex = 677
        Me.labConfRank.Text = "Firstname Lastname"
        '
        'labRecord
        '
        Me.labRecord.AutoSize = True
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        Me.labRecord.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecord.Location = New System.Drawing.Point(716, 304)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(150, 18)
        Me.labRecord.TabIndex = 678
        Me.labRecord.Text = "Firstname Lastname"
        '
        'labPtsFor
        '
        Me.labPtsFor.AutoSize = True
        Me.labPtsFor.BackColor = System.Drawing.Color.Transparent
        Me.labPtsFor.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPtsFor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPtsFor.Location = New System.Drawing.Point(759, 328)
        Me.labPtsFor.Name = "labPtsFor"
        Me.labPtsFor.Size = New System.Drawing.Size(150, 18)
        Me.labPtsFor.TabIndex = 679
        Me.labPtsFor.Text = "Firstname Lastname"
        '
        'labPtsAgainst
        '
        Me.labPtsAgainst.AutoSize = True
        Me.labPtsAgainst.BackColor = System.Drawing.Color.Transparent
        Me.labPtsAgainst.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPtsAgainst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPtsAgainst.Location = New System.Drawing.Point(762, 354)
        Me.labPtsAgainst.Name = "labPtsAgainst"
        Me.labPtsAgainst.Size = New System.Drawing.Size(150, 18)
        Me.labPtsAgainst.TabIndex = 680
        Me.labPtsAgainst.Text = "Firstname Lastname"
        '
        'labCoach
        '
        Me.labCoach.AutoSize = True
        Me.labCoach.BackColor = System.Drawing.Color.Transparent
        Me.labCoach.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoach.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoach.Location = New System.Drawing.Point(709, 380)
        Me.labCoach.Name = "labCoach"
        Me.labCoach.Size = New System.Drawing.Size(150, 18)
        Me.labCoach.TabIndex = 681
        Me.labCoach.Text = "Firstname Lastname"
        '
        'labBench3
        '
        Me.labBench3.BackColor = System.Drawing.Color.Transparent
        Me.labBench3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench3.Location = New System.Drawing.Point(47, 499)
        Me.labBench3.Name = "labBench3"
        Me.labBench3.Size = New System.Drawing.Size(675, 16)
        Me.labBench3.TabIndex = 685
        Me.labBench3.Text = "POS firstname lastname stats"
        '
        'labBench2
        '
        Me.labBench2.BackColor = System.Drawing.Color.Transparent
        Me.labBench2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench2.Location = New System.Drawing.Point(47, 479)
        Me.labBench2.Name = "labBench2"
        Me.labBench2.Size = New System.Drawing.Size(675, 16)
        Me.labBench2.TabIndex = 684
        Me.labBench2.Text = "POS firstname lastname stats"
        '
        'labFT5
        '
        Me.labFT5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFT5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFT5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFT5.Location = New System.Drawing.Point(364, 134)
        Me.labFT5.Name = "labFT5"
        Me.labFT5.Size = New System.Drawing.Size(35, 15)
        Me.labFT5.TabIndex = 468
        Me.labFT5.Text = "0.0"
        Me.labFT5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBench4
        '
        Me.labBench4.BackColor = System.Drawing.Color.Transparent
        Me.labBench4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench4.Location = New System.Drawing.Point(47, 519)
        Me.labBench4.Name = "labBench4"
        Me.labBench4.Size = New System.Drawing.Size(675, 16)
        Me.labBench4.TabIndex = 686
        Me.labBench4.Text = "POS firstname lastname stats"
        '
        'labBench1
        '
        Me.labBench1.BackColor = System.Drawing.Color.Transparent
        Me.labBench1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench1.Location = New System.Drawing.Point(47, 459)
        Me.labBench1.Name = "labBench1"
        Me.labBench1.Size = New System.Drawing.Size(675, 16)
        Me.labBench1.TabIndex = 683
        Me.labBench1.Text = "POS firstname lastname stats"
        '
        'labFG5
        '
        Me.labFG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFG5.Location = New System.Drawing.Point(336, 134)
        Me.labFG5.Name = "labFG5"
        Me.labFG5.Size = New System.Drawing.Size(35, 15)
        Me.labFG5.TabIndex = 467
        Me.labFG5.Text = "0.0"
        Me.labFG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBench5
        '
        Me.labBench5.BackColor = System.Drawing.Color.Transparent
        Me.labBench5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench5.Location = New System.Drawing.Point(47, 539)
        Me.labBench5.Name = "labBench5"
        Me.labBench5.Size = New System.Drawing.Size(675, 16)
        Me.labBench5.TabIndex = 687
        Me.labBench5.Text = "POS firstname lastname stats"
        '
        'labBPG5
        '
        Me.labBPG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labBPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG5.Location = New System.Drawing.Point(291, 134)
        Me.labBPG5.Name = "labBPG5"
        Me.labBPG5.Size = New System.Drawing.Size(20, 15)
        Me.labBPG5.TabIndex = 465
        Me.labBPG5.Text = "0.0"
        Me.labBPG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG5
        '
        Me.labAPG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labAPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG5.Location = New System.Drawing.Point(260, 134)
        Me.labAPG5.Name = "labAPG5"
        Me.labAPG5.Size = New System.Drawing.Size(30, 15)
        Me.labAPG5.TabIndex = 464
        Me.labAPG5.Text = "0.0"
        Me.labAPG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG5
        '
        Me.labRPG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labRPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG5.Location = New System.Drawing.Point(232, 134)
        Me.labRPG5.Name = "labRPG5"
        Me.labRPG5.Size = New System.Drawing.Size(30, 15)
        Me.labRPG5.TabIndex = 463
        Me.labRPG5.Text = "0.0"
        Me.labRPG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG5
        '
        Me.labPPG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labPPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG5.Location = New System.Drawing.Point(206, 134)
        Me.labPPG5.Name = "labPPG5"
        Me.labPPG5.Size = New System.Drawing.Size(30, 15)
        Me.labPPG5.TabIndex = 462
        Me.labPPG5.Text = "0.0"
        Me.labPPG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPos5
        '
        Me.labPos5.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPos5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos5.ForeColor = System.Drawing.Color.White
        Me.labPos5.Location = New System.Drawing.Point(205, 92)
        Me.labPos5.Name = "labPos5"
        Me.labPos5.Size = New System.Drawing.Size(25, 20)
        Me.labPos5.TabIndex = 461
        Me.labPos5.Text = "PG"
        Me.labPos5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFT4
        '
        Me.labFT4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFT4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFT4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFT4.Location = New System.Drawing.Point(567, 186)
        Me.labFT4.Name = "labFT4"
        Me.labFT4.Size = New System.Drawing.Size(35, 15)
        Me.labFT4.TabIndex = 460
        Me.labFT4.Text = "0.0"
        Me.labFT4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPlayer5
        '
        Me.labPlayer5.AutoSize = True
        Me.labPlayer5.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPlayer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayer5.Location = New System.Drawing.Point(236, 94)
        Me.labPlayer5.Name = "labPlayer5"
        Me.labPlayer5.Size = New System.Drawing.Size(41, 14)
        Me.labPlayer5.TabIndex = 474
        Me.labPlayer5.Text = "Player"
        Me.labPlayer5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG5
        '
        Me.labSPG5.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labSPG5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG5.Location = New System.Drawing.Point(317, 134)
        Me.labSPG5.Name = "labSPG5"
        Me.labSPG5.Size = New System.Drawing.Size(20, 15)
        Me.labSPG5.TabIndex = 466
        Me.labSPG5.Text = "0.0"
        Me.labSPG5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPlayer4
        '
        Me.labPlayer4.AutoSize = True
        Me.labPlayer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPlayer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayer4.Location = New System.Drawing.Point(437, 144)
        Me.labPlayer4.Name = "labPlayer4"
        Me.labPlayer4.Size = New System.Drawing.Size(41, 14)
        Me.labPlayer4.TabIndex = 473
        Me.labPlayer4.Text = "Player"
        Me.labPlayer4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPlayer2
        '
        Me.labPlayer2.AutoSize = True
        Me.labPlayer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPlayer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayer2.Location = New System.Drawing.Point(34, 144)
        Me.labPlayer2.Name = "labPlayer2"
        Me.labPlayer2.Size = New System.Drawing.Size(41, 14)
        Me.labPlayer2.TabIndex = 472
        Me.labPlayer2.Text = "Player"
        Me.labPlayer2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPlayer3
        '
        Me.labPlayer3.AutoSize = True
        Me.labPlayer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPlayer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayer3.Location = New System.Drawing.Point(437, 32)
        Me.labPlayer3.Name = "labPlayer3"
        Me.labPlayer3.Size = New System.Drawing.Size(41, 14)
        Me.labPlayer3.TabIndex = 470
        Me.labPlayer3.Text = "Player"
        Me.labPlayer3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBench0
        '
        Me.labBench0.BackColor = System.Drawing.Color.Transparent
        Me.labBench0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench0.Location = New System.Drawing.Point(47, 439)
        Me.labBench0.Name = "labBench0"
        Me.labBench0.Size = New System.Drawing.Size(675, 16)
        Me.labBench0.TabIndex = 682
        Me.labBench0.Text = "POS firstname lastname stats"
        '
        'labPlayer1
        '
        Me.labPlayer1.AutoSize = True
        Me.labPlayer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPlayer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayer1.Location = New System.Drawing.Point(34, 32)
        Me.labPlayer1.Name = "labPlayer1"
        Me.labPlayer1.Size = New System.Drawing.Size(41, 14)
        Me.labPlayer1.TabIndex = 471
        Me.labPlayer1.Text = "Player"
        Me.labPlayer1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'picHolder
        '
        Me.picHolder.BackColor = System.Drawing.Color.DarkGray
        Me.picHolder.Controls.Add(Me.labPlayer5)
        Me.picHolder.Controls.Add(Me.labFT5)
        Me.picHolder.Controls.Add(Me.labFG5)
        Me.picHolder.Controls.Add(Me.labSPG5)
        Me.picHolder.Controls.Add(Me.labBPG5)
        Me.picHolder.Controls.Add(Me.labAPG5)
        Me.picHolder.Controls.Add(Me.labRPG5)
        Me.picHolder.Controls.Add(Me.labPPG5)
        Me.picHolder.Controls.Add(Me.labPos5)
        Me.picHolder.Controls.Add(Me.labPlayer4)
        Me.picHolder.Controls.Add(Me.labPlayer2)
        Me.picHolder.Controls.Add(Me.labPlayer1)
        Me.picHolder.Controls.Add(Me.labPlayer3)
        Me.picHolder.Controls.Add(Me.labFT4)
        Me.picHolder.Controls.Add(Me.labFG4)
        Me.picHolder.Controls.Add(Me.labSPG4)
        Me.picHolder.Controls.Add(Me.labBPG4)
        Me.picHolder.Controls.Add(Me.labAPG4)
        Me.picHolder.Controls.Add(Me.labRPG4)
        Me.picHolder.Controls.Add(Me.labPPG4)
        Me.picHolder.Controls.Add(Me.labPos4)
        Me.picHolder.Controls.Add(Me.labFT3)
        Me.picHolder.Controls.Add(Me.labFG3)
        Me.picHolder.Controls.Add(Me.labSPG3)
        Me.picHolder.Controls.Add(Me.labBPG3)
        Me.picHolder.Controls.Add(Me.labAPG3)
        Me.picHolder.Controls.Add(Me.labRPG3)
        Me.picHolder.Controls.Add(Me.labPPG3)
        Me.picHolder.Controls.Add(Me.labPos3)
        Me.picHolder.Controls.Add(Me.labFT2)
        Me.picHolder.Controls.Add(Me.labFG2)
        Me.picHolder.Controls.Add(Me.labSPG2)
        Me.picHolder.Controls.Add(Me.labBPG2)
        Me.picHolder.Controls.Add(Me.labAPG2)
        Me.picHolder.Controls.Add(Me.labRPG2)
        Me.picHolder.Controls.Add(Me.labPPG2)
        Me.picHolder.Controls.Add(Me.labPos2)
        Me.picHolder.Controls.Add(Me.labFT1)
        Me.picHolder.Controls.Add(Me.labFG1)
        Me.picHolder.Controls.Add(Me.labSPG1)
        Me.picHolder.Controls.Add(Me.labBPG1)
        Me.picHolder.Controls.Add(Me.labAPG1)
        Me.picHolder.Controls.Add(Me.labRPG1)
        Me.picHolder.Controls.Add(Me.labPPG1)
        Me.picHolder.Controls.Add(Me.labPos1)
        Me.picHolder.Controls.Add(Me.imgBoxPF)
        Me.picHolder.Controls.Add(Me.imgBoxSF)
        Me.picHolder.Controls.Add(Me.imgBoxC)
        Me.picHolder.Controls.Add(Me.imgBoxSG)
        Me.picHolder.Controls.Add(Me.imgBoxPG)
        Me.picHolder.Controls.Add(Me.imgCourt)
        Me.picHolder.Location = New System.Drawing.Point(28, 195)
        Me.picHolder.Name = "picHolder"
        Me.picHolder.Size = New System.Drawing.Size(618, 209)
        Me.picHolder.TabIndex = 689
        '
        'labFG4
        '
        Me.labFG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFG4.Location = New System.Drawing.Point(539, 185)
        Me.labFG4.Name = "labFG4"
        Me.labFG4.Size = New System.Drawing.Size(35, 15)
        Me.labFG4.TabIndex = 459
        Me.labFG4.Text = "0.0"
        Me.labFG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG4
        '
        Me.labSPG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labSPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG4.Location = New System.Drawing.Point(520, 186)
        Me.labSPG4.Name = "labSPG4"
        Me.labSPG4.Size = New System.Drawing.Size(20, 15)
        Me.labSPG4.TabIndex = 458
        Me.labSPG4.Text = "0.0"
        Me.labSPG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBPG4
        '
        Me.labBPG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labBPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG4.Location = New System.Drawing.Point(493, 186)
        Me.labBPG4.Name = "labBPG4"
        Me.labBPG4.Size = New System.Drawing.Size(20, 15)
        Me.labBPG4.TabIndex = 457
        Me.labBPG4.Text = "0.0"
        Me.labBPG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG4
        '
        Me.labAPG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labAPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG4.Location = New System.Drawing.Point(461, 186)
        Me.labAPG4.Name = "labAPG4"
        Me.labAPG4.Size = New System.Drawing.Size(30, 15)
        Me.labAPG4.TabIndex = 456
        Me.labAPG4.Text = "0.0"
        Me.labAPG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG4
        '
        Me.labRPG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labRPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG4.Location = New System.Drawing.Point(434, 186)
        Me.labRPG4.Name = "labRPG4"
        Me.labRPG4.Size = New System.Drawing.Size(30, 15)
        Me.labRPG4.TabIndex = 455
        Me.labRPG4.Text = "0.0"
        Me.labRPG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG4
        '
        Me.labPPG4.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labPPG4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG4.Location = New System.Drawing.Point(406, 186)
        Me.labPPG4.Name = "labPPG4"
        Me.labPPG4.Size = New System.Drawing.Size(30, 15)
        Me.labPPG4.TabIndex = 454
        Me.labPPG4.Text = "0.0"
        Me.labPPG4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPos4
        '
        Me.labPos4.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPos4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos4.ForeColor = System.Drawing.Color.White
        Me.labPos4.Location = New System.Drawing.Point(406, 142)
        Me.labPos4.Name = "labPos4"
        Me.labPos4.Size = New System.Drawing.Size(25, 20)
        Me.labPos4.TabIndex = 453
        Me.labPos4.Text = "PG"
        Me.labPos4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFT3
        '
        Me.labFT3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFT3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFT3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFT3.Location = New System.Drawing.Point(567, 75)
        Me.labFT3.Name = "labFT3"
        Me.labFT3.Size = New System.Drawing.Size(35, 15)
        Me.labFT3.TabIndex = 452
        Me.labFT3.Text = "0.0"
        Me.labFT3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFG3
        '
        Me.labFG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFG3.Location = New System.Drawing.Point(539, 75)
        Me.labFG3.Name = "labFG3"
        Me.labFG3.Size = New System.Drawing.Size(35, 15)
        Me.labFG3.TabIndex = 451
        Me.labFG3.Text = "0.0"
        Me.labFG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG3
        '
        Me.labSPG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labSPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG3.Location = New System.Drawing.Point(520, 75)
        Me.labSPG3.Name = "labSPG3"
        Me.labSPG3.Size = New System.Drawing.Size(20, 15)
        Me.labSPG3.TabIndex = 450
        Me.labSPG3.Text = "0.0"
        Me.labSPG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBPG3
        '
        Me.labBPG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labBPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG3.Location = New System.Drawing.Point(493, 75)
        Me.labBPG3.Name = "labBPG3"
        Me.labBPG3.Size = New System.Drawing.Size(20, 15)
        Me.labBPG3.TabIndex = 449
        Me.labBPG3.Text = "0.0"
        Me.labBPG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG3
        '
        Me.labAPG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labAPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG3.Location = New System.Drawing.Point(461, 75)
        Me.labAPG3.Name = "labAPG3"
        Me.labAPG3.Size = New System.Drawing.Size(30, 15)
        Me.labAPG3.TabIndex = 448
        Me.labAPG3.Text = "0.0"
        Me.labAPG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG3
        '
        Me.labRPG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labRPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG3.Location = New System.Drawing.Point(434, 75)
        Me.labRPG3.Name = "labRPG3"
        Me.labRPG3.Size = New System.Drawing.Size(30, 15)
        Me.labRPG3.TabIndex = 447
        Me.labRPG3.Text = "0.0"
        Me.labRPG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG3
        '
        Me.labPPG3.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labPPG3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG3.Location = New System.Drawing.Point(406, 75)
        Me.labPPG3.Name = "labPPG3"
        Me.labPPG3.Size = New System.Drawing.Size(30, 15)
        Me.labPPG3.TabIndex = 446
        Me.labPPG3.Text = "0.0"
        Me.labPPG3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPos3
        '
        Me.labPos3.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPos3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos3.ForeColor = System.Drawing.Color.White
        Me.labPos3.Location = New System.Drawing.Point(406, 30)
        Me.labPos3.Name = "labPos3"
        Me.labPos3.Size = New System.Drawing.Size(25, 20)
        Me.labPos3.TabIndex = 445
        Me.labPos3.Text = "PG"
        Me.labPos3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFT2
        '
        Me.labFT2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFT2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFT2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFT2.Location = New System.Drawing.Point(162, 186)
        Me.labFT2.Name = "labFT2"
        Me.labFT2.Size = New System.Drawing.Size(35, 15)
        Me.labFT2.TabIndex = 444
        Me.labFT2.Text = "0.0"
        Me.labFT2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFG2
        '
        Me.labFG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFG2.Location = New System.Drawing.Point(134, 186)
        Me.labFG2.Name = "labFG2"
        Me.labFG2.Size = New System.Drawing.Size(35, 15)
        Me.labFG2.TabIndex = 443
        Me.labFG2.Text = "0.0"
        Me.labFG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG2
        '
        Me.labSPG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labSPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG2.Location = New System.Drawing.Point(116, 186)
        Me.labSPG2.Name = "labSPG2"
        Me.labSPG2.Size = New System.Drawing.Size(20, 15)
        Me.labSPG2.TabIndex = 442
        Me.labSPG2.Text = "0.0"
        Me.labSPG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBPG2
        '
        Me.labBPG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labBPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG2.Location = New System.Drawing.Point(90, 186)
        Me.labBPG2.Name = "labBPG2"
        Me.labBPG2.Size = New System.Drawing.Size(20, 15)
        Me.labBPG2.TabIndex = 441
        Me.labBPG2.Text = "0.0"
        Me.labBPG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG2
        '
        Me.labAPG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labAPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG2.Location = New System.Drawing.Point(58, 186)
        Me.labAPG2.Name = "labAPG2"
        Me.labAPG2.Size = New System.Drawing.Size(30, 15)
        Me.labAPG2.TabIndex = 440
        Me.labAPG2.Text = "0.0"
        Me.labAPG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG2
        '
        Me.labRPG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labRPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG2.Location = New System.Drawing.Point(31, 186)
        Me.labRPG2.Name = "labRPG2"
        Me.labRPG2.Size = New System.Drawing.Size(30, 15)
        Me.labRPG2.TabIndex = 439
        Me.labRPG2.Text = "0.0"
        Me.labRPG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG2
        '
        Me.labPPG2.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labPPG2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG2.Location = New System.Drawing.Point(3, 186)
        Me.labPPG2.Name = "labPPG2"
        Me.labPPG2.Size = New System.Drawing.Size(30, 15)
        Me.labPPG2.TabIndex = 438
        Me.labPPG2.Text = "0.0"
        Me.labPPG2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPos2
        '
        Me.labPos2.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPos2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos2.ForeColor = System.Drawing.Color.White
        Me.labPos2.Location = New System.Drawing.Point(3, 142)
        Me.labPos2.Name = "labPos2"
        Me.labPos2.Size = New System.Drawing.Size(25, 20)
        Me.labPos2.TabIndex = 437
        Me.labPos2.Text = "PG"
        Me.labPos2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFT1
        '
        Me.labFT1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFT1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFT1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFT1.Location = New System.Drawing.Point(162, 75)
        Me.labFT1.Name = "labFT1"
        Me.labFT1.Size = New System.Drawing.Size(35, 15)
        Me.labFT1.TabIndex = 436
        Me.labFT1.Text = "0.0"
        Me.labFT1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFG1
        '
        Me.labFG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labFG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFG1.Location = New System.Drawing.Point(134, 75)
        Me.labFG1.Name = "labFG1"
        Me.labFG1.Size = New System.Drawing.Size(35, 15)
        Me.labFG1.TabIndex = 435
        Me.labFG1.Text = "0.0"
        Me.labFG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG1
        '
        Me.labSPG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labSPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG1.Location = New System.Drawing.Point(116, 75)
        Me.labSPG1.Name = "labSPG1"
        Me.labSPG1.Size = New System.Drawing.Size(20, 15)
        Me.labSPG1.TabIndex = 434
        Me.labSPG1.Text = "0.0"
        Me.labSPG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBPG1
        '
        Me.labBPG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labBPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG1.Location = New System.Drawing.Point(90, 75)
        Me.labBPG1.Name = "labBPG1"
        Me.labBPG1.Size = New System.Drawing.Size(20, 15)
        Me.labBPG1.TabIndex = 433
        Me.labBPG1.Text = "0.0"
        Me.labBPG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG1
        '
        Me.labAPG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labAPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG1.Location = New System.Drawing.Point(58, 75)
        Me.labAPG1.Name = "labAPG1"
        Me.labAPG1.Size = New System.Drawing.Size(30, 15)
        Me.labAPG1.TabIndex = 432
        Me.labAPG1.Text = "0.0"
        Me.labAPG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG1
        '
        Me.labRPG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labRPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG1.Location = New System.Drawing.Point(31, 75)
        Me.labRPG1.Name = "labRPG1"
        Me.labRPG1.Size = New System.Drawing.Size(30, 15)
        Me.labRPG1.TabIndex = 431
        Me.labRPG1.Text = "0.0"
        Me.labRPG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG1
        '
        Me.labPPG1.BackColor = System.Drawing.Color.FromArgb(CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer), CType(CType(111, Byte), Integer))
        Me.labPPG1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG1.Location = New System.Drawing.Point(5, 75)
        Me.labPPG1.Name = "labPPG1"
        Me.labPPG1.Size = New System.Drawing.Size(30, 15)
        Me.labPPG1.TabIndex = 430
        Me.labPPG1.Text = "0.0"
        Me.labPPG1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPos1
        '
        Me.labPos1.BackColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.labPos1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos1.ForeColor = System.Drawing.Color.White
        Me.labPos1.Location = New System.Drawing.Point(2, 30)
        Me.labPos1.Name = "labPos1"
        Me.labPos1.Size = New System.Drawing.Size(25, 20)
        Me.labPos1.TabIndex = 429
        Me.labPos1.Text = "PG"
        Me.labPos1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgBoxPF
        '
        Me.imgBoxPF.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.imgBoxPF.BackgroundImage = CType(resources.GetObject("imgBoxPF.BackgroundImage"), System.Drawing.Image)
        Me.imgBoxPF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBoxPF.Location = New System.Drawing.Point(406, 128)
        Me.imgBoxPF.Name = "imgBoxPF"
        Me.imgBoxPF.Size = New System.Drawing.Size(196, 75)
        Me.imgBoxPF.TabIndex = 478
        Me.imgBoxPF.TabStop = False
        '
        'imgBoxSF
        '
        Me.imgBoxSF.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.imgBoxSF.BackgroundImage = CType(resources.GetObject("imgBoxSF.BackgroundImage"), System.Drawing.Image)
        Me.imgBoxSF.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBoxSF.Location = New System.Drawing.Point(406, 16)
        Me.imgBoxSF.Name = "imgBoxSF"
        Me.imgBoxSF.Size = New System.Drawing.Size(196, 75)
        Me.imgBoxSF.TabIndex = 479
        Me.imgBoxSF.TabStop = False
        '
        'imgBoxC
        '
        Me.imgBoxC.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.imgBoxC.BackgroundImage = CType(resources.GetObject("imgBoxC.BackgroundImage"), System.Drawing.Image)
        Me.imgBoxC.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBoxC.Location = New System.Drawing.Point(204, 77)
        Me.imgBoxC.Name = "imgBoxC"
        Me.imgBoxC.Size = New System.Drawing.Size(196, 75)
        Me.imgBoxC.TabIndex = 478
        Me.imgBoxC.TabStop = False
        '
        'imgBoxSG
        '
        Me.imgBoxSG.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.imgBoxSG.BackgroundImage = CType(resources.GetObject("imgBoxSG.BackgroundImage"), System.Drawing.Image)
        Me.imgBoxSG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBoxSG.Location = New System.Drawing.Point(2, 128)
        Me.imgBoxSG.Name = "imgBoxSG"
        Me.imgBoxSG.Size = New System.Drawing.Size(196, 75)
        Me.imgBoxSG.TabIndex = 477
        Me.imgBoxSG.TabStop = False
        '
        'imgBoxPG
        '
        Me.imgBoxPG.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.imgBoxPG.BackgroundImage = CType(resources.GetObject("imgBoxPG.BackgroundImage"), System.Drawing.Image)
        Me.imgBoxPG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBoxPG.Location = New System.Drawing.Point(2, 16)
        Me.imgBoxPG.Name = "imgBoxPG"
        Me.imgBoxPG.Size = New System.Drawing.Size(196, 75)
        Me.imgBoxPG.TabIndex = 476
        Me.imgBoxPG.TabStop = False
        '
        'imgCourt
        '
        Me.imgCourt.BackColor = System.Drawing.Color.Transparent
        Me.imgCourt.Image = CType(resources.GetObject("imgCourt.Image"), System.Drawing.Image)
        Me.imgCourt.Location = New System.Drawing.Point(-365, -212)
        Me.imgCourt.Name = "imgCourt"
        Me.imgCourt.Size = New System.Drawing.Size(1018, 640)
        Me.imgCourt.TabIndex = 475
        Me.imgCourt.TabStop = False
        '
        'labBench6
        '
        Me.labBench6.BackColor = System.Drawing.Color.Transparent
        Me.labBench6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench6.Location = New System.Drawing.Point(47, 559)
        Me.labBench6.Name = "labBench6"
        Me.labBench6.Size = New System.Drawing.Size(675, 16)
        Me.labBench6.TabIndex = 688
        Me.labBench6.Text = "POS firstname lastname stats"
        '
        'labBench7
        '
        Me.labBench7.BackColor = System.Drawing.Color.Transparent
        Me.labBench7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench7.Location = New System.Drawing.Point(47, 579)
        Me.labBench7.Name = "labBench7"
        Me.labBench7.Size = New System.Drawing.Size(675, 16)
        Me.labBench7.TabIndex = 690
        Me.labBench7.Text = "POS firstname lastname stats"
        '
        'labBench8
        '
        Me.labBench8.BackColor = System.Drawing.Color.Transparent
        Me.labBench8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench8.Location = New System.Drawing.Point(47, 599)
        Me.labBench8.Name = "labBench8"
        Me.labBench8.Size = New System.Drawing.Size(675, 16)
        Me.labBench8.TabIndex = 691
        Me.labBench8.Text = "POS firstname lastname stats"
        '
        'labBench9
        '
        Me.labBench9.BackColor = System.Drawing.Color.Transparent
        Me.labBench9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBench9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBench9.Location = New System.Drawing.Point(47, 619)
        Me.labBench9.Name = "labBench9"
        Me.labBench9.Size = New System.Drawing.Size(675, 16)
        Me.labBench9.TabIndex = 692
        Me.labBench9.Text = "POS firstname lastname stats"
        '
        'imgTeam24
        '
        Me.imgTeam24.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam24.Location = New System.Drawing.Point(486, 136)
        Me.imgTeam24.Name = "imgTeam24"
        Me.imgTeam24.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam24.TabIndex = 717
        Me.imgTeam24.TabStop = False
        '
        'imgTeam23
        '
        Me.imgTeam23.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam23.Location = New System.Drawing.Point(454, 136)
        Me.imgTeam23.Name = "imgTeam23"
        Me.imgTeam23.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam23.TabIndex = 716
        Me.imgTeam23.TabStop = False
        '
        'imgTeam22
        '
        Me.imgTeam22.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam22.Location = New System.Drawing.Point(422, 136)
        Me.imgTeam22.Name = "imgTeam22"
        Me.imgTeam22.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam22.TabIndex = 715
        Me.imgTeam22.TabStop = False
        '
        'imgTeam21
        '
        Me.imgTeam21.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam21.Location = New System.Drawing.Point(390, 136)
        Me.imgTeam21.Name = "imgTeam21"
        Me.imgTeam21.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam21.TabIndex = 714
        Me.imgTeam21.TabStop = False
        '
        'imgTeam20
        '
        Me.imgTeam20.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam20.Location = New System.Drawing.Point(358, 136)
        Me.imgTeam20.Name = "imgTeam20"
        Me.imgTeam20.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam20.TabIndex = 713
        Me.imgTeam20.TabStop = False
        '
        'imgTeam19
        '
        Me.imgTeam19.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam19.Location = New System.Drawing.Point(326, 136)
        Me.imgTeam19.Name = "imgTeam19"
        Me.imgTeam19.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam19.TabIndex = 712
        Me.imgTeam19.TabStop = False
        '
        'imgTeam18
        '
        Me.imgTeam18.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam18.Location = New System.Drawing.Point(294, 136)
        Me.imgTeam18.Name = "imgTeam18"
        Me.imgTeam18.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam18.TabIndex = 711
        Me.imgTeam18.TabStop = False
        '
        'imgTeam17
        '
        Me.imgTeam17.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam17.Location = New System.Drawing.Point(262, 136)
        Me.imgTeam17.Name = "imgTeam17"
        Me.imgTeam17.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam17.TabIndex = 710
        Me.imgTeam17.TabStop = False
        '
        'imgTeam16
        '
        Me.imgTeam16.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam16.Location = New System.Drawing.Point(230, 136)
        Me.imgTeam16.Name = "imgTeam16"
        Me.imgTeam16.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam16.TabIndex = 709
        Me.imgTeam16.TabStop = False
        '
        'imgTeam15
        '
        Me.imgTeam15.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam15.Location = New System.Drawing.Point(198, 136)
        Me.imgTeam15.Name = "imgTeam15"
        Me.imgTeam15.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam15.TabIndex = 708
        Me.imgTeam15.TabStop = False
        '
        'imgTeam14
        '
        Me.imgTeam14.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam14.Location = New System.Drawing.Point(166, 136)
        Me.imgTeam14.Name = "imgTeam14"
        Me.imgTeam14.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam14.TabIndex = 707
        Me.imgTeam14.TabStop = False
        '
        'imgTeam13
        '
        Me.imgTeam13.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam13.Location = New System.Drawing.Point(134, 136)
        Me.imgTeam13.Name = "imgTeam13"
        Me.imgTeam13.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam13.TabIndex = 706
        Me.imgTeam13.TabStop = False
        '
        'imgTeam12
        '
        Me.imgTeam12.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam12.Location = New System.Drawing.Point(518, 104)
        Me.imgTeam12.Name = "imgTeam12"
        Me.imgTeam12.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam12.TabIndex = 705
        Me.imgTeam12.TabStop = False
        '
        'imgTeam11
        '
        Me.imgTeam11.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam11.Location = New System.Drawing.Point(486, 104)
        Me.imgTeam11.Name = "imgTeam11"
        Me.imgTeam11.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam11.TabIndex = 704
        Me.imgTeam11.TabStop = False
        '
        'imgTeam10
        '
        Me.imgTeam10.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam10.Location = New System.Drawing.Point(454, 104)
        Me.imgTeam10.Name = "imgTeam10"
        Me.imgTeam10.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam10.TabIndex = 703
        Me.imgTeam10.TabStop = False
        '
        'imgTeam9
        '
        Me.imgTeam9.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam9.Location = New System.Drawing.Point(422, 104)
        Me.imgTeam9.Name = "imgTeam9"
        Me.imgTeam9.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam9.TabIndex = 702
        Me.imgTeam9.TabStop = False
        '
        'imgTeam8
        '
        Me.imgTeam8.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam8.Location = New System.Drawing.Point(390, 104)
        Me.imgTeam8.Name = "imgTeam8"
        Me.imgTeam8.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam8.TabIndex = 701
        Me.imgTeam8.TabStop = False
        '
        'imgTeam7
        '
        Me.imgTeam7.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam7.Location = New System.Drawing.Point(358, 104)
        Me.imgTeam7.Name = "imgTeam7"
        Me.imgTeam7.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam7.TabIndex = 700
        Me.imgTeam7.TabStop = False
        '
        'imgTeam6
        '
        Me.imgTeam6.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam6.Location = New System.Drawing.Point(326, 104)
        Me.imgTeam6.Name = "imgTeam6"
        Me.imgTeam6.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam6.TabIndex = 699
        Me.imgTeam6.TabStop = False
        '
        'imgTeam5
        '
        Me.imgTeam5.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam5.Location = New System.Drawing.Point(294, 104)
        Me.imgTeam5.Name = "imgTeam5"
        Me.imgTeam5.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam5.TabIndex = 698
        Me.imgTeam5.TabStop = False
        '
        'imgTeam4
        '
        Me.imgTeam4.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam4.Location = New System.Drawing.Point(262, 104)
        Me.imgTeam4.Name = "imgTeam4"
        Me.imgTeam4.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam4.TabIndex = 697
        Me.imgTeam4.TabStop = False
        '
        'imgTeam3
        '
        Me.imgTeam3.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam3.Location = New System.Drawing.Point(230, 104)
        Me.imgTeam3.Name = "imgTeam3"
        Me.imgTeam3.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam3.TabIndex = 696
        Me.imgTeam3.TabStop = False
        '
        'imgTeam2
        '
        Me.imgTeam2.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam2.Location = New System.Drawing.Point(198, 104)
        Me.imgTeam2.Name = "imgTeam2"
        Me.imgTeam2.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam2.TabIndex = 695
        Me.imgTeam2.TabStop = False
        '
        'imgTeam1
        '
        Me.imgTeam1.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam1.Location = New System.Drawing.Point(166, 104)
        Me.imgTeam1.Name = "imgTeam1"
        Me.imgTeam1.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam1.TabIndex = 694
        Me.imgTeam1.TabStop = False
        '
        'imgTeam0
        '
        Me.imgTeam0.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam0.Location = New System.Drawing.Point(134, 104)
        Me.imgTeam0.Name = "imgTeam0"
        Me.imgTeam0.Size = New System.Drawing.Size(26, 26)
        Me.imgTeam0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam0.TabIndex = 693
        Me.imgTeam0.TabStop = False
        '
        'imgConf
        '
        Me.imgConf.BackColor = System.Drawing.Color.Transparent
        Me.imgConf.Location = New System.Drawing.Point(69, 105)
        Me.imgConf.Name = "imgConf"
        Me.imgConf.Size = New System.Drawing.Size(55, 55)
        Me.imgConf.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgConf.TabIndex = 718
        Me.imgConf.TabStop = False
        '
        'labYear
        '
        Me.labYear.AutoSize = True
        Me.labYear.BackColor = System.Drawing.Color.Transparent
        Me.labYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labYear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labYear.Location = New System.Drawing.Point(154, 424)
        Me.labYear.Name = "labYear"
        Me.labYear.Size = New System.Drawing.Size(140, 14)
        Me.labYear.TabIndex = 719
        Me.labYear.Text = "with 2004-2005 statistics"
        '
        'frmSeasonPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Navy
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.labYear)
        Me.Controls.Add(Me.imgConf)
        Me.Controls.Add(Me.imgTeam24)
        Me.Controls.Add(Me.imgTeam23)
        Me.Controls.Add(Me.imgTeam22)
        Me.Controls.Add(Me.imgTeam21)
        Me.Controls.Add(Me.imgTeam20)
        Me.Controls.Add(Me.imgTeam19)
        Me.Controls.Add(Me.imgTeam18)
        Me.Controls.Add(Me.imgTeam17)
        Me.Controls.Add(Me.imgTeam16)
        Me.Controls.Add(Me.imgTeam15)
        Me.Controls.Add(Me.imgTeam14)
        Me.Controls.Add(Me.imgTeam13)
        Me.Controls.Add(Me.imgTeam12)
        Me.Controls.Add(Me.imgTeam11)
        Me.Controls.Add(Me.imgTeam10)
        Me.Controls.Add(Me.imgTeam9)
        Me.Controls.Add(Me.imgTeam8)
        Me.Controls.Add(Me.imgTeam7)
        Me.Controls.Add(Me.imgTeam6)
        Me.Controls.Add(Me.imgTeam5)
        Me.Controls.Add(Me.imgTeam4)
        Me.Controls.Add(Me.imgTeam3)
        Me.Controls.Add(Me.imgTeam2)
        Me.Controls.Add(Me.imgTeam1)
        Me.Controls.Add(Me.imgTeam0)
        Me.Controls.Add(Me.labBench7)
        Me.Controls.Add(Me.labBench8)
        Me.Controls.Add(Me.labBench9)
        Me.Controls.Add(Me.labBench3)
        Me.Controls.Add(Me.labBench2)
        Me.Controls.Add(Me.labBench4)
        Me.Controls.Add(Me.labBench1)
        Me.Controls.Add(Me.labBench5)
        Me.Controls.Add(Me.labBench0)
        Me.Controls.Add(Me.picHolder)
        Me.Controls.Add(Me.labBench6)
        Me.Controls.Add(Me.labCoach)
        Me.Controls.Add(Me.labPtsAgainst)
        Me.Controls.Add(Me.labPtsFor)
        Me.Controls.Add(Me.labRecord)
        Me.Controls.Add(Me.labConfRank)
        Me.Controls.Add(Me.labConfName)
        Me.Controls.Add(Me.labRank)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.imgTeamLogo)
        Me.Controls.Add(Me.butNextTeam)
        Me.Controls.Add(Me.butPrevTeam)
        Me.Controls.Add(Me.butClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSeasonPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picHolder.ResumeLayout(False)
        Me.picHolder.PerformLayout()
        CType(Me.imgBoxPF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxSF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxSG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBoxPG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCourt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgConf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butNextTeam As System.Windows.Forms.Button
    Friend WithEvents butPrevTeam As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents labTeam As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labRank As System.Windows.Forms.Label
    Friend WithEvents labConfName As System.Windows.Forms.Label
    Friend WithEvents labConfRank As System.Windows.Forms.Label
    Friend WithEvents labRecord As System.Windows.Forms.Label
    Friend WithEvents labPtsFor As System.Windows.Forms.Label
    Friend WithEvents labPtsAgainst As System.Windows.Forms.Label
    Friend WithEvents labCoach As System.Windows.Forms.Label
    Friend WithEvents labBench3 As System.Windows.Forms.Label
    Friend WithEvents labBench2 As System.Windows.Forms.Label
    Friend WithEvents labFT5 As System.Windows.Forms.Label
    Friend WithEvents labBench4 As System.Windows.Forms.Label
    Friend WithEvents labBench1 As System.Windows.Forms.Label
    Friend WithEvents labFG5 As System.Windows.Forms.Label
    Friend WithEvents labBench5 As System.Windows.Forms.Label
    Friend WithEvents labBPG5 As System.Windows.Forms.Label
    Friend WithEvents labAPG5 As System.Windows.Forms.Label
    Friend WithEvents labRPG5 As System.Windows.Forms.Label
    Friend WithEvents labPPG5 As System.Windows.Forms.Label
    Friend WithEvents labPos5 As System.Windows.Forms.Label
    Friend WithEvents labFT4 As System.Windows.Forms.Label
    Friend WithEvents labPlayer5 As System.Windows.Forms.Label
    Friend WithEvents labSPG5 As System.Windows.Forms.Label
    Friend WithEvents labPlayer4 As System.Windows.Forms.Label
    Friend WithEvents labPlayer2 As System.Windows.Forms.Label
    Friend WithEvents labPlayer3 As System.Windows.Forms.Label
    Friend WithEvents labBench0 As System.Windows.Forms.Label
    Friend WithEvents labPlayer1 As System.Windows.Forms.Label
    Friend WithEvents picHolder As System.Windows.Forms.Panel
    Friend WithEvents labFG4 As System.Windows.Forms.Label
    Friend WithEvents labSPG4 As System.Windows.Forms.Label
    Friend WithEvents labBPG4 As System.Windows.Forms.Label
    Friend WithEvents labAPG4 As System.Windows.Forms.Label
    Friend WithEvents labRPG4 As System.Windows.Forms.Label
    Friend WithEvents labPPG4 As System.Windows.Forms.Label
    Friend WithEvents labPos4 As System.Windows.Forms.Label
    Friend WithEvents labFT3 As System.Windows.Forms.Label
    Friend WithEvents labFG3 As System.Windows.Forms.Label
    Friend WithEvents labSPG3 As System.Windows.Forms.Label
    Friend WithEvents labBPG3 As System.Windows.Forms.Label
    Friend WithEvents labAPG3 As System.Windows.Forms.Label
    Friend WithEvents labRPG3 As System.Windows.Forms.Label
    Friend WithEvents labPPG3 As System.Windows.Forms.Label
    Friend WithEvents labPos3 As System.Windows.Forms.Label
    Friend WithEvents labFT2 As System.Windows.Forms.Label
    Friend WithEvents labFG2 As System.Windows.Forms.Label
    Friend WithEvents labSPG2 As System.Windows.Forms.Label
    Friend WithEvents labBPG2 As System.Windows.Forms.Label
    Friend WithEvents labAPG2 As System.Windows.Forms.Label
    Friend WithEvents labRPG2 As System.Windows.Forms.Label
    Friend WithEvents labPPG2 As System.Windows.Forms.Label
    Friend WithEvents labPos2 As System.Windows.Forms.Label
    Friend WithEvents labFT1 As System.Windows.Forms.Label
    Friend WithEvents labFG1 As System.Windows.Forms.Label
    Friend WithEvents labSPG1 As System.Windows.Forms.Label
    Friend WithEvents labBPG1 As System.Windows.Forms.Label
    Friend WithEvents labAPG1 As System.Windows.Forms.Label
    Friend WithEvents labRPG1 As System.Windows.Forms.Label
    Friend WithEvents labPPG1 As System.Windows.Forms.Label
    Friend WithEvents labPos1 As System.Windows.Forms.Label
    Friend WithEvents labBench6 As System.Windows.Forms.Label
    Friend WithEvents labBench7 As System.Windows.Forms.Label
    Friend WithEvents labBench8 As System.Windows.Forms.Label
    Friend WithEvents labBench9 As System.Windows.Forms.Label
    Friend WithEvents imgTeam24 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam23 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam22 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam21 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam20 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam19 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam18 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam17 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam16 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam15 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam14 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam13 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam12 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam11 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam10 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam9 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam8 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam7 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam6 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgTeam0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgConf As System.Windows.Forms.PictureBox
    Friend WithEvents labYear As System.Windows.Forms.Label
    Friend WithEvents imgCourt As System.Windows.Forms.PictureBox
    Friend WithEvents imgBoxPG As System.Windows.Forms.PictureBox
    Friend WithEvents imgBoxPF As System.Windows.Forms.PictureBox
    Friend WithEvents imgBoxSF As System.Windows.Forms.PictureBox
    Friend WithEvents imgBoxC As System.Windows.Forms.PictureBox
    Friend WithEvents imgBoxSG As System.Windows.Forms.PictureBox
End Class
