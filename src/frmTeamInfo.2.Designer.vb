Partial Class frmTeamInfo
    Inherits LoadOnceForm

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.butDown0 = New System.Windows.Forms.Button()
        Me.butUp0 = New System.Windows.Forms.Button()
        Me.butDown1 = New System.Windows.Forms.Button()
        Me.butUp1 = New System.Windows.Forms.Button()
        Me.butCourt = New System.Windows.Forms.Button()
        Me.butLogo = New System.Windows.Forms.Button()
        Me.cmbRival = New System.Windows.Forms.ComboBox()
        Me.imgShadow = New System.Windows.Forms.PictureBox()
        Me.chkAlternate = New System.Windows.Forms.CheckBox()
        Me.txtAltJ = New System.Windows.Forms.TextBox()
        Me.txtAwayJ = New System.Windows.Forms.TextBox()
        Me.txtHomeJ = New System.Windows.Forms.TextBox()
        Me.butAltJ = New System.Windows.Forms.Button()
        Me.butAwayJ = New System.Windows.Forms.Button()
        Me.butHomeJ = New System.Windows.Forms.Button()
        Me.imgAltJ = New System.Windows.Forms.PictureBox()
        Me.imgAwayJ = New System.Windows.Forms.PictureBox()
        Me.imgHomeJ = New System.Windows.Forms.PictureBox()
        Me.txtSecondaryColor = New System.Windows.Forms.TextBox()
        Me.txtPrimaryColor = New System.Windows.Forms.TextBox()
        Me.txtCourtPic = New System.Windows.Forms.TextBox()
        Me.txtLogo = New System.Windows.Forms.TextBox()
        Me.labTourn3 = New System.Windows.Forms.Label()
        Me.labTourn2 = New System.Windows.Forms.Label()
        Me.labTourn1 = New System.Windows.Forms.Label()
        Me.labTourn0 = New System.Windows.Forms.Label()
        Me.labSecondTournChamps = New System.Windows.Forms.Label()
        Me.labSecondTournAppear = New System.Windows.Forms.Label()
        Me.labMainTournChamps = New System.Windows.Forms.Label()
        Me.labFinalFours = New System.Windows.Forms.Label()
        Me.labSweetSixteens = New System.Windows.Forms.Label()
        Me.labMainTournAppear = New System.Windows.Forms.Label()
        Me.labConfChamps = New System.Windows.Forms.Label()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.labYear11 = New System.Windows.Forms.Label()
        Me.labYear10 = New System.Windows.Forms.Label()
        Me.labYear9 = New System.Windows.Forms.Label()
        Me.labYear8 = New System.Windows.Forms.Label()
        Me.labYear7 = New System.Windows.Forms.Label()
        Me.labYear6 = New System.Windows.Forms.Label()
        Me.labYear5 = New System.Windows.Forms.Label()
        Me.labYear4 = New System.Windows.Forms.Label()
        Me.labYear3 = New System.Windows.Forms.Label()
        Me.labYear2 = New System.Windows.Forms.Label()
        Me.labYear1 = New System.Windows.Forms.Label()
        Me.labYear0 = New System.Windows.Forms.Label()
        Me.imgTeamLogo2 = New System.Windows.Forms.PictureBox()
        Me.imgTeamLogo1 = New System.Windows.Forms.PictureBox()
        Me.labGoals4 = New System.Windows.Forms.Label()
        Me.labGoals3 = New System.Windows.Forms.Label()
        Me.labGoals2 = New System.Windows.Forms.Label()
        Me.labGoals1 = New System.Windows.Forms.Label()
        Me.labGoals0 = New System.Windows.Forms.Label()
        Me.labCurrentBudget = New System.Windows.Forms.Label()
        Me.labRecruitingCosts = New System.Windows.Forms.Label()
        Me.labCoachCosts = New System.Windows.Forms.Label()
        Me.labOrigBudget = New System.Windows.Forms.Label()
        Me.labSAT = New System.Windows.Forms.Label()
        Me.labConference = New System.Windows.Forms.Label()
        Me.labAcademics = New System.Windows.Forms.Label()
        Me.labFacilities = New System.Windows.Forms.Label()
        Me.labPrestige = New System.Windows.Forms.Label()
        Me.imgStarP = New System.Windows.Forms.PictureBox()
        Me.labConfPrestige = New System.Windows.Forms.Label()
        Me.imgStarCP = New System.Windows.Forms.PictureBox()
        Me.labProbation = New System.Windows.Forms.Label()
        Me.txtCapacity = New System.Windows.Forms.TextBox()
        Me.txtArena = New System.Windows.Forms.TextBox()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.txtSchoolMascot = New System.Windows.Forms.TextBox()
        Me.txtAbbrev = New System.Windows.Forms.TextBox()
        Me.txtSchoolName = New System.Windows.Forms.TextBox()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.fraChamps = New System.Windows.Forms.Panel()
        Me.picGenInfo = New System.Windows.Forms.PictureBox()
        Me.picHistInfo = New System.Windows.Forms.PictureBox()
        Me.picBudgetGoals = New System.Windows.Forms.PictureBox()
        Me.picOptions = New System.Windows.Forms.PictureBox()
        Me.labTourn4 = New System.Windows.Forms.Label()
        Me.labThirdTournChamps = New System.Windows.Forms.Label()
        Me.labThirdTournAppear = New System.Windows.Forms.Label()
        Me.butTrophyCase = New System.Windows.Forms.PictureBox()
        Me.butChamps = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.butDown2 = New System.Windows.Forms.Button()
        Me.labYear12 = New System.Windows.Forms.Label()
        Me.butUp2 = New System.Windows.Forms.Button()
        Me.labYear13 = New System.Windows.Forms.Label()
        Me.labYear14 = New System.Windows.Forms.Label()
        Me.labYear15 = New System.Windows.Forms.Label()
        Me.labYear16 = New System.Windows.Forms.Label()
        Me.labYear17 = New System.Windows.Forms.Label()
        Me.butDown3 = New System.Windows.Forms.Button()
        Me.labYear18 = New System.Windows.Forms.Label()
        Me.butUp3 = New System.Windows.Forms.Button()
        Me.labYear19 = New System.Windows.Forms.Label()
        Me.labYear20 = New System.Windows.Forms.Label()
        Me.labYear21 = New System.Windows.Forms.Label()
        Me.labYear22 = New System.Windows.Forms.Label()
        Me.labYear23 = New System.Windows.Forms.Label()
        Me.labTourn6 = New System.Windows.Forms.Label()
        Me.labTourn5 = New System.Windows.Forms.Label()
        Me.butCloseBanners = New System.Windows.Forms.Button()
        CType(Me.imgShadow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAltJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeJ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStarP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStarCP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGenInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picHistInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBudgetGoals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butTrophyCase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butChamps, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraChamps.SuspendLayout()
        Me.SuspendLayout()
        '
        'butDown0
        '
        Me.butDown0.Location = New System.Drawing.Point(80, 200)
        Me.butDown0.Name = "butDown0"
        Me.butDown0.Size = New System.Drawing.Size(60, 22)
        Me.butDown0.TabIndex = 0
        Me.butDown0.Text = ">"
        Me.butDown0.ForeColor = System.Drawing.Color.Black
        '
        'butUp0
        '
        Me.butUp0.Location = New System.Drawing.Point(10, 200)
        Me.butUp0.Name = "butUp0"
        Me.butUp0.Size = New System.Drawing.Size(60, 22)
        Me.butUp0.TabIndex = 1
        Me.butUp0.Text = "<"
        Me.butUp0.ForeColor = System.Drawing.Color.Black
        '
        'butDown1
        '
        Me.butDown1.Location = New System.Drawing.Point(230, 200)
        Me.butDown1.Name = "butDown1"
        Me.butDown1.Size = New System.Drawing.Size(60, 22)
        Me.butDown1.TabIndex = 2
        Me.butDown1.Text = ">"
        Me.butDown1.ForeColor = System.Drawing.Color.Black
        '
        'butUp1
        '
        Me.butUp1.Location = New System.Drawing.Point(160, 200)
        Me.butUp1.Name = "butUp1"
        Me.butUp1.Size = New System.Drawing.Size(60, 22)
        Me.butUp1.TabIndex = 3
        Me.butUp1.Text = "<"
        Me.butUp1.ForeColor = System.Drawing.Color.Black
        '
        'butCourt
        '
        Me.butCourt.Location = New System.Drawing.Point(525, 410)
        Me.butCourt.Name = "butCourt"
        Me.butCourt.Size = New System.Drawing.Size(150, 20)
        Me.butCourt.TabIndex = 4
        Me.butCourt.Text = "Court..."
        Me.butCourt.ForeColor = System.Drawing.Color.Black
        '
        'butLogo
        '
        Me.butLogo.Location = New System.Drawing.Point(685, 410)
        Me.butLogo.Name = "butLogo"
        Me.butLogo.Size = New System.Drawing.Size(150, 20)
        Me.butLogo.TabIndex = 5
        Me.butLogo.Text = "Logo..."
        Me.butLogo.ForeColor = System.Drawing.Color.Black
        '
        'cmbRival
        '
        Me.cmbRival.Location = New System.Drawing.Point(845, 410)
        Me.cmbRival.Name = "cmbRival"
        Me.cmbRival.Size = New System.Drawing.Size(150, 20)
        Me.cmbRival.TabIndex = 6
        '
        'imgShadow
        '
        Me.imgShadow.Location = New System.Drawing.Point(525, 436)
        Me.imgShadow.Name = "imgShadow"
        Me.imgShadow.Size = New System.Drawing.Size(150, 20)
        '
        'chkAlternate
        '
        Me.chkAlternate.Location = New System.Drawing.Point(685, 436)
        Me.chkAlternate.Name = "chkAlternate"
        Me.chkAlternate.Size = New System.Drawing.Size(150, 20)
        Me.chkAlternate.TabIndex = 7
        Me.chkAlternate.Text = "Alternate"
        '
        'txtAltJ
        '
        Me.txtAltJ.Location = New System.Drawing.Point(845, 436)
        Me.txtAltJ.Name = "txtAltJ"
        Me.txtAltJ.Size = New System.Drawing.Size(150, 20)
        Me.txtAltJ.TabIndex = 8
        '
        'txtAwayJ
        '
        Me.txtAwayJ.Location = New System.Drawing.Point(525, 462)
        Me.txtAwayJ.Name = "txtAwayJ"
        Me.txtAwayJ.Size = New System.Drawing.Size(150, 20)
        Me.txtAwayJ.TabIndex = 9
        '
        'txtHomeJ
        '
        Me.txtHomeJ.Location = New System.Drawing.Point(685, 462)
        Me.txtHomeJ.Name = "txtHomeJ"
        Me.txtHomeJ.Size = New System.Drawing.Size(150, 20)
        Me.txtHomeJ.TabIndex = 10
        '
        'butAltJ
        '
        Me.butAltJ.Location = New System.Drawing.Point(845, 462)
        Me.butAltJ.Name = "butAltJ"
        Me.butAltJ.Size = New System.Drawing.Size(150, 20)
        Me.butAltJ.TabIndex = 11
        Me.butAltJ.Text = "Alternate..."
        Me.butAltJ.ForeColor = System.Drawing.Color.Black
        '
        'butAwayJ
        '
        Me.butAwayJ.Location = New System.Drawing.Point(525, 488)
        Me.butAwayJ.Name = "butAwayJ"
        Me.butAwayJ.Size = New System.Drawing.Size(150, 20)
        Me.butAwayJ.TabIndex = 12
        Me.butAwayJ.Text = "Away..."
        Me.butAwayJ.ForeColor = System.Drawing.Color.Black
        '
        'butHomeJ
        '
        Me.butHomeJ.Location = New System.Drawing.Point(685, 488)
        Me.butHomeJ.Name = "butHomeJ"
        Me.butHomeJ.Size = New System.Drawing.Size(150, 20)
        Me.butHomeJ.TabIndex = 13
        Me.butHomeJ.Text = "Home..."
        Me.butHomeJ.ForeColor = System.Drawing.Color.Black
        '
        'imgAltJ
        '
        Me.imgAltJ.Location = New System.Drawing.Point(845, 488)
        Me.imgAltJ.Name = "imgAltJ"
        Me.imgAltJ.Size = New System.Drawing.Size(150, 20)
        '
        'imgAwayJ
        '
        Me.imgAwayJ.Location = New System.Drawing.Point(525, 514)
        Me.imgAwayJ.Name = "imgAwayJ"
        Me.imgAwayJ.Size = New System.Drawing.Size(150, 20)
        '
        'imgHomeJ
        '
        Me.imgHomeJ.Location = New System.Drawing.Point(685, 514)
        Me.imgHomeJ.Name = "imgHomeJ"
        Me.imgHomeJ.Size = New System.Drawing.Size(150, 20)
        '
        'txtSecondaryColor
        '
        Me.txtSecondaryColor.Location = New System.Drawing.Point(845, 514)
        Me.txtSecondaryColor.Name = "txtSecondaryColor"
        Me.txtSecondaryColor.Size = New System.Drawing.Size(150, 20)
        Me.txtSecondaryColor.TabIndex = 14
        '
        'txtPrimaryColor
        '
        Me.txtPrimaryColor.Location = New System.Drawing.Point(525, 540)
        Me.txtPrimaryColor.Name = "txtPrimaryColor"
        Me.txtPrimaryColor.Size = New System.Drawing.Size(150, 20)
        Me.txtPrimaryColor.TabIndex = 15
        '
        'txtCourtPic
        '
        Me.txtCourtPic.Location = New System.Drawing.Point(0, 0)
        Me.txtCourtPic.Name = "txtCourtPic"
        Me.txtCourtPic.Size = New System.Drawing.Size(75, 23)
        Me.txtCourtPic.TabIndex = 16
        '
        'txtLogo
        '
        Me.txtLogo.Location = New System.Drawing.Point(0, 0)
        Me.txtLogo.Name = "txtLogo"
        Me.txtLogo.Size = New System.Drawing.Size(75, 23)
        Me.txtLogo.TabIndex = 17
        '
        'labTourn3
        '
        Me.labTourn3.Location = New System.Drawing.Point(525, 120)
        Me.labTourn3.Name = "labTourn3"
        Me.labTourn3.Size = New System.Drawing.Size(150, 20)
        Me.labTourn3.BackColor = System.Drawing.Color.Transparent
        '
        'labTourn2
        '
        Me.labTourn2.Location = New System.Drawing.Point(685, 120)
        Me.labTourn2.Name = "labTourn2"
        Me.labTourn2.Size = New System.Drawing.Size(150, 20)
        Me.labTourn2.BackColor = System.Drawing.Color.Transparent
        '
        'labTourn1
        '
        Me.labTourn1.Location = New System.Drawing.Point(845, 120)
        Me.labTourn1.Name = "labTourn1"
        Me.labTourn1.Size = New System.Drawing.Size(150, 20)
        Me.labTourn1.BackColor = System.Drawing.Color.Transparent
        '
        'labTourn0
        '
        Me.labTourn0.Location = New System.Drawing.Point(525, 146)
        Me.labTourn0.Name = "labTourn0"
        Me.labTourn0.Size = New System.Drawing.Size(150, 20)
        Me.labTourn0.BackColor = System.Drawing.Color.Transparent
        '
        'labSecondTournChamps
        '
        Me.labSecondTournChamps.Location = New System.Drawing.Point(685, 146)
        Me.labSecondTournChamps.Name = "labSecondTournChamps"
        Me.labSecondTournChamps.Size = New System.Drawing.Size(150, 20)
        Me.labSecondTournChamps.BackColor = System.Drawing.Color.Transparent
        '
        'labSecondTournAppear
        '
        Me.labSecondTournAppear.Location = New System.Drawing.Point(845, 146)
        Me.labSecondTournAppear.Name = "labSecondTournAppear"
        Me.labSecondTournAppear.Size = New System.Drawing.Size(150, 20)
        Me.labSecondTournAppear.BackColor = System.Drawing.Color.Transparent
        '
        'labMainTournChamps
        '
        Me.labMainTournChamps.Location = New System.Drawing.Point(525, 172)
        Me.labMainTournChamps.Name = "labMainTournChamps"
        Me.labMainTournChamps.Size = New System.Drawing.Size(150, 20)
        Me.labMainTournChamps.BackColor = System.Drawing.Color.Transparent
        '
        'labFinalFours
        '
        Me.labFinalFours.Location = New System.Drawing.Point(685, 172)
        Me.labFinalFours.Name = "labFinalFours"
        Me.labFinalFours.Size = New System.Drawing.Size(150, 20)
        Me.labFinalFours.BackColor = System.Drawing.Color.Transparent
        '
        'labSweetSixteens
        '
        Me.labSweetSixteens.Location = New System.Drawing.Point(845, 172)
        Me.labSweetSixteens.Name = "labSweetSixteens"
        Me.labSweetSixteens.Size = New System.Drawing.Size(150, 20)
        Me.labSweetSixteens.BackColor = System.Drawing.Color.Transparent
        '
        'labMainTournAppear
        '
        Me.labMainTournAppear.Location = New System.Drawing.Point(525, 198)
        Me.labMainTournAppear.Name = "labMainTournAppear"
        Me.labMainTournAppear.Size = New System.Drawing.Size(150, 20)
        Me.labMainTournAppear.BackColor = System.Drawing.Color.Transparent
        '
        'labConfChamps
        '
        Me.labConfChamps.Location = New System.Drawing.Point(685, 198)
        Me.labConfChamps.Name = "labConfChamps"
        Me.labConfChamps.Size = New System.Drawing.Size(150, 20)
        Me.labConfChamps.BackColor = System.Drawing.Color.Transparent
        '
        'labRecord
        '
        Me.labRecord.Location = New System.Drawing.Point(845, 198)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(150, 20)
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        '
        'labYear11
        '
        Me.labYear11.Location = New System.Drawing.Point(160, 170)
        Me.labYear11.Name = "labYear11"
        Me.labYear11.Size = New System.Drawing.Size(140, 20)
        Me.labYear11.BackColor = System.Drawing.Color.Transparent
        '
        'labYear10
        '
        Me.labYear10.Location = New System.Drawing.Point(160, 148)
        Me.labYear10.Name = "labYear10"
        Me.labYear10.Size = New System.Drawing.Size(140, 20)
        Me.labYear10.BackColor = System.Drawing.Color.Transparent
        '
        'labYear9
        '
        Me.labYear9.Location = New System.Drawing.Point(160, 126)
        Me.labYear9.Name = "labYear9"
        Me.labYear9.Size = New System.Drawing.Size(140, 20)
        Me.labYear9.BackColor = System.Drawing.Color.Transparent
        '
        'labYear8
        '
        Me.labYear8.Location = New System.Drawing.Point(160, 104)
        Me.labYear8.Name = "labYear8"
        Me.labYear8.Size = New System.Drawing.Size(140, 20)
        Me.labYear8.BackColor = System.Drawing.Color.Transparent
        '
        'labYear7
        '
        Me.labYear7.Location = New System.Drawing.Point(160, 82)
        Me.labYear7.Name = "labYear7"
        Me.labYear7.Size = New System.Drawing.Size(140, 20)
        Me.labYear7.BackColor = System.Drawing.Color.Transparent
        '
        'labYear6
        '
        Me.labYear6.Location = New System.Drawing.Point(160, 60)
        Me.labYear6.Name = "labYear6"
        Me.labYear6.Size = New System.Drawing.Size(140, 20)
        Me.labYear6.BackColor = System.Drawing.Color.Transparent
        '
        'labYear5
        '
        Me.labYear5.Location = New System.Drawing.Point(10, 170)
        Me.labYear5.Name = "labYear5"
        Me.labYear5.Size = New System.Drawing.Size(140, 20)
        Me.labYear5.BackColor = System.Drawing.Color.Transparent
        '
        'labYear4
        '
        Me.labYear4.Location = New System.Drawing.Point(10, 148)
        Me.labYear4.Name = "labYear4"
        Me.labYear4.Size = New System.Drawing.Size(140, 20)
        Me.labYear4.BackColor = System.Drawing.Color.Transparent
        '
        'labYear3
        '
        Me.labYear3.Location = New System.Drawing.Point(10, 126)
        Me.labYear3.Name = "labYear3"
        Me.labYear3.Size = New System.Drawing.Size(140, 20)
        Me.labYear3.BackColor = System.Drawing.Color.Transparent
        '
        'labYear2
        '
        Me.labYear2.Location = New System.Drawing.Point(10, 104)
        Me.labYear2.Name = "labYear2"
        Me.labYear2.Size = New System.Drawing.Size(140, 20)
        Me.labYear2.BackColor = System.Drawing.Color.Transparent
        '
        'labYear1
        '
        Me.labYear1.Location = New System.Drawing.Point(10, 82)
        Me.labYear1.Name = "labYear1"
        Me.labYear1.Size = New System.Drawing.Size(140, 20)
        Me.labYear1.BackColor = System.Drawing.Color.Transparent
        '
        'labYear0
        '
        Me.labYear0.Location = New System.Drawing.Point(10, 60)
        Me.labYear0.Name = "labYear0"
        Me.labYear0.Size = New System.Drawing.Size(140, 20)
        Me.labYear0.BackColor = System.Drawing.Color.Transparent
        '
        'imgTeamLogo2
        '
        Me.imgTeamLogo2.Location = New System.Drawing.Point(120, 240)
        Me.imgTeamLogo2.Name = "imgTeamLogo2"
        Me.imgTeamLogo2.Size = New System.Drawing.Size(100, 100)
        '
        'imgTeamLogo1
        '
        Me.imgTeamLogo1.Location = New System.Drawing.Point(10, 240)
        Me.imgTeamLogo1.Name = "imgTeamLogo1"
        Me.imgTeamLogo1.Size = New System.Drawing.Size(100, 100)
        '
        'labGoals4
        '
        Me.labGoals4.Location = New System.Drawing.Point(20, 410)
        Me.labGoals4.Name = "labGoals4"
        Me.labGoals4.Size = New System.Drawing.Size(150, 20)
        Me.labGoals4.BackColor = System.Drawing.Color.Transparent
        '
        'labGoals3
        '
        Me.labGoals3.Location = New System.Drawing.Point(180, 410)
        Me.labGoals3.Name = "labGoals3"
        Me.labGoals3.Size = New System.Drawing.Size(150, 20)
        Me.labGoals3.BackColor = System.Drawing.Color.Transparent
        '
        'labGoals2
        '
        Me.labGoals2.Location = New System.Drawing.Point(340, 410)
        Me.labGoals2.Name = "labGoals2"
        Me.labGoals2.Size = New System.Drawing.Size(150, 20)
        Me.labGoals2.BackColor = System.Drawing.Color.Transparent
        '
        'labGoals1
        '
        Me.labGoals1.Location = New System.Drawing.Point(20, 436)
        Me.labGoals1.Name = "labGoals1"
        Me.labGoals1.Size = New System.Drawing.Size(150, 20)
        Me.labGoals1.BackColor = System.Drawing.Color.Transparent
        '
        'labGoals0
        '
        Me.labGoals0.Location = New System.Drawing.Point(180, 436)
        Me.labGoals0.Name = "labGoals0"
        Me.labGoals0.Size = New System.Drawing.Size(150, 20)
        Me.labGoals0.BackColor = System.Drawing.Color.Transparent
        '
        'labCurrentBudget
        '
        Me.labCurrentBudget.Location = New System.Drawing.Point(340, 436)
        Me.labCurrentBudget.Name = "labCurrentBudget"
        Me.labCurrentBudget.Size = New System.Drawing.Size(150, 20)
        Me.labCurrentBudget.BackColor = System.Drawing.Color.Transparent
        '
        'labRecruitingCosts
        '
        Me.labRecruitingCosts.Location = New System.Drawing.Point(20, 462)
        Me.labRecruitingCosts.Name = "labRecruitingCosts"
        Me.labRecruitingCosts.Size = New System.Drawing.Size(150, 20)
        Me.labRecruitingCosts.BackColor = System.Drawing.Color.Transparent
        '
        'labCoachCosts
        '
        Me.labCoachCosts.Location = New System.Drawing.Point(180, 462)
        Me.labCoachCosts.Name = "labCoachCosts"
        Me.labCoachCosts.Size = New System.Drawing.Size(150, 20)
        Me.labCoachCosts.BackColor = System.Drawing.Color.Transparent
        '
        'labOrigBudget
        '
        Me.labOrigBudget.Location = New System.Drawing.Point(340, 462)
        Me.labOrigBudget.Name = "labOrigBudget"
        Me.labOrigBudget.Size = New System.Drawing.Size(150, 20)
        Me.labOrigBudget.BackColor = System.Drawing.Color.Transparent
        '
        'labSAT
        '
        Me.labSAT.Location = New System.Drawing.Point(20, 120)
        Me.labSAT.Name = "labSAT"
        Me.labSAT.Size = New System.Drawing.Size(150, 20)
        Me.labSAT.BackColor = System.Drawing.Color.Transparent
        '
        'labConference
        '
        Me.labConference.Location = New System.Drawing.Point(180, 120)
        Me.labConference.Name = "labConference"
        Me.labConference.Size = New System.Drawing.Size(150, 20)
        Me.labConference.BackColor = System.Drawing.Color.Transparent
        '
        'labAcademics
        '
        Me.labAcademics.Location = New System.Drawing.Point(340, 120)
        Me.labAcademics.Name = "labAcademics"
        Me.labAcademics.Size = New System.Drawing.Size(150, 20)
        Me.labAcademics.BackColor = System.Drawing.Color.Transparent
        '
        'labFacilities
        '
        Me.labFacilities.Location = New System.Drawing.Point(20, 146)
        Me.labFacilities.Name = "labFacilities"
        Me.labFacilities.Size = New System.Drawing.Size(150, 20)
        Me.labFacilities.BackColor = System.Drawing.Color.Transparent
        '
        'labPrestige
        '
        Me.labPrestige.Location = New System.Drawing.Point(180, 146)
        Me.labPrestige.Name = "labPrestige"
        Me.labPrestige.Size = New System.Drawing.Size(150, 20)
        Me.labPrestige.BackColor = System.Drawing.Color.Transparent
        '
        'imgStarP
        '
        Me.imgStarP.Location = New System.Drawing.Point(340, 146)
        Me.imgStarP.Name = "imgStarP"
        Me.imgStarP.Size = New System.Drawing.Size(150, 20)
        '
        'labConfPrestige
        '
        Me.labConfPrestige.Location = New System.Drawing.Point(20, 172)
        Me.labConfPrestige.Name = "labConfPrestige"
        Me.labConfPrestige.Size = New System.Drawing.Size(150, 20)
        Me.labConfPrestige.BackColor = System.Drawing.Color.Transparent
        '
        'imgStarCP
        '
        Me.imgStarCP.Location = New System.Drawing.Point(180, 172)
        Me.imgStarCP.Name = "imgStarCP"
        Me.imgStarCP.Size = New System.Drawing.Size(150, 20)
        '
        'labProbation
        '
        Me.labProbation.Location = New System.Drawing.Point(540, 60)
        Me.labProbation.Name = "labProbation"
        Me.labProbation.Size = New System.Drawing.Size(300, 20)
        Me.labProbation.BackColor = System.Drawing.Color.Transparent
        '
        'txtCapacity
        '
        Me.txtCapacity.Location = New System.Drawing.Point(340, 172)
        Me.txtCapacity.Name = "txtCapacity"
        Me.txtCapacity.Size = New System.Drawing.Size(150, 20)
        Me.txtCapacity.TabIndex = 18
        '
        'txtArena
        '
        Me.txtArena.Location = New System.Drawing.Point(20, 198)
        Me.txtArena.Name = "txtArena"
        Me.txtArena.Size = New System.Drawing.Size(150, 20)
        Me.txtArena.TabIndex = 19
        '
        'cmbState
        '
        Me.cmbState.Location = New System.Drawing.Point(180, 198)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(150, 20)
        Me.cmbState.TabIndex = 20
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(340, 198)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(150, 20)
        Me.txtCity.TabIndex = 21
        '
        'txtSchoolMascot
        '
        Me.txtSchoolMascot.Location = New System.Drawing.Point(20, 224)
        Me.txtSchoolMascot.Name = "txtSchoolMascot"
        Me.txtSchoolMascot.Size = New System.Drawing.Size(150, 20)
        Me.txtSchoolMascot.TabIndex = 22
        '
        'txtAbbrev
        '
        Me.txtAbbrev.Location = New System.Drawing.Point(180, 224)
        Me.txtAbbrev.Name = "txtAbbrev"
        Me.txtAbbrev.Size = New System.Drawing.Size(150, 20)
        Me.txtAbbrev.TabIndex = 23
        '
        'txtSchoolName
        '
        Me.txtSchoolName.Location = New System.Drawing.Point(340, 224)
        Me.txtSchoolName.Name = "txtSchoolName"
        Me.txtSchoolName.Size = New System.Drawing.Size(150, 20)
        Me.txtSchoolName.TabIndex = 24
        '
        'cmbTeams
        '
        Me.cmbTeams.Location = New System.Drawing.Point(10, 32)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(200, 21)
        Me.cmbTeams.TabIndex = 25
        '
        'cmbConferences
        '
        Me.cmbConferences.Location = New System.Drawing.Point(10, 8)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(200, 21)
        Me.cmbConferences.TabIndex = 26
        '
        'labTeamName
        '
        Me.labTeamName.Location = New System.Drawing.Point(540, 30)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(300, 24)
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
        'fraChamps
        '
        Me.fraChamps.Controls.Add(Me.butDown0)
        Me.fraChamps.Controls.Add(Me.butUp0)
        Me.fraChamps.Controls.Add(Me.butDown1)
        Me.fraChamps.Controls.Add(Me.butUp1)
        Me.fraChamps.Controls.Add(Me.labYear11)
        Me.fraChamps.Controls.Add(Me.labYear10)
        Me.fraChamps.Controls.Add(Me.labYear9)
        Me.fraChamps.Controls.Add(Me.labYear8)
        Me.fraChamps.Controls.Add(Me.labYear7)
        Me.fraChamps.Controls.Add(Me.labYear6)
        Me.fraChamps.Controls.Add(Me.labYear5)
        Me.fraChamps.Controls.Add(Me.labYear4)
        Me.fraChamps.Controls.Add(Me.labYear3)
        Me.fraChamps.Controls.Add(Me.labYear2)
        Me.fraChamps.Controls.Add(Me.labYear1)
        Me.fraChamps.Controls.Add(Me.labYear0)
        Me.fraChamps.Controls.Add(Me.imgTeamLogo2)
        Me.fraChamps.Controls.Add(Me.imgTeamLogo1)
        Me.fraChamps.Controls.Add(Me.butDown2)
        Me.fraChamps.Controls.Add(Me.labYear12)
        Me.fraChamps.Controls.Add(Me.butUp2)
        Me.fraChamps.Controls.Add(Me.labYear13)
        Me.fraChamps.Controls.Add(Me.labYear14)
        Me.fraChamps.Controls.Add(Me.labYear15)
        Me.fraChamps.Controls.Add(Me.labYear16)
        Me.fraChamps.Controls.Add(Me.labYear17)
        Me.fraChamps.Controls.Add(Me.butDown3)
        Me.fraChamps.Controls.Add(Me.labYear18)
        Me.fraChamps.Controls.Add(Me.butUp3)
        Me.fraChamps.Controls.Add(Me.labYear19)
        Me.fraChamps.Controls.Add(Me.labYear20)
        Me.fraChamps.Controls.Add(Me.labYear21)
        Me.fraChamps.Controls.Add(Me.labYear22)
        Me.fraChamps.Controls.Add(Me.labYear23)
        Me.fraChamps.Controls.Add(Me.labTourn6)
        Me.fraChamps.Controls.Add(Me.labTourn5)
        Me.fraChamps.Controls.Add(Me.butCloseBanners)
        Me.fraChamps.Location = New System.Drawing.Point(200, 150)
        Me.fraChamps.Name = "fraChamps"
        Me.fraChamps.Size = New System.Drawing.Size(620, 400)
        Me.fraChamps.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer))
        Me.fraChamps.Visible = False
        '
        'picGenInfo
        '
        Me.picGenInfo.Location = New System.Drawing.Point(10, 110)
        Me.picGenInfo.Name = "picGenInfo"
        Me.picGenInfo.Size = New System.Drawing.Size(495, 280)
        '
        'picHistInfo
        '
        Me.picHistInfo.Location = New System.Drawing.Point(515, 110)
        Me.picHistInfo.Name = "picHistInfo"
        Me.picHistInfo.Size = New System.Drawing.Size(495, 280)
        '
        'picBudgetGoals
        '
        Me.picBudgetGoals.Location = New System.Drawing.Point(10, 400)
        Me.picBudgetGoals.Name = "picBudgetGoals"
        Me.picBudgetGoals.Size = New System.Drawing.Size(495, 250)
        '
        'picOptions
        '
        Me.picOptions.Location = New System.Drawing.Point(515, 400)
        Me.picOptions.Name = "picOptions"
        Me.picOptions.Size = New System.Drawing.Size(495, 250)
        '
        'labTourn4
        '
        Me.labTourn4.Location = New System.Drawing.Point(525, 224)
        Me.labTourn4.Name = "labTourn4"
        Me.labTourn4.Size = New System.Drawing.Size(150, 20)
        Me.labTourn4.BackColor = System.Drawing.Color.Transparent
        '
        'labThirdTournChamps
        '
        Me.labThirdTournChamps.Location = New System.Drawing.Point(685, 224)
        Me.labThirdTournChamps.Name = "labThirdTournChamps"
        Me.labThirdTournChamps.Size = New System.Drawing.Size(150, 20)
        Me.labThirdTournChamps.BackColor = System.Drawing.Color.Transparent
        '
        'labThirdTournAppear
        '
        Me.labThirdTournAppear.Location = New System.Drawing.Point(845, 224)
        Me.labThirdTournAppear.Name = "labThirdTournAppear"
        Me.labThirdTournAppear.Size = New System.Drawing.Size(150, 20)
        Me.labThirdTournAppear.BackColor = System.Drawing.Color.Transparent
        '
        'butTrophyCase
        '
        Me.butTrophyCase.Location = New System.Drawing.Point(240, 8)
        Me.butTrophyCase.Name = "butTrophyCase"
        Me.butTrophyCase.Size = New System.Drawing.Size(100, 40)
        '
        'butChamps
        '
        Me.butChamps.Location = New System.Drawing.Point(350, 8)
        Me.butChamps.Name = "butChamps"
        Me.butChamps.Size = New System.Drawing.Size(100, 40)
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(460, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(10, 10)
        '
        'butDown2
        '
        Me.butDown2.Location = New System.Drawing.Point(380, 200)
        Me.butDown2.Name = "butDown2"
        Me.butDown2.Size = New System.Drawing.Size(60, 22)
        Me.butDown2.TabIndex = 27
        Me.butDown2.Text = ">"
        Me.butDown2.ForeColor = System.Drawing.Color.Black
        '
        'labYear12
        '
        Me.labYear12.Location = New System.Drawing.Point(310, 60)
        Me.labYear12.Name = "labYear12"
        Me.labYear12.Size = New System.Drawing.Size(140, 20)
        Me.labYear12.BackColor = System.Drawing.Color.Transparent
        '
        'butUp2
        '
        Me.butUp2.Location = New System.Drawing.Point(310, 200)
        Me.butUp2.Name = "butUp2"
        Me.butUp2.Size = New System.Drawing.Size(60, 22)
        Me.butUp2.TabIndex = 28
        Me.butUp2.Text = "<"
        Me.butUp2.ForeColor = System.Drawing.Color.Black
        '
        'labYear13
        '
        Me.labYear13.Location = New System.Drawing.Point(310, 82)
        Me.labYear13.Name = "labYear13"
        Me.labYear13.Size = New System.Drawing.Size(140, 20)
        Me.labYear13.BackColor = System.Drawing.Color.Transparent
        '
        'labYear14
        '
        Me.labYear14.Location = New System.Drawing.Point(310, 104)
        Me.labYear14.Name = "labYear14"
        Me.labYear14.Size = New System.Drawing.Size(140, 20)
        Me.labYear14.BackColor = System.Drawing.Color.Transparent
        '
        'labYear15
        '
        Me.labYear15.Location = New System.Drawing.Point(310, 126)
        Me.labYear15.Name = "labYear15"
        Me.labYear15.Size = New System.Drawing.Size(140, 20)
        Me.labYear15.BackColor = System.Drawing.Color.Transparent
        '
        'labYear16
        '
        Me.labYear16.Location = New System.Drawing.Point(310, 148)
        Me.labYear16.Name = "labYear16"
        Me.labYear16.Size = New System.Drawing.Size(140, 20)
        Me.labYear16.BackColor = System.Drawing.Color.Transparent
        '
        'labYear17
        '
        Me.labYear17.Location = New System.Drawing.Point(310, 170)
        Me.labYear17.Name = "labYear17"
        Me.labYear17.Size = New System.Drawing.Size(140, 20)
        Me.labYear17.BackColor = System.Drawing.Color.Transparent
        '
        'butDown3
        '
        Me.butDown3.Location = New System.Drawing.Point(530, 200)
        Me.butDown3.Name = "butDown3"
        Me.butDown3.Size = New System.Drawing.Size(60, 22)
        Me.butDown3.TabIndex = 29
        Me.butDown3.Text = ">"
        Me.butDown3.ForeColor = System.Drawing.Color.Black
        '
        'labYear18
        '
        Me.labYear18.Location = New System.Drawing.Point(460, 60)
        Me.labYear18.Name = "labYear18"
        Me.labYear18.Size = New System.Drawing.Size(140, 20)
        Me.labYear18.BackColor = System.Drawing.Color.Transparent
        '
        'butUp3
        '
        Me.butUp3.Location = New System.Drawing.Point(460, 200)
        Me.butUp3.Name = "butUp3"
        Me.butUp3.Size = New System.Drawing.Size(60, 22)
        Me.butUp3.TabIndex = 30
        Me.butUp3.Text = "<"
        Me.butUp3.ForeColor = System.Drawing.Color.Black
        '
        'labYear19
        '
        Me.labYear19.Location = New System.Drawing.Point(460, 82)
        Me.labYear19.Name = "labYear19"
        Me.labYear19.Size = New System.Drawing.Size(140, 20)
        Me.labYear19.BackColor = System.Drawing.Color.Transparent
        '
        'labYear20
        '
        Me.labYear20.Location = New System.Drawing.Point(460, 104)
        Me.labYear20.Name = "labYear20"
        Me.labYear20.Size = New System.Drawing.Size(140, 20)
        Me.labYear20.BackColor = System.Drawing.Color.Transparent
        '
        'labYear21
        '
        Me.labYear21.Location = New System.Drawing.Point(460, 126)
        Me.labYear21.Name = "labYear21"
        Me.labYear21.Size = New System.Drawing.Size(140, 20)
        Me.labYear21.BackColor = System.Drawing.Color.Transparent
        '
        'labYear22
        '
        Me.labYear22.Location = New System.Drawing.Point(460, 148)
        Me.labYear22.Name = "labYear22"
        Me.labYear22.Size = New System.Drawing.Size(140, 20)
        Me.labYear22.BackColor = System.Drawing.Color.Transparent
        '
        'labYear23
        '
        Me.labYear23.Location = New System.Drawing.Point(460, 170)
        Me.labYear23.Name = "labYear23"
        Me.labYear23.Size = New System.Drawing.Size(140, 20)
        Me.labYear23.BackColor = System.Drawing.Color.Transparent
        '
        'labTourn6
        '
        Me.labTourn6.Location = New System.Drawing.Point(160, 35)
        Me.labTourn6.Name = "labTourn6"
        Me.labTourn6.Size = New System.Drawing.Size(140, 20)
        Me.labTourn6.BackColor = System.Drawing.Color.Transparent
        '
        'labTourn5
        '
        Me.labTourn5.Location = New System.Drawing.Point(10, 35)
        Me.labTourn5.Name = "labTourn5"
        Me.labTourn5.Size = New System.Drawing.Size(140, 20)
        Me.labTourn5.BackColor = System.Drawing.Color.Transparent
        '
        'butCloseBanners
        '
        Me.butCloseBanners.Location = New System.Drawing.Point(520, 360)
        Me.butCloseBanners.Name = "butCloseBanners"
        Me.butCloseBanners.Size = New System.Drawing.Size(90, 26)
        Me.butCloseBanners.TabIndex = 31
        Me.butCloseBanners.Text = "Close"
        Me.butCloseBanners.ForeColor = System.Drawing.Color.Black
        '
        'frmTeamInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.BackColor = System.Drawing.Color.Black
        Me.ForeColor = System.Drawing.Color.White
        Me.Controls.Add(Me.butCourt)
        Me.Controls.Add(Me.butLogo)
        Me.Controls.Add(Me.cmbRival)
        Me.Controls.Add(Me.imgShadow)
        Me.Controls.Add(Me.chkAlternate)
        Me.Controls.Add(Me.txtAltJ)
        Me.Controls.Add(Me.txtAwayJ)
        Me.Controls.Add(Me.txtHomeJ)
        Me.Controls.Add(Me.butAltJ)
        Me.Controls.Add(Me.butAwayJ)
        Me.Controls.Add(Me.butHomeJ)
        Me.Controls.Add(Me.imgAltJ)
        Me.Controls.Add(Me.imgAwayJ)
        Me.Controls.Add(Me.imgHomeJ)
        Me.Controls.Add(Me.txtSecondaryColor)
        Me.Controls.Add(Me.txtPrimaryColor)
        Me.Controls.Add(Me.txtCourtPic)
        Me.Controls.Add(Me.txtLogo)
        Me.Controls.Add(Me.labTourn3)
        Me.Controls.Add(Me.labTourn2)
        Me.Controls.Add(Me.labTourn1)
        Me.Controls.Add(Me.labTourn0)
        Me.Controls.Add(Me.labSecondTournChamps)
        Me.Controls.Add(Me.labSecondTournAppear)
        Me.Controls.Add(Me.labMainTournChamps)
        Me.Controls.Add(Me.labFinalFours)
        Me.Controls.Add(Me.labSweetSixteens)
        Me.Controls.Add(Me.labMainTournAppear)
        Me.Controls.Add(Me.labConfChamps)
        Me.Controls.Add(Me.labRecord)
        Me.Controls.Add(Me.labGoals4)
        Me.Controls.Add(Me.labGoals3)
        Me.Controls.Add(Me.labGoals2)
        Me.Controls.Add(Me.labGoals1)
        Me.Controls.Add(Me.labGoals0)
        Me.Controls.Add(Me.labCurrentBudget)
        Me.Controls.Add(Me.labRecruitingCosts)
        Me.Controls.Add(Me.labCoachCosts)
        Me.Controls.Add(Me.labOrigBudget)
        Me.Controls.Add(Me.labSAT)
        Me.Controls.Add(Me.labConference)
        Me.Controls.Add(Me.labAcademics)
        Me.Controls.Add(Me.labFacilities)
        Me.Controls.Add(Me.labPrestige)
        Me.Controls.Add(Me.imgStarP)
        Me.Controls.Add(Me.labConfPrestige)
        Me.Controls.Add(Me.imgStarCP)
        Me.Controls.Add(Me.labProbation)
        Me.Controls.Add(Me.txtCapacity)
        Me.Controls.Add(Me.txtArena)
        Me.Controls.Add(Me.cmbState)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.txtSchoolMascot)
        Me.Controls.Add(Me.txtAbbrev)
        Me.Controls.Add(Me.txtSchoolName)
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.fraChamps)
        Me.Controls.Add(Me.labTourn4)
        Me.Controls.Add(Me.labThirdTournChamps)
        Me.Controls.Add(Me.labThirdTournAppear)
        Me.Controls.Add(Me.butTrophyCase)
        Me.Controls.Add(Me.butChamps)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.picGenInfo)
        Me.Controls.Add(Me.picHistInfo)
        Me.Controls.Add(Me.picBudgetGoals)
        Me.Controls.Add(Me.picOptions)
        Me.Name = "frmTeamInfo"
        CType(Me.imgShadow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAltJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeJ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStarP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStarCP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGenInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picHistInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBudgetGoals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butTrophyCase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butChamps, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraChamps.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
