<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecruitClass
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecruitClass))
        Me.butClose = New System.Windows.Forms.Button()
        Me.imgTeam0 = New System.Windows.Forms.PictureBox()
        Me.imgTeam1 = New System.Windows.Forms.PictureBox()
        Me.imgTeam2 = New System.Windows.Forms.PictureBox()
        Me.imgTeam3 = New System.Windows.Forms.PictureBox()
        Me.imgTeam4 = New System.Windows.Forms.PictureBox()
        Me.imgTeam5 = New System.Windows.Forms.PictureBox()
        Me.imgTeam6 = New System.Windows.Forms.PictureBox()
        Me.imgTeam7 = New System.Windows.Forms.PictureBox()
        Me.imgTeam8 = New System.Windows.Forms.PictureBox()
        Me.imgTeam9 = New System.Windows.Forms.PictureBox()
        Me.imgTeam10 = New System.Windows.Forms.PictureBox()
        Me.imgTeam11 = New System.Windows.Forms.PictureBox()
        Me.imgTeam12 = New System.Windows.Forms.PictureBox()
        Me.imgTeam24 = New System.Windows.Forms.PictureBox()
        Me.imgTeam23 = New System.Windows.Forms.PictureBox()
        Me.imgTeam22 = New System.Windows.Forms.PictureBox()
        Me.imgTeam21 = New System.Windows.Forms.PictureBox()
        Me.imgTeam20 = New System.Windows.Forms.PictureBox()
        Me.imgTeam19 = New System.Windows.Forms.PictureBox()
        Me.imgTeam18 = New System.Windows.Forms.PictureBox()
        Me.imgTeam17 = New System.Windows.Forms.PictureBox()
        Me.imgTeam16 = New System.Windows.Forms.PictureBox()
        Me.imgTeam15 = New System.Windows.Forms.PictureBox()
        Me.imgTeam14 = New System.Windows.Forms.PictureBox()
        Me.imgTeam13 = New System.Windows.Forms.PictureBox()
        Me.butNextTeam = New System.Windows.Forms.Button()
        Me.butPrevTeam = New System.Windows.Forms.Button()
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox()
        Me.imgPlayer0 = New System.Windows.Forms.PictureBox()
        Me.labTeam = New System.Windows.Forms.Label()
        Me.labPlayerName0 = New System.Windows.Forms.Label()
        Me.labBio0 = New System.Windows.Forms.Label()
        Me.labHighSchool0 = New System.Windows.Forms.Label()
        Me.labHometown0 = New System.Windows.Forms.Label()
        Me.labHighSchool1 = New System.Windows.Forms.Label()
        Me.labHometown1 = New System.Windows.Forms.Label()
        Me.labHighSchool2 = New System.Windows.Forms.Label()
        Me.labHometown2 = New System.Windows.Forms.Label()
        Me.labHighSchool3 = New System.Windows.Forms.Label()
        Me.labHometown3 = New System.Windows.Forms.Label()
        Me.labHighSchool4 = New System.Windows.Forms.Label()
        Me.labHometown4 = New System.Windows.Forms.Label()
        Me.labPlayerName1 = New System.Windows.Forms.Label()
        Me.labBio1 = New System.Windows.Forms.Label()
        Me.imgPlayer1 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName2 = New System.Windows.Forms.Label()
        Me.labBio2 = New System.Windows.Forms.Label()
        Me.imgPlayer2 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName3 = New System.Windows.Forms.Label()
        Me.labBio3 = New System.Windows.Forms.Label()
        Me.imgPlayer3 = New System.Windows.Forms.PictureBox()
        Me.labPlayerName4 = New System.Windows.Forms.Label()
        Me.labBio4 = New System.Windows.Forms.Label()
        Me.imgPlayer4 = New System.Windows.Forms.PictureBox()
        CType(Me.imgTeam0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeam12, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.butClose.Location = New System.Drawing.Point(900, 10)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 364
        Me.butClose.UseVisualStyleBackColor = False
        '
        'imgTeam0
        '
        Me.imgTeam0.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam0.Location = New System.Drawing.Point(58, 107)
        Me.imgTeam0.Name = "imgTeam0"
        Me.imgTeam0.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam0.TabIndex = 641
        Me.imgTeam0.TabStop = False
        '
        'imgTeam1
        '
        Me.imgTeam1.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam1.Location = New System.Drawing.Point(122, 107)
        Me.imgTeam1.Name = "imgTeam1"
        Me.imgTeam1.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam1.TabIndex = 642
        Me.imgTeam1.TabStop = False
        '
        'imgTeam2
        '
        Me.imgTeam2.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam2.Location = New System.Drawing.Point(186, 107)
        Me.imgTeam2.Name = "imgTeam2"
        Me.imgTeam2.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam2.TabIndex = 643
        Me.imgTeam2.TabStop = False
        '
        'imgTeam3
        '
        Me.imgTeam3.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam3.Location = New System.Drawing.Point(250, 107)
        Me.imgTeam3.Name = "imgTeam3"
        Me.imgTeam3.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam3.TabIndex = 644
        Me.imgTeam3.TabStop = False
        '
        'imgTeam4
        '
        Me.imgTeam4.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam4.Location = New System.Drawing.Point(314, 107)
        Me.imgTeam4.Name = "imgTeam4"
        Me.imgTeam4.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam4.TabIndex = 645
        Me.imgTeam4.TabStop = False
        '
        'imgTeam5
        '
        Me.imgTeam5.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam5.Location = New System.Drawing.Point(378, 107)
        Me.imgTeam5.Name = "imgTeam5"
        Me.imgTeam5.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam5.TabIndex = 646
        Me.imgTeam5.TabStop = False
        '
        'imgTeam6
        '
        Me.imgTeam6.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam6.Location = New System.Drawing.Point(442, 107)
        Me.imgTeam6.Name = "imgTeam6"
        Me.imgTeam6.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam6.TabIndex = 647
        Me.imgTeam6.TabStop = False
        '
        'imgTeam7
        '
        Me.imgTeam7.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam7.Location = New System.Drawing.Point(506, 107)
        Me.imgTeam7.Name = "imgTeam7"
        Me.imgTeam7.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam7.TabIndex = 648
        Me.imgTeam7.TabStop = False
        '
        'imgTeam8
        '
        Me.imgTeam8.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam8.Location = New System.Drawing.Point(570, 107)
        Me.imgTeam8.Name = "imgTeam8"
        Me.imgTeam8.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam8.TabIndex = 649
        Me.imgTeam8.TabStop = False
        '
        'imgTeam9
        '
        Me.imgTeam9.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam9.Location = New System.Drawing.Point(634, 107)
        Me.imgTeam9.Name = "imgTeam9"
        Me.imgTeam9.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam9.TabIndex = 650
        Me.imgTeam9.TabStop = False
        '
        'imgTeam10
        '
        Me.imgTeam10.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam10.Location = New System.Drawing.Point(698, 107)
        Me.imgTeam10.Name = "imgTeam10"
        Me.imgTeam10.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam10.TabIndex = 651
        Me.imgTeam10.TabStop = False
        '
        'imgTeam11
        '
        Me.imgTeam11.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam11.Location = New System.Drawing.Point(762, 107)
        Me.imgTeam11.Name = "imgTeam11"
        Me.imgTeam11.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam11.TabIndex = 652
        Me.imgTeam11.TabStop = False
        '
        'imgTeam12
        '
        Me.imgTeam12.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam12.Location = New System.Drawing.Point(826, 107)
        Me.imgTeam12.Name = "imgTeam12"
        Me.imgTeam12.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam12.TabIndex = 653
        Me.imgTeam12.TabStop = False
        '
        'imgTeam24
        '
        Me.imgTeam24.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam24.Location = New System.Drawing.Point(762, 171)
        Me.imgTeam24.Name = "imgTeam24"
        Me.imgTeam24.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam24.TabIndex = 665
        Me.imgTeam24.TabStop = False
        '
        'imgTeam23
        '
        Me.imgTeam23.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam23.Location = New System.Drawing.Point(698, 171)
        Me.imgTeam23.Name = "imgTeam23"
        Me.imgTeam23.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam23.TabIndex = 664
        Me.imgTeam23.TabStop = False
        '
        'imgTeam22
        '
        Me.imgTeam22.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam22.Location = New System.Drawing.Point(634, 171)
        Me.imgTeam22.Name = "imgTeam22"
        Me.imgTeam22.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam22.TabIndex = 663
        Me.imgTeam22.TabStop = False
        '
        'imgTeam21
        '
        Me.imgTeam21.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam21.Location = New System.Drawing.Point(570, 171)
        Me.imgTeam21.Name = "imgTeam21"
        Me.imgTeam21.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam21.TabIndex = 662
        Me.imgTeam21.TabStop = False
        '
        'imgTeam20
        '
        Me.imgTeam20.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam20.Location = New System.Drawing.Point(506, 171)
        Me.imgTeam20.Name = "imgTeam20"
        Me.imgTeam20.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam20.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam20.TabIndex = 661
        Me.imgTeam20.TabStop = False
        '
        'imgTeam19
        '
        Me.imgTeam19.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam19.Location = New System.Drawing.Point(442, 171)
        Me.imgTeam19.Name = "imgTeam19"
        Me.imgTeam19.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam19.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam19.TabIndex = 660
        Me.imgTeam19.TabStop = False
        '
        'imgTeam18
        '
        Me.imgTeam18.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam18.Location = New System.Drawing.Point(378, 171)
        Me.imgTeam18.Name = "imgTeam18"
        Me.imgTeam18.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam18.TabIndex = 659
        Me.imgTeam18.TabStop = False
        '
        'imgTeam17
        '
        Me.imgTeam17.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam17.Location = New System.Drawing.Point(314, 171)
        Me.imgTeam17.Name = "imgTeam17"
        Me.imgTeam17.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam17.TabIndex = 658
        Me.imgTeam17.TabStop = False
        '
        'imgTeam16
        '
        Me.imgTeam16.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam16.Location = New System.Drawing.Point(250, 171)
        Me.imgTeam16.Name = "imgTeam16"
        Me.imgTeam16.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam16.TabIndex = 657
        Me.imgTeam16.TabStop = False
        '
        'imgTeam15
        '
        Me.imgTeam15.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam15.Location = New System.Drawing.Point(186, 171)
        Me.imgTeam15.Name = "imgTeam15"
        Me.imgTeam15.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam15.TabIndex = 656
        Me.imgTeam15.TabStop = False
        '
        'imgTeam14
        '
        Me.imgTeam14.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam14.Location = New System.Drawing.Point(122, 171)
        Me.imgTeam14.Name = "imgTeam14"
        Me.imgTeam14.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam14.TabIndex = 655
        Me.imgTeam14.TabStop = False
        '
        'imgTeam13
        '
        Me.imgTeam13.BackColor = System.Drawing.Color.Transparent
        Me.imgTeam13.Location = New System.Drawing.Point(58, 171)
        Me.imgTeam13.Name = "imgTeam13"
        Me.imgTeam13.Size = New System.Drawing.Size(58, 58)
        Me.imgTeam13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeam13.TabIndex = 654
        Me.imgTeam13.TabStop = False
        '
        'butNextTeam
        '
        Me.butNextTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butNextTeam.BackgroundImage = CType(resources.GetObject("butNextTeam.BackgroundImage"), System.Drawing.Image)
        Me.butNextTeam.FlatAppearance.BorderSize = 0
        Me.butNextTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNextTeam.Location = New System.Drawing.Point(803, 27)
        Me.butNextTeam.Name = "butNextTeam"
        Me.butNextTeam.Size = New System.Drawing.Size(20, 20)
        Me.butNextTeam.TabIndex = 667
        Me.butNextTeam.UseVisualStyleBackColor = False
        '
        'butPrevTeam
        '
        Me.butPrevTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butPrevTeam.BackgroundImage = CType(resources.GetObject("butPrevTeam.BackgroundImage"), System.Drawing.Image)
        Me.butPrevTeam.FlatAppearance.BorderSize = 0
        Me.butPrevTeam.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrevTeam.Location = New System.Drawing.Point(772, 27)
        Me.butPrevTeam.Name = "butPrevTeam"
        Me.butPrevTeam.Size = New System.Drawing.Size(20, 20)
        Me.butPrevTeam.TabIndex = 666
        Me.butPrevTeam.UseVisualStyleBackColor = False
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamLogo.Location = New System.Drawing.Point(58, 289)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgTeamLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo.TabIndex = 668
        Me.imgTeamLogo.TabStop = False
        '
        'imgPlayer0
        '
        Me.imgPlayer0.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer0.Location = New System.Drawing.Point(260, 313)
        Me.imgPlayer0.Name = "imgPlayer0"
        Me.imgPlayer0.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer0.TabIndex = 669
        Me.imgPlayer0.TabStop = False
        '
        'labTeam
        '
        Me.labTeam.AutoSize = True
        Me.labTeam.BackColor = System.Drawing.Color.Transparent
        Me.labTeam.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeam.ForeColor = System.Drawing.Color.White
        Me.labTeam.Location = New System.Drawing.Point(251, 265)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(113, 22)
        Me.labTeam.TabIndex = 670
        Me.labTeam.Text = "Teamname"
        '
        'labPlayerName0
        '
        Me.labPlayerName0.AutoSize = True
        Me.labPlayerName0.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName0.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName0.Location = New System.Drawing.Point(331, 317)
        Me.labPlayerName0.Name = "labPlayerName0"
        Me.labPlayerName0.Size = New System.Drawing.Size(150, 18)
        Me.labPlayerName0.TabIndex = 672
        Me.labPlayerName0.Text = "Firstname Lastname"
        '
        'labBio0
        '
        Me.labBio0.AutoSize = True
        Me.labBio0.BackColor = System.Drawing.Color.Transparent
        Me.labBio0.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBio0.ForeColor = System.Drawing.Color.White
        Me.labBio0.Location = New System.Drawing.Point(331, 335)
        Me.labBio0.Name = "labBio0"
        Me.labBio0.Size = New System.Drawing.Size(187, 18)
        Me.labBio0.TabIndex = 671
        Me.labBio0.Text = "6-11""     275 lbs      #25 SG"
        '
        'labHighSchool0
        '
        Me.labHighSchool0.AutoSize = True
        Me.labHighSchool0.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighSchool0.Location = New System.Drawing.Point(408, 385)
        Me.labHighSchool0.Name = "labHighSchool0"
        Me.labHighSchool0.Size = New System.Drawing.Size(71, 14)
        Me.labHighSchool0.TabIndex = 674
        Me.labHighSchool0.Text = "High School"
        '
        'labHometown0
        '
        Me.labHometown0.AutoSize = True
        Me.labHometown0.BackColor = System.Drawing.Color.Transparent
        Me.labHometown0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHometown0.Location = New System.Drawing.Point(408, 369)
        Me.labHometown0.Name = "labHometown0"
        Me.labHometown0.Size = New System.Drawing.Size(67, 14)
        Me.labHometown0.TabIndex = 673
        Me.labHometown0.Text = "Hometown"
        '
        'labHighSchool1
        '
        Me.labHighSchool1.AutoSize = True
        Me.labHighSchool1.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighSchool1.Location = New System.Drawing.Point(727, 438)
        Me.labHighSchool1.Name = "labHighSchool1"
        Me.labHighSchool1.Size = New System.Drawing.Size(71, 14)
        Me.labHighSchool1.TabIndex = 676
        Me.labHighSchool1.Text = "High School"
        '
        'labHometown1
        '
        Me.labHometown1.AutoSize = True
        Me.labHometown1.BackColor = System.Drawing.Color.Transparent
        Me.labHometown1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHometown1.Location = New System.Drawing.Point(727, 422)
        Me.labHometown1.Name = "labHometown1"
        Me.labHometown1.Size = New System.Drawing.Size(67, 14)
        Me.labHometown1.TabIndex = 675
        Me.labHometown1.Text = "Hometown"
        '
        'labHighSchool2
        '
        Me.labHighSchool2.AutoSize = True
        Me.labHighSchool2.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighSchool2.Location = New System.Drawing.Point(727, 489)
        Me.labHighSchool2.Name = "labHighSchool2"
        Me.labHighSchool2.Size = New System.Drawing.Size(71, 14)
        Me.labHighSchool2.TabIndex = 678
        Me.labHighSchool2.Text = "High School"
        '
        'labHometown2
        '
        Me.labHometown2.AutoSize = True
        Me.labHometown2.BackColor = System.Drawing.Color.Transparent
        Me.labHometown2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHometown2.Location = New System.Drawing.Point(727, 473)
        Me.labHometown2.Name = "labHometown2"
        Me.labHometown2.Size = New System.Drawing.Size(67, 14)
        Me.labHometown2.TabIndex = 677
        Me.labHometown2.Text = "Hometown"
        '
        'labHighSchool3
        '
        Me.labHighSchool3.AutoSize = True
        Me.labHighSchool3.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighSchool3.Location = New System.Drawing.Point(727, 540)
        Me.labHighSchool3.Name = "labHighSchool3"
        Me.labHighSchool3.Size = New System.Drawing.Size(71, 14)
        Me.labHighSchool3.TabIndex = 680
        Me.labHighSchool3.Text = "High School"
        '
        'labHometown3
        '
        Me.labHometown3.AutoSize = True
        Me.labHometown3.BackColor = System.Drawing.Color.Transparent
        Me.labHometown3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHometown3.Location = New System.Drawing.Point(727, 524)
        Me.labHometown3.Name = "labHometown3"
        Me.labHometown3.Size = New System.Drawing.Size(67, 14)
        Me.labHometown3.TabIndex = 679
        Me.labHometown3.Text = "Hometown"
        '
        'labHighSchool4
        '
        Me.labHighSchool4.AutoSize = True
        Me.labHighSchool4.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighSchool4.Location = New System.Drawing.Point(727, 591)
        Me.labHighSchool4.Name = "labHighSchool4"
        Me.labHighSchool4.Size = New System.Drawing.Size(71, 14)
        Me.labHighSchool4.TabIndex = 682
        Me.labHighSchool4.Text = "High School"
        '
        'labHometown4
        '
        Me.labHometown4.AutoSize = True
        Me.labHometown4.BackColor = System.Drawing.Color.Transparent
        Me.labHometown4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHometown4.Location = New System.Drawing.Point(727, 575)
        Me.labHometown4.Name = "labHometown4"
        Me.labHometown4.Size = New System.Drawing.Size(67, 14)
        Me.labHometown4.TabIndex = 681
        Me.labHometown4.Text = "Hometown"
        '
        'labPlayerName1
        '
        Me.labPlayerName1.AutoSize = True
        Me.labPlayerName1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName1.Location = New System.Drawing.Point(331, 422)
        Me.labPlayerName1.Name = "labPlayerName1"
        Me.labPlayerName1.Size = New System.Drawing.Size(124, 15)
        Me.labPlayerName1.TabIndex = 685
        Me.labPlayerName1.Text = "Firstname Lastname"
        '
        'labBio1
        '
        Me.labBio1.AutoSize = True
        Me.labBio1.BackColor = System.Drawing.Color.Transparent
        Me.labBio1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBio1.ForeColor = System.Drawing.Color.White
        Me.labBio1.Location = New System.Drawing.Point(331, 440)
        Me.labBio1.Name = "labBio1"
        Me.labBio1.Size = New System.Drawing.Size(152, 15)
        Me.labBio1.TabIndex = 684
        Me.labBio1.Text = "6-11""     275 lbs      #25 SG"
        '
        'imgPlayer1
        '
        Me.imgPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer1.Location = New System.Drawing.Point(260, 418)
        Me.imgPlayer1.Name = "imgPlayer1"
        Me.imgPlayer1.Size = New System.Drawing.Size(28, 39)
        Me.imgPlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer1.TabIndex = 683
        Me.imgPlayer1.TabStop = False
        '
        'labPlayerName2
        '
        Me.labPlayerName2.AutoSize = True
        Me.labPlayerName2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName2.Location = New System.Drawing.Point(331, 473)
        Me.labPlayerName2.Name = "labPlayerName2"
        Me.labPlayerName2.Size = New System.Drawing.Size(124, 15)
        Me.labPlayerName2.TabIndex = 688
        Me.labPlayerName2.Text = "Firstname Lastname"
        '
        'labBio2
        '
        Me.labBio2.AutoSize = True
        Me.labBio2.BackColor = System.Drawing.Color.Transparent
        Me.labBio2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBio2.ForeColor = System.Drawing.Color.White
        Me.labBio2.Location = New System.Drawing.Point(331, 491)
        Me.labBio2.Name = "labBio2"
        Me.labBio2.Size = New System.Drawing.Size(152, 15)
        Me.labBio2.TabIndex = 687
        Me.labBio2.Text = "6-11""     275 lbs      #25 SG"
        '
        'imgPlayer2
        '
        Me.imgPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer2.Location = New System.Drawing.Point(260, 469)
        Me.imgPlayer2.Name = "imgPlayer2"
        Me.imgPlayer2.Size = New System.Drawing.Size(28, 39)
        Me.imgPlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer2.TabIndex = 686
        Me.imgPlayer2.TabStop = False
        '
        'labPlayerName3
        '
        Me.labPlayerName3.AutoSize = True
        Me.labPlayerName3.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName3.Location = New System.Drawing.Point(331, 524)
        Me.labPlayerName3.Name = "labPlayerName3"
        Me.labPlayerName3.Size = New System.Drawing.Size(124, 15)
        Me.labPlayerName3.TabIndex = 691
        Me.labPlayerName3.Text = "Firstname Lastname"
        '
        'labBio3
        '
        Me.labBio3.AutoSize = True
        Me.labBio3.BackColor = System.Drawing.Color.Transparent
        Me.labBio3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBio3.ForeColor = System.Drawing.Color.White
        Me.labBio3.Location = New System.Drawing.Point(331, 542)
        Me.labBio3.Name = "labBio3"
        Me.labBio3.Size = New System.Drawing.Size(152, 15)
        Me.labBio3.TabIndex = 690
        Me.labBio3.Text = "6-11""     275 lbs      #25 SG"
        '
        'imgPlayer3
        '
        Me.imgPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer3.Location = New System.Drawing.Point(260, 520)
        Me.imgPlayer3.Name = "imgPlayer3"
        Me.imgPlayer3.Size = New System.Drawing.Size(28, 39)
        Me.imgPlayer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer3.TabIndex = 689
        Me.imgPlayer3.TabStop = False
        '
        'labPlayerName4
        '
        Me.labPlayerName4.AutoSize = True
        Me.labPlayerName4.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName4.Location = New System.Drawing.Point(331, 575)
        Me.labPlayerName4.Name = "labPlayerName4"
        Me.labPlayerName4.Size = New System.Drawing.Size(124, 15)
        Me.labPlayerName4.TabIndex = 694
        Me.labPlayerName4.Text = "Firstname Lastname"
        '
        'labBio4
        '
        Me.labBio4.AutoSize = True
        Me.labBio4.BackColor = System.Drawing.Color.Transparent
        Me.labBio4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBio4.ForeColor = System.Drawing.Color.White
        Me.labBio4.Location = New System.Drawing.Point(331, 593)
        Me.labBio4.Name = "labBio4"
        Me.labBio4.Size = New System.Drawing.Size(152, 15)
        Me.labBio4.TabIndex = 693
        Me.labBio4.Text = "6-11""     275 lbs      #25 SG"
        '
        'imgPlayer4
        '
        Me.imgPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer4.Location = New System.Drawing.Point(260, 571)
        Me.imgPlayer4.Name = "imgPlayer4"
        Me.imgPlayer4.Size = New System.Drawing.Size(28, 39)
        Me.imgPlayer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer4.TabIndex = 692
        Me.imgPlayer4.TabStop = False
        '
        'frmRecruitClass
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.labPlayerName4)
        Me.Controls.Add(Me.labBio4)
        Me.Controls.Add(Me.imgPlayer4)
        Me.Controls.Add(Me.labPlayerName3)
        Me.Controls.Add(Me.labBio3)
        Me.Controls.Add(Me.imgPlayer3)
        Me.Controls.Add(Me.labPlayerName2)
        Me.Controls.Add(Me.labBio2)
        Me.Controls.Add(Me.imgPlayer2)
        Me.Controls.Add(Me.labPlayerName1)
        Me.Controls.Add(Me.labBio1)
        Me.Controls.Add(Me.imgPlayer1)
        Me.Controls.Add(Me.labHighSchool4)
        Me.Controls.Add(Me.labHometown4)
        Me.Controls.Add(Me.labHighSchool3)
        Me.Controls.Add(Me.labHometown3)
        Me.Controls.Add(Me.labHighSchool2)
        Me.Controls.Add(Me.labHometown2)
        Me.Controls.Add(Me.labHighSchool1)
        Me.Controls.Add(Me.labHometown1)
        Me.Controls.Add(Me.labHighSchool0)
        Me.Controls.Add(Me.labHometown0)
        Me.Controls.Add(Me.labPlayerName0)
        Me.Controls.Add(Me.labBio0)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.imgPlayer0)
        Me.Controls.Add(Me.imgTeamLogo)
        Me.Controls.Add(Me.butNextTeam)
        Me.Controls.Add(Me.butPrevTeam)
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
        Me.Controls.Add(Me.butClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRecruitClass"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgTeam0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeam12, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents imgTeam0 As PictureBox
    Friend WithEvents imgTeam1 As PictureBox
    Friend WithEvents imgTeam2 As PictureBox
    Friend WithEvents imgTeam3 As PictureBox
    Friend WithEvents imgTeam4 As PictureBox
    Friend WithEvents imgTeam5 As PictureBox
    Friend WithEvents imgTeam6 As PictureBox
    Friend WithEvents imgTeam7 As PictureBox
    Friend WithEvents imgTeam8 As PictureBox
    Friend WithEvents imgTeam9 As PictureBox
    Friend WithEvents imgTeam10 As PictureBox
    Friend WithEvents imgTeam11 As PictureBox
    Friend WithEvents imgTeam12 As PictureBox
    Friend WithEvents imgTeam24 As PictureBox
    Friend WithEvents imgTeam23 As PictureBox
    Friend WithEvents imgTeam22 As PictureBox
    Friend WithEvents imgTeam21 As PictureBox
    Friend WithEvents imgTeam20 As PictureBox
    Friend WithEvents imgTeam19 As PictureBox
    Friend WithEvents imgTeam18 As PictureBox
    Friend WithEvents imgTeam17 As PictureBox
    Friend WithEvents imgTeam16 As PictureBox
    Friend WithEvents imgTeam15 As PictureBox
    Friend WithEvents imgTeam14 As PictureBox
    Friend WithEvents imgTeam13 As PictureBox
    Friend WithEvents butNextTeam As Button
    Friend WithEvents butPrevTeam As Button
    Friend WithEvents imgTeamLogo As PictureBox
    Friend WithEvents imgPlayer0 As PictureBox
    Friend WithEvents labTeam As Label
    Friend WithEvents labPlayerName0 As Label
    Friend WithEvents labBio0 As Label
    Friend WithEvents labHighSchool0 As Label
    Friend WithEvents labHometown0 As Label
    Friend WithEvents labHighSchool1 As Label
    Friend WithEvents labHometown1 As Label
    Friend WithEvents labHighSchool2 As Label
    Friend WithEvents labHometown2 As Label
    Friend WithEvents labHighSchool3 As Label
    Friend WithEvents labHometown3 As Label
    Friend WithEvents labHighSchool4 As Label
    Friend WithEvents labHometown4 As Label
    Friend WithEvents labPlayerName1 As Label
    Friend WithEvents labBio1 As Label
    Friend WithEvents imgPlayer1 As PictureBox
    Friend WithEvents labPlayerName2 As Label
    Friend WithEvents labBio2 As Label
    Friend WithEvents imgPlayer2 As PictureBox
    Friend WithEvents labPlayerName3 As Label
    Friend WithEvents labBio3 As Label
    Friend WithEvents imgPlayer3 As PictureBox
    Friend WithEvents labPlayerName4 As Label
    Friend WithEvents labBio4 As Label
    Friend WithEvents imgPlayer4 As PictureBox
End Class
