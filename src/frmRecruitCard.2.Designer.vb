Partial Class frmRecruitCard
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecruitCard))
        Me.labVisitLeft = New System.Windows.Forms.Label()
        Me.labHostLeft = New System.Windows.Forms.Label()
        Me.labLiveLeft = New System.Windows.Forms.Label()
        Me.labTapeLeft = New System.Windows.Forms.Label()
        Me.cmbPitch = New System.Windows.Forms.ComboBox()
        Me.labVisitCost = New System.Windows.Forms.Label()
        Me.labHostCost = New System.Windows.Forms.Label()
        Me.labLiveCost = New System.Windows.Forms.Label()
        Me.labTapeCost = New System.Windows.Forms.Label()
        Me.labCallCost = New System.Windows.Forms.Label()
        Me.labBudget = New System.Windows.Forms.Label()
        Me.labScholarshipsAvail = New System.Windows.Forms.Label()
        Me.imgPitch11 = New System.Windows.Forms.PictureBox()
        Me.imgPitch10 = New System.Windows.Forms.PictureBox()
        Me.imgPitch9 = New System.Windows.Forms.PictureBox()
        Me.imgPitch8 = New System.Windows.Forms.PictureBox()
        Me.imgPitch7 = New System.Windows.Forms.PictureBox()
        Me.imgPitch6 = New System.Windows.Forms.PictureBox()
        Me.imgParentWealth = New System.Windows.Forms.PictureBox()
        Me.imgPARInterest = New System.Windows.Forms.PictureBox()
        Me.labParentsSchools = New System.Windows.Forms.Label()
        Me.labNumParents = New System.Windows.Forms.Label()
        Me.labSchool9 = New System.Windows.Forms.Label()
        Me.labSchool8 = New System.Windows.Forms.Label()
        Me.labSchool7 = New System.Windows.Forms.Label()
        Me.labSchool6 = New System.Windows.Forms.Label()
        Me.labSchool5 = New System.Windows.Forms.Label()
        Me.labSchool4 = New System.Windows.Forms.Label()
        Me.labSchool3 = New System.Windows.Forms.Label()
        Me.labSchool2 = New System.Windows.Forms.Label()
        Me.labSchool1 = New System.Windows.Forms.Label()
        Me.labSchool0 = New System.Windows.Forms.Label()
        Me.labRanking7 = New System.Windows.Forms.Label()
        Me.labRanking6 = New System.Windows.Forms.Label()
        Me.labRanking5 = New System.Windows.Forms.Label()
        Me.labRanking4 = New System.Windows.Forms.Label()
        Me.labRanking3 = New System.Windows.Forms.Label()
        Me.labRanking2 = New System.Windows.Forms.Label()
        Me.labRanking1 = New System.Windows.Forms.Label()
        Me.labRanking0 = New System.Windows.Forms.Label()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.imgPitch5 = New System.Windows.Forms.PictureBox()
        Me.imgPitch4 = New System.Windows.Forms.PictureBox()
        Me.imgPitch3 = New System.Windows.Forms.PictureBox()
        Me.imgPitch2 = New System.Windows.Forms.PictureBox()
        Me.imgPitch1 = New System.Windows.Forms.PictureBox()
        Me.imgPitch0 = New System.Windows.Forms.PictureBox()
        Me.labRating11 = New System.Windows.Forms.Label()
        Me.labRating10 = New System.Windows.Forms.Label()
        Me.labRating9 = New System.Windows.Forms.Label()
        Me.labRating8 = New System.Windows.Forms.Label()
        Me.labRating7 = New System.Windows.Forms.Label()
        Me.labRating6 = New System.Windows.Forms.Label()
        Me.labRating5 = New System.Windows.Forms.Label()
        Me.labRating4 = New System.Windows.Forms.Label()
        Me.labRating3 = New System.Windows.Forms.Label()
        Me.labRating2 = New System.Windows.Forms.Label()
        Me.labRating1 = New System.Windows.Forms.Label()
        Me.labRating0 = New System.Windows.Forms.Label()
        Me.labOffered = New System.Windows.Forms.Label()
        Me.labVisited = New System.Windows.Forms.Label()
        Me.labInterested = New System.Windows.Forms.Label()
        Me.labBPG = New System.Windows.Forms.Label()
        Me.labSPG = New System.Windows.Forms.Label()
        Me.labRPG = New System.Windows.Forms.Label()
        Me.labAPG = New System.Windows.Forms.Label()
        Me.labPPG = New System.Windows.Forms.Label()
        Me.labStatus = New System.Windows.Forms.Label()
        Me.labGPA = New System.Windows.Forms.Label()
        Me.labHighSchool = New System.Windows.Forms.Label()
        Me.labHometown = New System.Windows.Forms.Label()
        Me.labExp = New System.Windows.Forms.Label()
        Me.labAge = New System.Windows.Forms.Label()
        Me.labWeight = New System.Windows.Forms.Label()
        Me.labHeight = New System.Windows.Forms.Label()
        Me.imgPlayer = New System.Windows.Forms.PictureBox()
        Me.labPlayerName = New System.Windows.Forms.Label()
        Me.labPosNum = New System.Windows.Forms.Label()
        Me.txtPID = New System.Windows.Forms.TextBox()
        Me.AnswerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.fraCall = New System.Windows.Forms.Panel()
        Me.labCallerResponse = New System.Windows.Forms.Label()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.butResponse5 = New System.Windows.Forms.Button()
        Me.butResponse4 = New System.Windows.Forms.Button()
        Me.butResponse3 = New System.Windows.Forms.Button()
        Me.butResponse2 = New System.Windows.Forms.Button()
        Me.butResponse1 = New System.Windows.Forms.Button()
        Me.butResponse0 = New System.Windows.Forms.Button()
        Me.labResponse5 = New System.Windows.Forms.Label()
        Me.labResponse4 = New System.Windows.Forms.Label()
        Me.labResponse3 = New System.Windows.Forms.Label()
        Me.labResponse2 = New System.Windows.Forms.Label()
        Me.labResponse1 = New System.Windows.Forms.Label()
        Me.labResponse0 = New System.Windows.Forms.Label()
        Me.cmbSubject = New System.Windows.Forms.ComboBox()
        Me.imgCaller = New System.Windows.Forms.PictureBox()
        Me.imgTimeLeft1 = New System.Windows.Forms.PictureBox()
        Me.labCaller = New System.Windows.Forms.Label()
        Me.butCloseCall = New System.Windows.Forms.Button()
        Me.butPrev = New System.Windows.Forms.Button()
        Me.butNext = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.imgHeaderT = New System.Windows.Forms.PictureBox()
        Me.imgHeaderL = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CallImages = New System.Windows.Forms.ImageList(Me.components)
        Me.butDial = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.imgTimeLeft0 = New System.Windows.Forms.PictureBox()
        Me.butAddCall_Sel = New System.Windows.Forms.Button()
        Me.butAddWatch_Sel = New System.Windows.Forms.Button()
        Me.butAddBoth_Sel = New System.Windows.Forms.Button()
        Me.butOfferScholarship_Sel = New System.Windows.Forms.Button()
        Me.butRemoveScholarship_Sel = New System.Windows.Forms.Button()
        Me.butRemoveBoth_Sel = New System.Windows.Forms.Button()
        Me.butRemoveWatch_Sel = New System.Windows.Forms.Button()
        Me.butRemoveCall_Sel = New System.Windows.Forms.Button()
        Me.butGameTape_Sel = New System.Windows.Forms.Button()
        Me.butLiveGame_Sel = New System.Windows.Forms.Button()
        Me.butHost_Sel = New System.Windows.Forms.Button()
        Me.butVisit_Sel = New System.Windows.Forms.Button()
        Me.butGameTape = New System.Windows.Forms.Button()
        Me.butLiveGame = New System.Windows.Forms.Button()
        Me.butHost = New System.Windows.Forms.Button()
        Me.butVisit = New System.Windows.Forms.Button()
        Me.butRemoveScholarship = New System.Windows.Forms.Button()
        Me.butRemoveBoth = New System.Windows.Forms.Button()
        Me.butRemoveWatch = New System.Windows.Forms.Button()
        Me.butRemoveCall = New System.Windows.Forms.Button()
        Me.butOfferScholarship = New System.Windows.Forms.Button()
        Me.butAddBoth = New System.Windows.Forms.Button()
        Me.butAddWatch = New System.Windows.Forms.Button()
        Me.butAddCall = New System.Windows.Forms.Button()
        Me.labTeam = New System.Windows.Forms.Label()
        CType(Me.imgPitch11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgParentWealth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPARInterest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPitch0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCall.SuspendLayout()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCaller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTimeLeft1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeaderT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeaderL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butDial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTimeLeft0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'labVisitLeft
        Me.labVisitLeft.AutoSize = True
        Me.labVisitLeft.BackColor = System.Drawing.Color.Transparent
        Me.labVisitLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVisitLeft.Location = New System.Drawing.Point(798, 492)
        Me.labVisitLeft.Name = "labVisitLeft"
        Me.labVisitLeft.Size = New System.Drawing.Size(15, 14)
        Me.labVisitLeft.TabIndex = 708
        Me.labVisitLeft.Text = "A"
        'labHostLeft
        Me.labHostLeft.AutoSize = True
        Me.labHostLeft.BackColor = System.Drawing.Color.Transparent
        Me.labHostLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHostLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHostLeft.Location = New System.Drawing.Point(864, 492)
        Me.labHostLeft.Name = "labHostLeft"
        Me.labHostLeft.Size = New System.Drawing.Size(15, 14)
        Me.labHostLeft.TabIndex = 707
        Me.labHostLeft.Text = "A"
        'labLiveLeft
        Me.labLiveLeft.AutoSize = True
        Me.labLiveLeft.BackColor = System.Drawing.Color.Transparent
        Me.labLiveLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLiveLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLiveLeft.Location = New System.Drawing.Point(919, 492)
        Me.labLiveLeft.Name = "labLiveLeft"
        Me.labLiveLeft.Size = New System.Drawing.Size(15, 14)
        Me.labLiveLeft.TabIndex = 706
        Me.labLiveLeft.Text = "A"
        'labTapeLeft
        Me.labTapeLeft.AutoSize = True
        Me.labTapeLeft.BackColor = System.Drawing.Color.Transparent
        Me.labTapeLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTapeLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTapeLeft.Location = New System.Drawing.Point(986, 492)
        Me.labTapeLeft.Name = "labTapeLeft"
        Me.labTapeLeft.Size = New System.Drawing.Size(15, 14)
        Me.labTapeLeft.TabIndex = 705
        Me.labTapeLeft.Text = "A"
        'cmbPitch
        Me.cmbPitch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPitch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPitch.FormattingEnabled = True
        Me.cmbPitch.Location = New System.Drawing.Point(872, 536)
        Me.cmbPitch.Name = "cmbPitch"
        Me.cmbPitch.Size = New System.Drawing.Size(113, 22)
        Me.cmbPitch.TabIndex = 704
        'labVisitCost
        Me.labVisitCost.BackColor = System.Drawing.Color.Transparent
        Me.labVisitCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVisitCost.Location = New System.Drawing.Point(757, 522)
        Me.labVisitCost.Name = "labVisitCost"
        Me.labVisitCost.Size = New System.Drawing.Size(45, 14)
        Me.labVisitCost.TabIndex = 703
        Me.labVisitCost.Text = "$0"
        Me.labVisitCost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labHostCost
        Me.labHostCost.BackColor = System.Drawing.Color.Transparent
        Me.labHostCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHostCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHostCost.Location = New System.Drawing.Point(820, 522)
        Me.labHostCost.Name = "labHostCost"
        Me.labHostCost.Size = New System.Drawing.Size(45, 14)
        Me.labHostCost.TabIndex = 702
        Me.labHostCost.Text = "$0"
        Me.labHostCost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labLiveCost
        Me.labLiveCost.BackColor = System.Drawing.Color.Transparent
        Me.labLiveCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLiveCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLiveCost.Location = New System.Drawing.Point(883, 522)
        Me.labLiveCost.Name = "labLiveCost"
        Me.labLiveCost.Size = New System.Drawing.Size(45, 14)
        Me.labLiveCost.TabIndex = 701
        Me.labLiveCost.Text = "$0"
        Me.labLiveCost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labTapeCost
        Me.labTapeCost.BackColor = System.Drawing.Color.Transparent
        Me.labTapeCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTapeCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTapeCost.Location = New System.Drawing.Point(946, 522)
        Me.labTapeCost.Name = "labTapeCost"
        Me.labTapeCost.Size = New System.Drawing.Size(45, 14)
        Me.labTapeCost.TabIndex = 700
        Me.labTapeCost.Text = "0"
        Me.labTapeCost.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labCallCost
        Me.labCallCost.AutoSize = True
        Me.labCallCost.BackColor = System.Drawing.Color.Transparent
        Me.labCallCost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCallCost.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCallCost.Location = New System.Drawing.Point(983, 338)
        Me.labCallCost.Name = "labCallCost"
        Me.labCallCost.Size = New System.Drawing.Size(13, 14)
        Me.labCallCost.TabIndex = 699
        Me.labCallCost.Text = "5"
        'labBudget
        Me.labBudget.AutoSize = True
        Me.labBudget.BackColor = System.Drawing.Color.Transparent
        Me.labBudget.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBudget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBudget.Location = New System.Drawing.Point(818, 338)
        Me.labBudget.Name = "labBudget"
        Me.labBudget.Size = New System.Drawing.Size(61, 14)
        Me.labBudget.TabIndex = 697
        Me.labBudget.Text = "$1,000,000"
        'labScholarshipsAvail
        Me.labScholarshipsAvail.AutoSize = True
        Me.labScholarshipsAvail.BackColor = System.Drawing.Color.Transparent
        Me.labScholarshipsAvail.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScholarshipsAvail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScholarshipsAvail.Location = New System.Drawing.Point(986, 381)
        Me.labScholarshipsAvail.Name = "labScholarshipsAvail"
        Me.labScholarshipsAvail.Size = New System.Drawing.Size(15, 14)
        Me.labScholarshipsAvail.TabIndex = 696
        Me.labScholarshipsAvail.Text = "A"
        'imgPitch11
        Me.imgPitch11.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch11.BackgroundImage = CType(resources.GetObject("imgPitch11.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch11.Location = New System.Drawing.Point(583, 533)
        Me.imgPitch11.Name = "imgPitch11"
        Me.imgPitch11.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch11.TabIndex = 695
        Me.imgPitch11.TabStop = False
        'imgPitch10
        Me.imgPitch10.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch10.BackgroundImage = CType(resources.GetObject("imgPitch10.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch10.Location = New System.Drawing.Point(583, 514)
        Me.imgPitch10.Name = "imgPitch10"
        Me.imgPitch10.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch10.TabIndex = 694
        Me.imgPitch10.TabStop = False
        'imgPitch9
        Me.imgPitch9.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch9.BackgroundImage = CType(resources.GetObject("imgPitch9.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch9.Location = New System.Drawing.Point(583, 495)
        Me.imgPitch9.Name = "imgPitch9"
        Me.imgPitch9.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch9.TabIndex = 693
        Me.imgPitch9.TabStop = False
        'imgPitch8
        Me.imgPitch8.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch8.BackgroundImage = CType(resources.GetObject("imgPitch8.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch8.Location = New System.Drawing.Point(583, 477)
        Me.imgPitch8.Name = "imgPitch8"
        Me.imgPitch8.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch8.TabIndex = 692
        Me.imgPitch8.TabStop = False
        'imgPitch7
        Me.imgPitch7.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch7.BackgroundImage = CType(resources.GetObject("imgPitch7.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch7.Location = New System.Drawing.Point(583, 458)
        Me.imgPitch7.Name = "imgPitch7"
        Me.imgPitch7.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch7.TabIndex = 691
        Me.imgPitch7.TabStop = False
        'imgPitch6
        Me.imgPitch6.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch6.BackgroundImage = CType(resources.GetObject("imgPitch6.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch6.Location = New System.Drawing.Point(583, 439)
        Me.imgPitch6.Name = "imgPitch6"
        Me.imgPitch6.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch6.TabIndex = 690
        Me.imgPitch6.TabStop = False
        'imgParentWealth
        Me.imgParentWealth.BackColor = System.Drawing.Color.Transparent
        Me.imgParentWealth.BackgroundImage = CType(resources.GetObject("imgParentWealth.BackgroundImage"), System.Drawing.Image)
        Me.imgParentWealth.Location = New System.Drawing.Point(583, 420)
        Me.imgParentWealth.Name = "imgParentWealth"
        Me.imgParentWealth.Size = New System.Drawing.Size(75, 7)
        Me.imgParentWealth.TabIndex = 689
        Me.imgParentWealth.TabStop = False
        'imgPARInterest
        Me.imgPARInterest.BackColor = System.Drawing.Color.Transparent
        Me.imgPARInterest.BackgroundImage = CType(resources.GetObject("imgPARInterest.BackgroundImage"), System.Drawing.Image)
        Me.imgPARInterest.Location = New System.Drawing.Point(583, 347)
        Me.imgPARInterest.Name = "imgPARInterest"
        Me.imgPARInterest.Size = New System.Drawing.Size(75, 7)
        Me.imgPARInterest.TabIndex = 688
        Me.imgPARInterest.TabStop = False
        'labParentsSchools
        Me.labParentsSchools.AutoSize = True
        Me.labParentsSchools.BackColor = System.Drawing.Color.Transparent
        Me.labParentsSchools.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labParentsSchools.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labParentsSchools.Location = New System.Drawing.Point(553, 400)
        Me.labParentsSchools.Name = "labParentsSchools"
        Me.labParentsSchools.Size = New System.Drawing.Size(15, 14)
        Me.labParentsSchools.TabIndex = 687
        Me.labParentsSchools.Text = "A"
        'labNumParents
        Me.labNumParents.AutoSize = True
        Me.labNumParents.BackColor = System.Drawing.Color.Transparent
        Me.labNumParents.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNumParents.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labNumParents.Location = New System.Drawing.Point(553, 381)
        Me.labNumParents.Name = "labNumParents"
        Me.labNumParents.Size = New System.Drawing.Size(15, 14)
        Me.labNumParents.TabIndex = 686
        Me.labNumParents.Text = "A"
        'labSchool9
        Me.labSchool9.AutoSize = True
        Me.labSchool9.BackColor = System.Drawing.Color.Transparent
        Me.labSchool9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool9.Location = New System.Drawing.Point(233, 530)
        Me.labSchool9.Name = "labSchool9"
        Me.labSchool9.Size = New System.Drawing.Size(44, 14)
        Me.labSchool9.TabIndex = 685
        Me.labSchool9.Text = "School"
        'labSchool8
        Me.labSchool8.AutoSize = True
        Me.labSchool8.BackColor = System.Drawing.Color.Transparent
        Me.labSchool8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool8.Location = New System.Drawing.Point(233, 511)
        Me.labSchool8.Name = "labSchool8"
        Me.labSchool8.Size = New System.Drawing.Size(44, 14)
        Me.labSchool8.TabIndex = 684
        Me.labSchool8.Text = "School"
        'labSchool7
        Me.labSchool7.AutoSize = True
        Me.labSchool7.BackColor = System.Drawing.Color.Transparent
        Me.labSchool7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool7.Location = New System.Drawing.Point(233, 492)
        Me.labSchool7.Name = "labSchool7"
        Me.labSchool7.Size = New System.Drawing.Size(44, 14)
        Me.labSchool7.TabIndex = 683
        Me.labSchool7.Text = "School"
        'labSchool6
        Me.labSchool6.AutoSize = True
        Me.labSchool6.BackColor = System.Drawing.Color.Transparent
        Me.labSchool6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool6.Location = New System.Drawing.Point(233, 473)
        Me.labSchool6.Name = "labSchool6"
        Me.labSchool6.Size = New System.Drawing.Size(44, 14)
        Me.labSchool6.TabIndex = 682
        Me.labSchool6.Text = "School"
        'labSchool5
        Me.labSchool5.AutoSize = True
        Me.labSchool5.BackColor = System.Drawing.Color.Transparent
        Me.labSchool5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool5.Location = New System.Drawing.Point(233, 454)
        Me.labSchool5.Name = "labSchool5"
        Me.labSchool5.Size = New System.Drawing.Size(44, 14)
        Me.labSchool5.TabIndex = 681
        Me.labSchool5.Text = "School"
        'labSchool4
        Me.labSchool4.AutoSize = True
        Me.labSchool4.BackColor = System.Drawing.Color.Transparent
        Me.labSchool4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool4.Location = New System.Drawing.Point(41, 530)
        Me.labSchool4.Name = "labSchool4"
        Me.labSchool4.Size = New System.Drawing.Size(44, 14)
        Me.labSchool4.TabIndex = 680
        Me.labSchool4.Text = "School"
        'labSchool3
        Me.labSchool3.AutoSize = True
        Me.labSchool3.BackColor = System.Drawing.Color.Transparent
        Me.labSchool3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool3.Location = New System.Drawing.Point(41, 511)
        Me.labSchool3.Name = "labSchool3"
        Me.labSchool3.Size = New System.Drawing.Size(44, 14)
        Me.labSchool3.TabIndex = 679
        Me.labSchool3.Text = "School"
        'labSchool2
        Me.labSchool2.AutoSize = True
        Me.labSchool2.BackColor = System.Drawing.Color.Transparent
        Me.labSchool2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool2.Location = New System.Drawing.Point(41, 492)
        Me.labSchool2.Name = "labSchool2"
        Me.labSchool2.Size = New System.Drawing.Size(44, 14)
        Me.labSchool2.TabIndex = 678
        Me.labSchool2.Text = "School"
        'labSchool1
        Me.labSchool1.AutoSize = True
        Me.labSchool1.BackColor = System.Drawing.Color.Transparent
        Me.labSchool1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool1.Location = New System.Drawing.Point(41, 473)
        Me.labSchool1.Name = "labSchool1"
        Me.labSchool1.Size = New System.Drawing.Size(44, 14)
        Me.labSchool1.TabIndex = 677
        Me.labSchool1.Text = "School"
        'labSchool0
        Me.labSchool0.AutoSize = True
        Me.labSchool0.BackColor = System.Drawing.Color.Transparent
        Me.labSchool0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchool0.Location = New System.Drawing.Point(41, 454)
        Me.labSchool0.Name = "labSchool0"
        Me.labSchool0.Size = New System.Drawing.Size(44, 14)
        Me.labSchool0.TabIndex = 676
        Me.labSchool0.Text = "School"
        'labRanking7
        Me.labRanking7.AutoSize = True
        Me.labRanking7.BackColor = System.Drawing.Color.Transparent
        Me.labRanking7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking7.Location = New System.Drawing.Point(335, 414)
        Me.labRanking7.Name = "labRanking7"
        Me.labRanking7.Size = New System.Drawing.Size(58, 14)
        Me.labRanking7.TabIndex = 675
        Me.labRanking7.Text = "736 / 1245"
        'labRanking6
        Me.labRanking6.AutoSize = True
        Me.labRanking6.BackColor = System.Drawing.Color.Transparent
        Me.labRanking6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking6.Location = New System.Drawing.Point(335, 395)
        Me.labRanking6.Name = "labRanking6"
        Me.labRanking6.Size = New System.Drawing.Size(58, 14)
        Me.labRanking6.TabIndex = 674
        Me.labRanking6.Text = "736 / 1245"
        'labRanking5
        Me.labRanking5.AutoSize = True
        Me.labRanking5.BackColor = System.Drawing.Color.Transparent
        Me.labRanking5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking5.Location = New System.Drawing.Point(335, 377)
        Me.labRanking5.Name = "labRanking5"
        Me.labRanking5.Size = New System.Drawing.Size(58, 14)
        Me.labRanking5.TabIndex = 673
        Me.labRanking5.Text = "736 / 1245"
        'labRanking4
        Me.labRanking4.AutoSize = True
        Me.labRanking4.BackColor = System.Drawing.Color.Transparent
        Me.labRanking4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking4.Location = New System.Drawing.Point(335, 358)
        Me.labRanking4.Name = "labRanking4"
        Me.labRanking4.Size = New System.Drawing.Size(58, 14)
        Me.labRanking4.TabIndex = 672
        Me.labRanking4.Text = "736 / 1245"
        'labRanking3
        Me.labRanking3.AutoSize = True
        Me.labRanking3.BackColor = System.Drawing.Color.Transparent
        Me.labRanking3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking3.Location = New System.Drawing.Point(156, 414)
        Me.labRanking3.Name = "labRanking3"
        Me.labRanking3.Size = New System.Drawing.Size(58, 14)
        Me.labRanking3.TabIndex = 671
        Me.labRanking3.Text = "736 / 1245"
        'labRanking2
        Me.labRanking2.AutoSize = True
        Me.labRanking2.BackColor = System.Drawing.Color.Transparent
        Me.labRanking2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking2.Location = New System.Drawing.Point(156, 395)
        Me.labRanking2.Name = "labRanking2"
        Me.labRanking2.Size = New System.Drawing.Size(58, 14)
        Me.labRanking2.TabIndex = 670
        Me.labRanking2.Text = "736 / 1245"
        'labRanking1
        Me.labRanking1.AutoSize = True
        Me.labRanking1.BackColor = System.Drawing.Color.Transparent
        Me.labRanking1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking1.Location = New System.Drawing.Point(156, 377)
        Me.labRanking1.Name = "labRanking1"
        Me.labRanking1.Size = New System.Drawing.Size(58, 14)
        Me.labRanking1.TabIndex = 669
        Me.labRanking1.Text = "736 / 1245"
        'labRanking0
        Me.labRanking0.AutoSize = True
        Me.labRanking0.BackColor = System.Drawing.Color.Transparent
        Me.labRanking0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRanking0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRanking0.Location = New System.Drawing.Point(156, 358)
        Me.labRanking0.Name = "labRanking0"
        Me.labRanking0.Size = New System.Drawing.Size(58, 14)
        Me.labRanking0.TabIndex = 668
        Me.labRanking0.Text = "736 / 1245"
        'txtNotes
        Me.txtNotes.BackColor = System.Drawing.Color.Black
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.White
        Me.txtNotes.Location = New System.Drawing.Point(659, 192)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(340, 110)
        Me.txtNotes.TabIndex = 667
        'imgPitch5
        Me.imgPitch5.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch5.BackgroundImage = CType(resources.GetObject("imgPitch5.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch5.Location = New System.Drawing.Point(502, 292)
        Me.imgPitch5.Name = "imgPitch5"
        Me.imgPitch5.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch5.TabIndex = 666
        Me.imgPitch5.TabStop = False
        'imgPitch4
        Me.imgPitch4.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch4.BackgroundImage = CType(resources.GetObject("imgPitch4.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch4.Location = New System.Drawing.Point(502, 273)
        Me.imgPitch4.Name = "imgPitch4"
        Me.imgPitch4.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch4.TabIndex = 665
        Me.imgPitch4.TabStop = False
        'imgPitch3
        Me.imgPitch3.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch3.BackgroundImage = CType(resources.GetObject("imgPitch3.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch3.Location = New System.Drawing.Point(502, 254)
        Me.imgPitch3.Name = "imgPitch3"
        Me.imgPitch3.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch3.TabIndex = 664
        Me.imgPitch3.TabStop = False
        'imgPitch2
        Me.imgPitch2.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch2.BackgroundImage = CType(resources.GetObject("imgPitch2.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch2.Location = New System.Drawing.Point(502, 236)
        Me.imgPitch2.Name = "imgPitch2"
        Me.imgPitch2.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch2.TabIndex = 663
        Me.imgPitch2.TabStop = False
        'imgPitch1
        Me.imgPitch1.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch1.BackgroundImage = CType(resources.GetObject("imgPitch1.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch1.Location = New System.Drawing.Point(502, 217)
        Me.imgPitch1.Name = "imgPitch1"
        Me.imgPitch1.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch1.TabIndex = 662
        Me.imgPitch1.TabStop = False
        'imgPitch0
        Me.imgPitch0.BackColor = System.Drawing.Color.Transparent
        Me.imgPitch0.BackgroundImage = CType(resources.GetObject("imgPitch0.BackgroundImage"), System.Drawing.Image)
        Me.imgPitch0.Location = New System.Drawing.Point(502, 198)
        Me.imgPitch0.Name = "imgPitch0"
        Me.imgPitch0.Size = New System.Drawing.Size(75, 7)
        Me.imgPitch0.TabIndex = 661
        Me.imgPitch0.TabStop = False
        'labRating11
        Me.labRating11.AutoSize = True
        Me.labRating11.BackColor = System.Drawing.Color.Transparent
        Me.labRating11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating11.Location = New System.Drawing.Point(288, 285)
        Me.labRating11.Name = "labRating11"
        Me.labRating11.Size = New System.Drawing.Size(15, 14)
        Me.labRating11.TabIndex = 660
        Me.labRating11.Text = "A"
        'labRating10
        Me.labRating10.AutoSize = True
        Me.labRating10.BackColor = System.Drawing.Color.Transparent
        Me.labRating10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating10.Location = New System.Drawing.Point(288, 267)
        Me.labRating10.Name = "labRating10"
        Me.labRating10.Size = New System.Drawing.Size(15, 14)
        Me.labRating10.TabIndex = 659
        Me.labRating10.Text = "A"
        'labRating9
        Me.labRating9.AutoSize = True
        Me.labRating9.BackColor = System.Drawing.Color.Transparent
        Me.labRating9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating9.Location = New System.Drawing.Point(288, 248)
        Me.labRating9.Name = "labRating9"
        Me.labRating9.Size = New System.Drawing.Size(15, 14)
        Me.labRating9.TabIndex = 658
        Me.labRating9.Text = "A"
        'labRating8
        Me.labRating8.AutoSize = True
        Me.labRating8.BackColor = System.Drawing.Color.Transparent
        Me.labRating8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating8.Location = New System.Drawing.Point(288, 230)
        Me.labRating8.Name = "labRating8"
        Me.labRating8.Size = New System.Drawing.Size(15, 14)
        Me.labRating8.TabIndex = 657
        Me.labRating8.Text = "A"
        'labRating7
        Me.labRating7.AutoSize = True
        Me.labRating7.BackColor = System.Drawing.Color.Transparent
        Me.labRating7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating7.Location = New System.Drawing.Point(288, 211)
        Me.labRating7.Name = "labRating7"
        Me.labRating7.Size = New System.Drawing.Size(15, 14)
        Me.labRating7.TabIndex = 656
        Me.labRating7.Text = "A"
        'labRating6
        Me.labRating6.AutoSize = True
        Me.labRating6.BackColor = System.Drawing.Color.Transparent
        Me.labRating6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating6.Location = New System.Drawing.Point(288, 193)
        Me.labRating6.Name = "labRating6"
        Me.labRating6.Size = New System.Drawing.Size(15, 14)
        Me.labRating6.TabIndex = 655
        Me.labRating6.Text = "A"
        'labRating5
        Me.labRating5.AutoSize = True
        Me.labRating5.BackColor = System.Drawing.Color.Transparent
        Me.labRating5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating5.Location = New System.Drawing.Point(112, 285)
        Me.labRating5.Name = "labRating5"
        Me.labRating5.Size = New System.Drawing.Size(15, 14)
        Me.labRating5.TabIndex = 654
        Me.labRating5.Text = "A"
        'labRating4
        Me.labRating4.AutoSize = True
        Me.labRating4.BackColor = System.Drawing.Color.Transparent
        Me.labRating4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating4.Location = New System.Drawing.Point(112, 267)
        Me.labRating4.Name = "labRating4"
        Me.labRating4.Size = New System.Drawing.Size(15, 14)
        Me.labRating4.TabIndex = 653
        Me.labRating4.Text = "A"
        'labRating3
        Me.labRating3.AutoSize = True
        Me.labRating3.BackColor = System.Drawing.Color.Transparent
        Me.labRating3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating3.Location = New System.Drawing.Point(112, 248)
        Me.labRating3.Name = "labRating3"
        Me.labRating3.Size = New System.Drawing.Size(15, 14)
        Me.labRating3.TabIndex = 652
        Me.labRating3.Text = "A"
        'labRating2
        Me.labRating2.AutoSize = True
        Me.labRating2.BackColor = System.Drawing.Color.Transparent
        Me.labRating2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating2.Location = New System.Drawing.Point(112, 230)
        Me.labRating2.Name = "labRating2"
        Me.labRating2.Size = New System.Drawing.Size(15, 14)
        Me.labRating2.TabIndex = 651
        Me.labRating2.Text = "A"
        'labRating1
        Me.labRating1.AutoSize = True
        Me.labRating1.BackColor = System.Drawing.Color.Transparent
        Me.labRating1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating1.Location = New System.Drawing.Point(112, 211)
        Me.labRating1.Name = "labRating1"
        Me.labRating1.Size = New System.Drawing.Size(15, 14)
        Me.labRating1.TabIndex = 650
        Me.labRating1.Text = "A"
        'labRating0
        Me.labRating0.AutoSize = True
        Me.labRating0.BackColor = System.Drawing.Color.Transparent
        Me.labRating0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRating0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRating0.Location = New System.Drawing.Point(112, 193)
        Me.labRating0.Name = "labRating0"
        Me.labRating0.Size = New System.Drawing.Size(15, 14)
        Me.labRating0.TabIndex = 649
        Me.labRating0.Text = "A"
        'labOffered
        Me.labOffered.AutoSize = True
        Me.labOffered.BackColor = System.Drawing.Color.Transparent
        Me.labOffered.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffered.ForeColor = System.Drawing.Color.White
        Me.labOffered.Location = New System.Drawing.Point(607, 126)
        Me.labOffered.Name = "labOffered"
        Me.labOffered.Size = New System.Drawing.Size(28, 14)
        Me.labOffered.TabIndex = 648
        Me.labOffered.Text = "Yes"
        'labVisited
        Me.labVisited.AutoSize = True
        Me.labVisited.BackColor = System.Drawing.Color.Transparent
        Me.labVisited.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisited.ForeColor = System.Drawing.Color.White
        Me.labVisited.Location = New System.Drawing.Point(607, 105)
        Me.labVisited.Name = "labVisited"
        Me.labVisited.Size = New System.Drawing.Size(28, 14)
        Me.labVisited.TabIndex = 647
        Me.labVisited.Text = "Yes"
        'labInterested
        Me.labInterested.AutoSize = True
        Me.labInterested.BackColor = System.Drawing.Color.Transparent
        Me.labInterested.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInterested.ForeColor = System.Drawing.Color.White
        Me.labInterested.Location = New System.Drawing.Point(607, 85)
        Me.labInterested.Name = "labInterested"
        Me.labInterested.Size = New System.Drawing.Size(28, 14)
        Me.labInterested.TabIndex = 646
        Me.labInterested.Text = "Yes"
        'labBPG
        Me.labBPG.BackColor = System.Drawing.Color.Transparent
        Me.labBPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG.Location = New System.Drawing.Point(951, 128)
        Me.labBPG.Name = "labBPG"
        Me.labBPG.Size = New System.Drawing.Size(52, 24)
        Me.labBPG.TabIndex = 645
        Me.labBPG.Text = "2.0"
        Me.labBPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labSPG
        Me.labSPG.BackColor = System.Drawing.Color.Transparent
        Me.labSPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG.Location = New System.Drawing.Point(878, 128)
        Me.labSPG.Name = "labSPG"
        Me.labSPG.Size = New System.Drawing.Size(52, 24)
        Me.labSPG.TabIndex = 644
        Me.labSPG.Text = "25.0"
        Me.labSPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labRPG
        Me.labRPG.BackColor = System.Drawing.Color.Transparent
        Me.labRPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG.Location = New System.Drawing.Point(803, 128)
        Me.labRPG.Name = "labRPG"
        Me.labRPG.Size = New System.Drawing.Size(52, 24)
        Me.labRPG.TabIndex = 643
        Me.labRPG.Text = "25.0"
        Me.labRPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labAPG
        Me.labAPG.BackColor = System.Drawing.Color.Transparent
        Me.labAPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG.Location = New System.Drawing.Point(730, 128)
        Me.labAPG.Name = "labAPG"
        Me.labAPG.Size = New System.Drawing.Size(52, 24)
        Me.labAPG.TabIndex = 642
        Me.labAPG.Text = "25.0"
        Me.labAPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labPPG
        Me.labPPG.BackColor = System.Drawing.Color.Transparent
        Me.labPPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG.Location = New System.Drawing.Point(655, 128)
        Me.labPPG.Name = "labPPG"
        Me.labPPG.Size = New System.Drawing.Size(52, 24)
        Me.labPPG.TabIndex = 641
        Me.labPPG.Text = "25.0"
        Me.labPPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labStatus
        Me.labStatus.AutoSize = True
        Me.labStatus.BackColor = System.Drawing.Color.Transparent
        Me.labStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatus.ForeColor = System.Drawing.Color.White
        Me.labStatus.Location = New System.Drawing.Point(317, 147)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(22, 14)
        Me.labStatus.TabIndex = 640
        Me.labStatus.Text = "OK"
        'labGPA
        Me.labGPA.AutoSize = True
        Me.labGPA.BackColor = System.Drawing.Color.Transparent
        Me.labGPA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGPA.ForeColor = System.Drawing.Color.White
        Me.labGPA.Location = New System.Drawing.Point(254, 127)
        Me.labGPA.Name = "labGPA"
        Me.labGPA.Size = New System.Drawing.Size(13, 14)
        Me.labGPA.TabIndex = 639
        Me.labGPA.Text = "5"
        'labHighSchool
        Me.labHighSchool.AutoSize = True
        Me.labHighSchool.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool.ForeColor = System.Drawing.Color.White
        Me.labHighSchool.Location = New System.Drawing.Point(298, 106)
        Me.labHighSchool.Name = "labHighSchool"
        Me.labHighSchool.Size = New System.Drawing.Size(13, 14)
        Me.labHighSchool.TabIndex = 638
        Me.labHighSchool.Text = "1"
        'labHometown
        Me.labHometown.AutoSize = True
        Me.labHometown.BackColor = System.Drawing.Color.Transparent
        Me.labHometown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown.ForeColor = System.Drawing.Color.White
        Me.labHometown.Location = New System.Drawing.Point(291, 85)
        Me.labHometown.Name = "labHometown"
        Me.labHometown.Size = New System.Drawing.Size(49, 14)
        Me.labHometown.TabIndex = 637
        Me.labHometown.Text = "College"
        'labExp
        Me.labExp.AutoSize = True
        Me.labExp.BackColor = System.Drawing.Color.Transparent
        Me.labExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExp.ForeColor = System.Drawing.Color.White
        Me.labExp.Location = New System.Drawing.Point(148, 147)
        Me.labExp.Name = "labExp"
        Me.labExp.Size = New System.Drawing.Size(14, 14)
        Me.labExp.TabIndex = 636
        Me.labExp.Text = "R"
        'labAge
        Me.labAge.AutoSize = True
        Me.labAge.BackColor = System.Drawing.Color.Transparent
        Me.labAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge.ForeColor = System.Drawing.Color.White
        Me.labAge.Location = New System.Drawing.Point(137, 127)
        Me.labAge.Name = "labAge"
        Me.labAge.Size = New System.Drawing.Size(19, 14)
        Me.labAge.TabIndex = 635
        Me.labAge.Text = "27"
        'labWeight
        Me.labWeight.AutoSize = True
        Me.labWeight.BackColor = System.Drawing.Color.Transparent
        Me.labWeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight.ForeColor = System.Drawing.Color.White
        Me.labWeight.Location = New System.Drawing.Point(154, 106)
        Me.labWeight.Name = "labWeight"
        Me.labWeight.Size = New System.Drawing.Size(45, 14)
        Me.labWeight.TabIndex = 634
        Me.labWeight.Text = "275 lbs"
        'labHeight
        Me.labHeight.AutoSize = True
        Me.labHeight.BackColor = System.Drawing.Color.Transparent
        Me.labHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight.ForeColor = System.Drawing.Color.White
        Me.labHeight.Location = New System.Drawing.Point(153, 85)
        Me.labHeight.Name = "labHeight"
        Me.labHeight.Size = New System.Drawing.Size(33, 14)
        Me.labHeight.TabIndex = 633
        Me.labHeight.Text = "6'11"""
        'imgPlayer
        Me.imgPlayer.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer.Location = New System.Drawing.Point(23, 66)
        Me.imgPlayer.Name = "imgPlayer"
        Me.imgPlayer.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer.TabIndex = 632
        Me.imgPlayer.TabStop = False
        'labPlayerName
        Me.labPlayerName.AutoSize = True
        Me.labPlayerName.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName.ForeColor = System.Drawing.Color.White
        Me.labPlayerName.Location = New System.Drawing.Point(227, 59)
        Me.labPlayerName.Name = "labPlayerName"
        Me.labPlayerName.Size = New System.Drawing.Size(199, 22)
        Me.labPlayerName.TabIndex = 631
        Me.labPlayerName.Text = "Firstname Lastname"
        'labPosNum
        Me.labPosNum.AutoSize = True
        Me.labPosNum.BackColor = System.Drawing.Color.Transparent
        Me.labPosNum.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosNum.ForeColor = System.Drawing.Color.DarkGray
        Me.labPosNum.Location = New System.Drawing.Point(428, 59)
        Me.labPosNum.Name = "labPosNum"
        Me.labPosNum.Size = New System.Drawing.Size(38, 22)
        Me.labPosNum.TabIndex = 630
        Me.labPosNum.Text = "SG"
        'txtPID
        Me.txtPID.Location = New System.Drawing.Point(22, 12)
        Me.txtPID.Name = "txtPID"
        Me.txtPID.Size = New System.Drawing.Size(18, 20)
        Me.txtPID.TabIndex = 709
        Me.txtPID.Visible = False
        'AnswerTimer
        Me.AnswerTimer.Interval = 1000
        'fraCall
        Me.fraCall.BackColor = System.Drawing.Color.Silver
        Me.fraCall.BackgroundImage = CType(resources.GetObject("fraCall.BackgroundImage"), System.Drawing.Image)
        Me.fraCall.Controls.Add(Me.labCallerResponse)
        Me.fraCall.Controls.Add(Me.imgCoach)
        Me.fraCall.Controls.Add(Me.butResponse5)
        Me.fraCall.Controls.Add(Me.butResponse4)
        Me.fraCall.Controls.Add(Me.butResponse3)
        Me.fraCall.Controls.Add(Me.butResponse2)
        Me.fraCall.Controls.Add(Me.butResponse1)
        Me.fraCall.Controls.Add(Me.butResponse0)
        Me.fraCall.Controls.Add(Me.labResponse5)
        Me.fraCall.Controls.Add(Me.labResponse4)
        Me.fraCall.Controls.Add(Me.labResponse3)
        Me.fraCall.Controls.Add(Me.labResponse2)
        Me.fraCall.Controls.Add(Me.labResponse1)
        Me.fraCall.Controls.Add(Me.labResponse0)
        Me.fraCall.Controls.Add(Me.cmbSubject)
        Me.fraCall.Controls.Add(Me.imgCaller)
        Me.fraCall.Controls.Add(Me.imgTimeLeft1)
        Me.fraCall.Controls.Add(Me.labCaller)
        Me.fraCall.Controls.Add(Me.butCloseCall)
        Me.fraCall.Location = New System.Drawing.Point(1039, 163)
        Me.fraCall.Name = "fraCall"
        Me.fraCall.Size = New System.Drawing.Size(948, 530)
        Me.fraCall.TabIndex = 767
        Me.fraCall.Visible = False
        'labCallerResponse
        Me.labCallerResponse.BackColor = System.Drawing.Color.Transparent
        Me.labCallerResponse.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCallerResponse.ForeColor = System.Drawing.Color.Black
        Me.labCallerResponse.Location = New System.Drawing.Point(192, 134)
        Me.labCallerResponse.Name = "labCallerResponse"
        Me.labCallerResponse.Size = New System.Drawing.Size(313, 148)
        Me.labCallerResponse.TabIndex = 520
        Me.labCallerResponse.Text = "_"
        'imgCoach
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(82, 307)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 519
        Me.imgCoach.TabStop = False
        Me.imgCoach.Visible = False
        'butResponse5
        Me.butResponse5.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butResponse5.BackgroundImage = CType(resources.GetObject("butResponse5.BackgroundImage"), System.Drawing.Image)
        Me.butResponse5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butResponse5.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butResponse5.FlatAppearance.BorderSize = 0
        Me.butResponse5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butResponse5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResponse5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butResponse5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResponse5.ForeColor = System.Drawing.Color.White
        Me.butResponse5.Location = New System.Drawing.Point(197, 423)
        Me.butResponse5.Name = "butResponse5"
        Me.butResponse5.Size = New System.Drawing.Size(20, 20)
        Me.butResponse5.TabIndex = 518
        Me.butResponse5.UseVisualStyleBackColor = False
        'butResponse4
        Me.butResponse4.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butResponse4.BackgroundImage = CType(resources.GetObject("butResponse4.BackgroundImage"), System.Drawing.Image)
        Me.butResponse4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butResponse4.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butResponse4.FlatAppearance.BorderSize = 0
        Me.butResponse4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butResponse4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResponse4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butResponse4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResponse4.ForeColor = System.Drawing.Color.White
        Me.butResponse4.Location = New System.Drawing.Point(197, 401)
        Me.butResponse4.Name = "butResponse4"
        Me.butResponse4.Size = New System.Drawing.Size(20, 20)
        Me.butResponse4.TabIndex = 517
        Me.butResponse4.UseVisualStyleBackColor = False
        'butResponse3
        Me.butResponse3.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butResponse3.BackgroundImage = CType(resources.GetObject("butResponse3.BackgroundImage"), System.Drawing.Image)
        Me.butResponse3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butResponse3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butResponse3.FlatAppearance.BorderSize = 0
        Me.butResponse3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butResponse3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResponse3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butResponse3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResponse3.ForeColor = System.Drawing.Color.White
        Me.butResponse3.Location = New System.Drawing.Point(197, 379)
        Me.butResponse3.Name = "butResponse3"
        Me.butResponse3.Size = New System.Drawing.Size(20, 20)
        Me.butResponse3.TabIndex = 516
        Me.butResponse3.UseVisualStyleBackColor = False
        'butResponse2
        Me.butResponse2.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butResponse2.BackgroundImage = CType(resources.GetObject("butResponse2.BackgroundImage"), System.Drawing.Image)
        Me.butResponse2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butResponse2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butResponse2.FlatAppearance.BorderSize = 0
        Me.butResponse2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butResponse2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResponse2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butResponse2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResponse2.ForeColor = System.Drawing.Color.White
        Me.butResponse2.Location = New System.Drawing.Point(197, 357)
        Me.butResponse2.Name = "butResponse2"
        Me.butResponse2.Size = New System.Drawing.Size(20, 20)
        Me.butResponse2.TabIndex = 515
        Me.butResponse2.UseVisualStyleBackColor = False
        'butResponse1
        Me.butResponse1.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butResponse1.BackgroundImage = CType(resources.GetObject("butResponse1.BackgroundImage"), System.Drawing.Image)
        Me.butResponse1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butResponse1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butResponse1.FlatAppearance.BorderSize = 0
        Me.butResponse1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butResponse1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResponse1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butResponse1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResponse1.ForeColor = System.Drawing.Color.White
        Me.butResponse1.Location = New System.Drawing.Point(197, 335)
        Me.butResponse1.Name = "butResponse1"
        Me.butResponse1.Size = New System.Drawing.Size(20, 20)
        Me.butResponse1.TabIndex = 514
        Me.butResponse1.UseVisualStyleBackColor = False
        'butResponse0
        Me.butResponse0.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butResponse0.BackgroundImage = CType(resources.GetObject("butResponse0.BackgroundImage"), System.Drawing.Image)
        Me.butResponse0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butResponse0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butResponse0.FlatAppearance.BorderSize = 0
        Me.butResponse0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butResponse0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butResponse0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butResponse0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butResponse0.ForeColor = System.Drawing.Color.White
        Me.butResponse0.Location = New System.Drawing.Point(197, 313)
        Me.butResponse0.Name = "butResponse0"
        Me.butResponse0.Size = New System.Drawing.Size(20, 20)
        Me.butResponse0.TabIndex = 513
        Me.butResponse0.UseVisualStyleBackColor = False
        'labResponse5
        Me.labResponse5.AutoSize = True
        Me.labResponse5.BackColor = System.Drawing.Color.Transparent
        Me.labResponse5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResponse5.ForeColor = System.Drawing.Color.Black
        Me.labResponse5.Location = New System.Drawing.Point(220, 426)
        Me.labResponse5.Name = "labResponse5"
        Me.labResponse5.Size = New System.Drawing.Size(63, 14)
        Me.labResponse5.TabIndex = 512
        Me.labResponse5.Text = "Response"
        Me.labResponse5.Visible = False
        'labResponse4
        Me.labResponse4.AutoSize = True
        Me.labResponse4.BackColor = System.Drawing.Color.Transparent
        Me.labResponse4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResponse4.ForeColor = System.Drawing.Color.Black
        Me.labResponse4.Location = New System.Drawing.Point(220, 404)
        Me.labResponse4.Name = "labResponse4"
        Me.labResponse4.Size = New System.Drawing.Size(63, 14)
        Me.labResponse4.TabIndex = 511
        Me.labResponse4.Text = "Response"
        Me.labResponse4.Visible = False
        'labResponse3
        Me.labResponse3.AutoSize = True
        Me.labResponse3.BackColor = System.Drawing.Color.Transparent
        Me.labResponse3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResponse3.ForeColor = System.Drawing.Color.Black
        Me.labResponse3.Location = New System.Drawing.Point(220, 382)
        Me.labResponse3.Name = "labResponse3"
        Me.labResponse3.Size = New System.Drawing.Size(63, 14)
        Me.labResponse3.TabIndex = 510
        Me.labResponse3.Text = "Response"
        Me.labResponse3.Visible = False
        'labResponse2
        Me.labResponse2.AutoSize = True
        Me.labResponse2.BackColor = System.Drawing.Color.Transparent
        Me.labResponse2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResponse2.ForeColor = System.Drawing.Color.Black
        Me.labResponse2.Location = New System.Drawing.Point(220, 360)
        Me.labResponse2.Name = "labResponse2"
        Me.labResponse2.Size = New System.Drawing.Size(63, 14)
        Me.labResponse2.TabIndex = 509
        Me.labResponse2.Text = "Response"
        Me.labResponse2.Visible = False
        'labResponse1
        Me.labResponse1.AutoSize = True
        Me.labResponse1.BackColor = System.Drawing.Color.Transparent
        Me.labResponse1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResponse1.ForeColor = System.Drawing.Color.Black
        Me.labResponse1.Location = New System.Drawing.Point(220, 338)
        Me.labResponse1.Name = "labResponse1"
        Me.labResponse1.Size = New System.Drawing.Size(63, 14)
        Me.labResponse1.TabIndex = 508
        Me.labResponse1.Text = "Response"
        Me.labResponse1.Visible = False
        'labResponse0
        Me.labResponse0.AutoSize = True
        Me.labResponse0.BackColor = System.Drawing.Color.Transparent
        Me.labResponse0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labResponse0.ForeColor = System.Drawing.Color.Black
        Me.labResponse0.Location = New System.Drawing.Point(220, 316)
        Me.labResponse0.Name = "labResponse0"
        Me.labResponse0.Size = New System.Drawing.Size(63, 14)
        Me.labResponse0.TabIndex = 507
        Me.labResponse0.Text = "Response"
        Me.labResponse0.Visible = False
        'cmbSubject
        Me.cmbSubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSubject.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbSubject.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSubject.FormattingEnabled = True
        Me.cmbSubject.Location = New System.Drawing.Point(272, 83)
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(233, 22)
        Me.cmbSubject.TabIndex = 506
        'imgCaller
        Me.imgCaller.BackColor = System.Drawing.Color.Transparent
        Me.imgCaller.Location = New System.Drawing.Point(82, 131)
        Me.imgCaller.Name = "imgCaller"
        Me.imgCaller.Size = New System.Drawing.Size(65, 90)
        Me.imgCaller.TabIndex = 505
        Me.imgCaller.TabStop = False
        Me.imgCaller.Visible = False
        'imgTimeLeft1
        Me.imgTimeLeft1.Image = CType(resources.GetObject("imgTimeLeft1.Image"), System.Drawing.Image)
        Me.imgTimeLeft1.Location = New System.Drawing.Point(799, 36)
        Me.imgTimeLeft1.Name = "imgTimeLeft1"
        Me.imgTimeLeft1.Size = New System.Drawing.Size(75, 7)
        Me.imgTimeLeft1.TabIndex = 500
        Me.imgTimeLeft1.TabStop = False
        'labCaller
        Me.labCaller.AutoSize = True
        Me.labCaller.BackColor = System.Drawing.Color.Transparent
        Me.labCaller.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCaller.ForeColor = System.Drawing.Color.White
        Me.labCaller.Location = New System.Drawing.Point(198, 28)
        Me.labCaller.Name = "labCaller"
        Me.labCaller.Size = New System.Drawing.Size(217, 24)
        Me.labCaller.TabIndex = 499
        Me.labCaller.Text = "Firstname Lastname"
        'butCloseCall
        Me.butCloseCall.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseCall.BackgroundImage = CType(resources.GetObject("butCloseCall.BackgroundImage"), System.Drawing.Image)
        Me.butCloseCall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butCloseCall.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseCall.FlatAppearance.BorderSize = 0
        Me.butCloseCall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCloseCall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCloseCall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCloseCall.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCloseCall.ForeColor = System.Drawing.Color.White
        Me.butCloseCall.Location = New System.Drawing.Point(905, 16)
        Me.butCloseCall.Name = "butCloseCall"
        Me.butCloseCall.Size = New System.Drawing.Size(24, 24)
        Me.butCloseCall.TabIndex = 362
        Me.butCloseCall.UseVisualStyleBackColor = False
        'butPrev
        Me.butPrev.BackColor = System.Drawing.Color.Transparent
        Me.butPrev.BackgroundImage = CType(resources.GetObject("butPrev.BackgroundImage"), System.Drawing.Image)
        Me.butPrev.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPrev.FlatAppearance.BorderSize = 0
        Me.butPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPrev.ForeColor = System.Drawing.Color.White
        Me.butPrev.Location = New System.Drawing.Point(212, 13)
        Me.butPrev.Name = "butPrev"
        Me.butPrev.Size = New System.Drawing.Size(20, 20)
        Me.butPrev.TabIndex = 773
        Me.butPrev.UseVisualStyleBackColor = False
        'butNext
        Me.butNext.BackColor = System.Drawing.Color.Transparent
        Me.butNext.BackgroundImage = CType(resources.GetObject("butNext.BackgroundImage"), System.Drawing.Image)
        Me.butNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.White
        Me.butNext.Location = New System.Drawing.Point(240, 13)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(20, 20)
        Me.butNext.TabIndex = 772
        Me.butNext.UseVisualStyleBackColor = False
        'butClose
        Me.butClose.BackColor = System.Drawing.Color.Transparent
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(276, 13)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(20, 20)
        Me.butClose.TabIndex = 771
        Me.butClose.UseVisualStyleBackColor = False
        'imgHeaderT
        Me.imgHeaderT.BackColor = System.Drawing.Color.Transparent
        Me.imgHeaderT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeaderT.Image = CType(resources.GetObject("imgHeaderT.Image"), System.Drawing.Image)
        Me.imgHeaderT.Location = New System.Drawing.Point(0, 0)
        Me.imgHeaderT.Name = "imgHeaderT"
        Me.imgHeaderT.Size = New System.Drawing.Size(1018, 54)
        Me.imgHeaderT.TabIndex = 774
        Me.imgHeaderT.TabStop = False
        'imgHeaderL
        Me.imgHeaderL.BackColor = System.Drawing.Color.DimGray
        Me.imgHeaderL.BackgroundImage = CType(resources.GetObject("imgHeaderL.BackgroundImage"), System.Drawing.Image)
        Me.imgHeaderL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeaderL.Image = CType(resources.GetObject("imgHeaderL.Image"), System.Drawing.Image)
        Me.imgHeaderL.Location = New System.Drawing.Point(0, 56)
        Me.imgHeaderL.Name = "imgHeaderL"
        Me.imgHeaderL.Size = New System.Drawing.Size(1018, 110)
        Me.imgHeaderL.TabIndex = 775
        Me.imgHeaderL.TabStop = False
        'Button1
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(212, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 777
        Me.Button1.UseVisualStyleBackColor = False
        'Button2
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(240, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 776
        Me.Button2.UseVisualStyleBackColor = False
        'CallImages
        Me.CallImages.ImageStream = CType(resources.GetObject("CallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.CallImages.Images.SetKeyName(0, "callplayer-normal.jpg")
        Me.CallImages.Images.SetKeyName(1, "callplayer-click.jpg")
        Me.CallImages.Images.SetKeyName(2, "callplayer-disabled.jpg")
        'butDial
        Me.butDial.BackColor = System.Drawing.Color.Transparent
        Me.butDial.Image = CType(resources.GetObject("butDial.Image"), System.Drawing.Image)
        Me.butDial.Location = New System.Drawing.Point(737, 22)
        Me.butDial.Name = "butDial"
        Me.butDial.Size = New System.Drawing.Size(76, 20)
        Me.butDial.TabIndex = 778
        Me.butDial.TabStop = False
        'imgBase
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 167)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 395)
        Me.imgBase.TabIndex = 779
        Me.imgBase.TabStop = False
        'imgTimeLeft0
        Me.imgTimeLeft0.Image = CType(resources.GetObject("imgTimeLeft0.Image"), System.Drawing.Image)
        Me.imgTimeLeft0.Location = New System.Drawing.Point(922, 29)
        Me.imgTimeLeft0.Name = "imgTimeLeft0"
        Me.imgTimeLeft0.Size = New System.Drawing.Size(75, 7)
        Me.imgTimeLeft0.TabIndex = 780
        Me.imgTimeLeft0.TabStop = False
        'butAddCall_Sel
        Me.butAddCall_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butAddCall_Sel.BackgroundImage = CType(resources.GetObject("butAddCall_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butAddCall_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAddCall_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddCall_Sel.FlatAppearance.BorderSize = 0
        Me.butAddCall_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddCall_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddCall_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAddCall_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAddCall_Sel.ForeColor = System.Drawing.Color.White
        Me.butAddCall_Sel.Location = New System.Drawing.Point(764, 360)
        Me.butAddCall_Sel.Name = "butAddCall_Sel"
        Me.butAddCall_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butAddCall_Sel.TabIndex = 781
        Me.butAddCall_Sel.UseVisualStyleBackColor = False
        'butAddWatch_Sel
        Me.butAddWatch_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butAddWatch_Sel.BackgroundImage = CType(resources.GetObject("butAddWatch_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butAddWatch_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAddWatch_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddWatch_Sel.FlatAppearance.BorderSize = 0
        Me.butAddWatch_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddWatch_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddWatch_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAddWatch_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAddWatch_Sel.ForeColor = System.Drawing.Color.White
        Me.butAddWatch_Sel.Location = New System.Drawing.Point(827, 360)
        Me.butAddWatch_Sel.Name = "butAddWatch_Sel"
        Me.butAddWatch_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butAddWatch_Sel.TabIndex = 782
        Me.butAddWatch_Sel.UseVisualStyleBackColor = False
        'butAddBoth_Sel
        Me.butAddBoth_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butAddBoth_Sel.BackgroundImage = CType(resources.GetObject("butAddBoth_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butAddBoth_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAddBoth_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddBoth_Sel.FlatAppearance.BorderSize = 0
        Me.butAddBoth_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddBoth_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddBoth_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAddBoth_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAddBoth_Sel.ForeColor = System.Drawing.Color.White
        Me.butAddBoth_Sel.Location = New System.Drawing.Point(890, 360)
        Me.butAddBoth_Sel.Name = "butAddBoth_Sel"
        Me.butAddBoth_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butAddBoth_Sel.TabIndex = 783
        Me.butAddBoth_Sel.UseVisualStyleBackColor = False
        'butOfferScholarship_Sel
        Me.butOfferScholarship_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butOfferScholarship_Sel.BackgroundImage = CType(resources.GetObject("butOfferScholarship_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butOfferScholarship_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butOfferScholarship_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butOfferScholarship_Sel.FlatAppearance.BorderSize = 0
        Me.butOfferScholarship_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butOfferScholarship_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butOfferScholarship_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOfferScholarship_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOfferScholarship_Sel.ForeColor = System.Drawing.Color.White
        Me.butOfferScholarship_Sel.Location = New System.Drawing.Point(953, 360)
        Me.butOfferScholarship_Sel.Name = "butOfferScholarship_Sel"
        Me.butOfferScholarship_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butOfferScholarship_Sel.TabIndex = 784
        Me.butOfferScholarship_Sel.UseVisualStyleBackColor = False
        'butRemoveScholarship_Sel
        Me.butRemoveScholarship_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butRemoveScholarship_Sel.BackgroundImage = CType(resources.GetObject("butRemoveScholarship_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveScholarship_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveScholarship_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveScholarship_Sel.FlatAppearance.BorderSize = 0
        Me.butRemoveScholarship_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveScholarship_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveScholarship_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveScholarship_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveScholarship_Sel.ForeColor = System.Drawing.Color.White
        Me.butRemoveScholarship_Sel.Location = New System.Drawing.Point(953, 415)
        Me.butRemoveScholarship_Sel.Name = "butRemoveScholarship_Sel"
        Me.butRemoveScholarship_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveScholarship_Sel.TabIndex = 788
        Me.butRemoveScholarship_Sel.UseVisualStyleBackColor = False
        'butRemoveBoth_Sel
        Me.butRemoveBoth_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butRemoveBoth_Sel.BackgroundImage = CType(resources.GetObject("butRemoveBoth_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveBoth_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveBoth_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveBoth_Sel.FlatAppearance.BorderSize = 0
        Me.butRemoveBoth_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveBoth_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveBoth_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveBoth_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveBoth_Sel.ForeColor = System.Drawing.Color.White
        Me.butRemoveBoth_Sel.Location = New System.Drawing.Point(890, 415)
        Me.butRemoveBoth_Sel.Name = "butRemoveBoth_Sel"
        Me.butRemoveBoth_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveBoth_Sel.TabIndex = 787
        Me.butRemoveBoth_Sel.UseVisualStyleBackColor = False
        'butRemoveWatch_Sel
        Me.butRemoveWatch_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butRemoveWatch_Sel.BackgroundImage = CType(resources.GetObject("butRemoveWatch_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveWatch_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveWatch_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveWatch_Sel.FlatAppearance.BorderSize = 0
        Me.butRemoveWatch_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveWatch_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveWatch_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveWatch_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveWatch_Sel.ForeColor = System.Drawing.Color.White
        Me.butRemoveWatch_Sel.Location = New System.Drawing.Point(827, 415)
        Me.butRemoveWatch_Sel.Name = "butRemoveWatch_Sel"
        Me.butRemoveWatch_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveWatch_Sel.TabIndex = 786
        Me.butRemoveWatch_Sel.UseVisualStyleBackColor = False
        'butRemoveCall_Sel
        Me.butRemoveCall_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butRemoveCall_Sel.BackgroundImage = CType(resources.GetObject("butRemoveCall_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveCall_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveCall_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveCall_Sel.FlatAppearance.BorderSize = 0
        Me.butRemoveCall_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveCall_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveCall_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveCall_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveCall_Sel.ForeColor = System.Drawing.Color.White
        Me.butRemoveCall_Sel.Location = New System.Drawing.Point(764, 415)
        Me.butRemoveCall_Sel.Name = "butRemoveCall_Sel"
        Me.butRemoveCall_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveCall_Sel.TabIndex = 785
        Me.butRemoveCall_Sel.UseVisualStyleBackColor = False
        'butGameTape_Sel
        Me.butGameTape_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butGameTape_Sel.BackgroundImage = CType(resources.GetObject("butGameTape_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butGameTape_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butGameTape_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butGameTape_Sel.FlatAppearance.BorderSize = 0
        Me.butGameTape_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butGameTape_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butGameTape_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butGameTape_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butGameTape_Sel.ForeColor = System.Drawing.Color.White
        Me.butGameTape_Sel.Location = New System.Drawing.Point(953, 470)
        Me.butGameTape_Sel.Name = "butGameTape_Sel"
        Me.butGameTape_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butGameTape_Sel.TabIndex = 792
        Me.butGameTape_Sel.UseVisualStyleBackColor = False
        'butLiveGame_Sel
        Me.butLiveGame_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butLiveGame_Sel.BackgroundImage = CType(resources.GetObject("butLiveGame_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butLiveGame_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butLiveGame_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butLiveGame_Sel.FlatAppearance.BorderSize = 0
        Me.butLiveGame_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butLiveGame_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLiveGame_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butLiveGame_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLiveGame_Sel.ForeColor = System.Drawing.Color.White
        Me.butLiveGame_Sel.Location = New System.Drawing.Point(890, 470)
        Me.butLiveGame_Sel.Name = "butLiveGame_Sel"
        Me.butLiveGame_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butLiveGame_Sel.TabIndex = 791
        Me.butLiveGame_Sel.UseVisualStyleBackColor = False
        'butHost_Sel
        Me.butHost_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butHost_Sel.BackgroundImage = CType(resources.GetObject("butHost_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butHost_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butHost_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butHost_Sel.FlatAppearance.BorderSize = 0
        Me.butHost_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butHost_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butHost_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHost_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHost_Sel.ForeColor = System.Drawing.Color.White
        Me.butHost_Sel.Location = New System.Drawing.Point(827, 470)
        Me.butHost_Sel.Name = "butHost_Sel"
        Me.butHost_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butHost_Sel.TabIndex = 790
        Me.butHost_Sel.UseVisualStyleBackColor = False
        'butVisit_Sel
        Me.butVisit_Sel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butVisit_Sel.BackgroundImage = CType(resources.GetObject("butVisit_Sel.BackgroundImage"), System.Drawing.Image)
        Me.butVisit_Sel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butVisit_Sel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butVisit_Sel.FlatAppearance.BorderSize = 0
        Me.butVisit_Sel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butVisit_Sel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butVisit_Sel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butVisit_Sel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVisit_Sel.ForeColor = System.Drawing.Color.White
        Me.butVisit_Sel.Location = New System.Drawing.Point(764, 470)
        Me.butVisit_Sel.Name = "butVisit_Sel"
        Me.butVisit_Sel.Size = New System.Drawing.Size(30, 30)
        Me.butVisit_Sel.TabIndex = 789
        Me.butVisit_Sel.UseVisualStyleBackColor = False
        'butGameTape
        Me.butGameTape.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butGameTape.BackgroundImage = CType(resources.GetObject("butGameTape.BackgroundImage"), System.Drawing.Image)
        Me.butGameTape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butGameTape.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butGameTape.FlatAppearance.BorderSize = 0
        Me.butGameTape.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butGameTape.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butGameTape.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butGameTape.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butGameTape.ForeColor = System.Drawing.Color.White
        Me.butGameTape.Location = New System.Drawing.Point(954, 471)
        Me.butGameTape.Name = "butGameTape"
        Me.butGameTape.Size = New System.Drawing.Size(30, 30)
        Me.butGameTape.TabIndex = 804
        Me.butGameTape.UseVisualStyleBackColor = False
        'butLiveGame
        Me.butLiveGame.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butLiveGame.BackgroundImage = CType(resources.GetObject("butLiveGame.BackgroundImage"), System.Drawing.Image)
        Me.butLiveGame.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butLiveGame.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butLiveGame.FlatAppearance.BorderSize = 0
        Me.butLiveGame.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butLiveGame.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butLiveGame.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butLiveGame.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butLiveGame.ForeColor = System.Drawing.Color.White
        Me.butLiveGame.Location = New System.Drawing.Point(891, 471)
        Me.butLiveGame.Name = "butLiveGame"
        Me.butLiveGame.Size = New System.Drawing.Size(30, 30)
        Me.butLiveGame.TabIndex = 803
        Me.butLiveGame.UseVisualStyleBackColor = False
        'butHost
        Me.butHost.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butHost.BackgroundImage = CType(resources.GetObject("butHost.BackgroundImage"), System.Drawing.Image)
        Me.butHost.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butHost.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butHost.FlatAppearance.BorderSize = 0
        Me.butHost.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butHost.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butHost.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHost.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHost.ForeColor = System.Drawing.Color.White
        Me.butHost.Location = New System.Drawing.Point(828, 471)
        Me.butHost.Name = "butHost"
        Me.butHost.Size = New System.Drawing.Size(30, 30)
        Me.butHost.TabIndex = 802
        Me.butHost.UseVisualStyleBackColor = False
        'butVisit
        Me.butVisit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butVisit.BackgroundImage = CType(resources.GetObject("butVisit.BackgroundImage"), System.Drawing.Image)
        Me.butVisit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butVisit.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butVisit.FlatAppearance.BorderSize = 0
        Me.butVisit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butVisit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butVisit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butVisit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butVisit.ForeColor = System.Drawing.Color.White
        Me.butVisit.Location = New System.Drawing.Point(765, 471)
        Me.butVisit.Name = "butVisit"
        Me.butVisit.Size = New System.Drawing.Size(30, 30)
        Me.butVisit.TabIndex = 801
        Me.butVisit.UseVisualStyleBackColor = False
        'butRemoveScholarship
        Me.butRemoveScholarship.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butRemoveScholarship.BackgroundImage = CType(resources.GetObject("butRemoveScholarship.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveScholarship.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveScholarship.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveScholarship.FlatAppearance.BorderSize = 0
        Me.butRemoveScholarship.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveScholarship.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveScholarship.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveScholarship.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveScholarship.ForeColor = System.Drawing.Color.White
        Me.butRemoveScholarship.Location = New System.Drawing.Point(954, 416)
        Me.butRemoveScholarship.Name = "butRemoveScholarship"
        Me.butRemoveScholarship.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveScholarship.TabIndex = 800
        Me.butRemoveScholarship.UseVisualStyleBackColor = False
        'butRemoveBoth
        Me.butRemoveBoth.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butRemoveBoth.BackgroundImage = CType(resources.GetObject("butRemoveBoth.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveBoth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveBoth.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveBoth.FlatAppearance.BorderSize = 0
        Me.butRemoveBoth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveBoth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveBoth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveBoth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveBoth.ForeColor = System.Drawing.Color.White
        Me.butRemoveBoth.Location = New System.Drawing.Point(891, 416)
        Me.butRemoveBoth.Name = "butRemoveBoth"
        Me.butRemoveBoth.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveBoth.TabIndex = 799
        Me.butRemoveBoth.UseVisualStyleBackColor = False
        'butRemoveWatch
        Me.butRemoveWatch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butRemoveWatch.BackgroundImage = CType(resources.GetObject("butRemoveWatch.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveWatch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveWatch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveWatch.FlatAppearance.BorderSize = 0
        Me.butRemoveWatch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveWatch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveWatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveWatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveWatch.ForeColor = System.Drawing.Color.White
        Me.butRemoveWatch.Location = New System.Drawing.Point(828, 416)
        Me.butRemoveWatch.Name = "butRemoveWatch"
        Me.butRemoveWatch.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveWatch.TabIndex = 798
        Me.butRemoveWatch.UseVisualStyleBackColor = False
        'butRemoveCall
        Me.butRemoveCall.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butRemoveCall.BackgroundImage = CType(resources.GetObject("butRemoveCall.BackgroundImage"), System.Drawing.Image)
        Me.butRemoveCall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRemoveCall.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRemoveCall.FlatAppearance.BorderSize = 0
        Me.butRemoveCall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butRemoveCall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRemoveCall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRemoveCall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRemoveCall.ForeColor = System.Drawing.Color.White
        Me.butRemoveCall.Location = New System.Drawing.Point(765, 416)
        Me.butRemoveCall.Name = "butRemoveCall"
        Me.butRemoveCall.Size = New System.Drawing.Size(30, 30)
        Me.butRemoveCall.TabIndex = 797
        Me.butRemoveCall.UseVisualStyleBackColor = False
        'butOfferScholarship
        Me.butOfferScholarship.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butOfferScholarship.BackgroundImage = CType(resources.GetObject("butOfferScholarship.BackgroundImage"), System.Drawing.Image)
        Me.butOfferScholarship.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butOfferScholarship.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butOfferScholarship.FlatAppearance.BorderSize = 0
        Me.butOfferScholarship.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butOfferScholarship.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butOfferScholarship.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butOfferScholarship.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butOfferScholarship.ForeColor = System.Drawing.Color.White
        Me.butOfferScholarship.Location = New System.Drawing.Point(954, 361)
        Me.butOfferScholarship.Name = "butOfferScholarship"
        Me.butOfferScholarship.Size = New System.Drawing.Size(30, 30)
        Me.butOfferScholarship.TabIndex = 796
        Me.butOfferScholarship.UseVisualStyleBackColor = False
        'butAddBoth
        Me.butAddBoth.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butAddBoth.BackgroundImage = CType(resources.GetObject("butAddBoth.BackgroundImage"), System.Drawing.Image)
        Me.butAddBoth.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAddBoth.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddBoth.FlatAppearance.BorderSize = 0
        Me.butAddBoth.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddBoth.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddBoth.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAddBoth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAddBoth.ForeColor = System.Drawing.Color.White
        Me.butAddBoth.Location = New System.Drawing.Point(891, 361)
        Me.butAddBoth.Name = "butAddBoth"
        Me.butAddBoth.Size = New System.Drawing.Size(30, 30)
        Me.butAddBoth.TabIndex = 795
        Me.butAddBoth.UseVisualStyleBackColor = False
        'butAddWatch
        Me.butAddWatch.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butAddWatch.BackgroundImage = CType(resources.GetObject("butAddWatch.BackgroundImage"), System.Drawing.Image)
        Me.butAddWatch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAddWatch.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddWatch.FlatAppearance.BorderSize = 0
        Me.butAddWatch.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddWatch.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddWatch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAddWatch.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAddWatch.ForeColor = System.Drawing.Color.White
        Me.butAddWatch.Location = New System.Drawing.Point(828, 361)
        Me.butAddWatch.Name = "butAddWatch"
        Me.butAddWatch.Size = New System.Drawing.Size(30, 30)
        Me.butAddWatch.TabIndex = 794
        Me.butAddWatch.UseVisualStyleBackColor = False
        'butAddCall
        Me.butAddCall.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.butAddCall.BackgroundImage = CType(resources.GetObject("butAddCall.BackgroundImage"), System.Drawing.Image)
        Me.butAddCall.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAddCall.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddCall.FlatAppearance.BorderSize = 0
        Me.butAddCall.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butAddCall.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAddCall.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAddCall.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAddCall.ForeColor = System.Drawing.Color.White
        Me.butAddCall.Location = New System.Drawing.Point(765, 361)
        Me.butAddCall.Name = "butAddCall"
        Me.butAddCall.Size = New System.Drawing.Size(30, 30)
        Me.butAddCall.TabIndex = 793
        Me.butAddCall.UseVisualStyleBackColor = False
        'labTeam
        Me.labTeam.AutoSize = True
        Me.labTeam.BackColor = System.Drawing.Color.Transparent
        Me.labTeam.Font = New System.Drawing.Font("Arial", 50.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.labTeam.ForeColor = System.Drawing.Color.White
        Me.labTeam.Location = New System.Drawing.Point(986, 79)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(222, 76)
        Me.labTeam.TabIndex = 805
        Me.labTeam.Text = "TEAM"
        Me.labTeam.UseMnemonic = False
        Me.labTeam.Visible = False
        'frmRecruitCard
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.fraCall)
        Me.Controls.Add(Me.butGameTape)
        Me.Controls.Add(Me.butLiveGame)
        Me.Controls.Add(Me.butHost)
        Me.Controls.Add(Me.butVisit)
        Me.Controls.Add(Me.butRemoveScholarship)
        Me.Controls.Add(Me.butRemoveBoth)
        Me.Controls.Add(Me.butRemoveWatch)
        Me.Controls.Add(Me.butRemoveCall)
        Me.Controls.Add(Me.butOfferScholarship)
        Me.Controls.Add(Me.butAddBoth)
        Me.Controls.Add(Me.butAddWatch)
        Me.Controls.Add(Me.butAddCall)
        Me.Controls.Add(Me.butGameTape_Sel)
        Me.Controls.Add(Me.butLiveGame_Sel)
        Me.Controls.Add(Me.butHost_Sel)
        Me.Controls.Add(Me.butVisit_Sel)
        Me.Controls.Add(Me.butRemoveScholarship_Sel)
        Me.Controls.Add(Me.butRemoveBoth_Sel)
        Me.Controls.Add(Me.butRemoveWatch_Sel)
        Me.Controls.Add(Me.butRemoveCall_Sel)
        Me.Controls.Add(Me.butOfferScholarship_Sel)
        Me.Controls.Add(Me.butAddBoth_Sel)
        Me.Controls.Add(Me.butAddWatch_Sel)
        Me.Controls.Add(Me.butAddCall_Sel)
        Me.Controls.Add(Me.imgTimeLeft0)
        Me.Controls.Add(Me.butDial)
        Me.Controls.Add(Me.butPrev)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.txtPID)
        Me.Controls.Add(Me.labVisitLeft)
        Me.Controls.Add(Me.labHostLeft)
        Me.Controls.Add(Me.labLiveLeft)
        Me.Controls.Add(Me.labTapeLeft)
        Me.Controls.Add(Me.cmbPitch)
        Me.Controls.Add(Me.labVisitCost)
        Me.Controls.Add(Me.labHostCost)
        Me.Controls.Add(Me.labLiveCost)
        Me.Controls.Add(Me.labTapeCost)
        Me.Controls.Add(Me.labCallCost)
        Me.Controls.Add(Me.labBudget)
        Me.Controls.Add(Me.labScholarshipsAvail)
        Me.Controls.Add(Me.imgPitch11)
        Me.Controls.Add(Me.imgPitch10)
        Me.Controls.Add(Me.imgPitch9)
        Me.Controls.Add(Me.imgPitch8)
        Me.Controls.Add(Me.imgPitch7)
        Me.Controls.Add(Me.imgPitch6)
        Me.Controls.Add(Me.imgParentWealth)
        Me.Controls.Add(Me.imgPARInterest)
        Me.Controls.Add(Me.labParentsSchools)
        Me.Controls.Add(Me.labNumParents)
        Me.Controls.Add(Me.labSchool9)
        Me.Controls.Add(Me.labSchool8)
        Me.Controls.Add(Me.labSchool7)
        Me.Controls.Add(Me.labSchool6)
        Me.Controls.Add(Me.labSchool5)
        Me.Controls.Add(Me.labSchool4)
        Me.Controls.Add(Me.labSchool3)
        Me.Controls.Add(Me.labSchool2)
        Me.Controls.Add(Me.labSchool1)
        Me.Controls.Add(Me.labSchool0)
        Me.Controls.Add(Me.labRanking7)
        Me.Controls.Add(Me.labRanking6)
        Me.Controls.Add(Me.labRanking5)
        Me.Controls.Add(Me.labRanking4)
        Me.Controls.Add(Me.labRanking3)
        Me.Controls.Add(Me.labRanking2)
        Me.Controls.Add(Me.labRanking1)
        Me.Controls.Add(Me.labRanking0)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.imgPitch5)
        Me.Controls.Add(Me.imgPitch4)
        Me.Controls.Add(Me.imgPitch3)
        Me.Controls.Add(Me.imgPitch2)
        Me.Controls.Add(Me.imgPitch1)
        Me.Controls.Add(Me.imgPitch0)
        Me.Controls.Add(Me.labRating11)
        Me.Controls.Add(Me.labRating10)
        Me.Controls.Add(Me.labRating9)
        Me.Controls.Add(Me.labRating8)
        Me.Controls.Add(Me.labRating7)
        Me.Controls.Add(Me.labRating6)
        Me.Controls.Add(Me.labRating5)
        Me.Controls.Add(Me.labRating4)
        Me.Controls.Add(Me.labRating3)
        Me.Controls.Add(Me.labRating2)
        Me.Controls.Add(Me.labRating1)
        Me.Controls.Add(Me.labRating0)
        Me.Controls.Add(Me.labOffered)
        Me.Controls.Add(Me.labVisited)
        Me.Controls.Add(Me.labInterested)
        Me.Controls.Add(Me.labBPG)
        Me.Controls.Add(Me.labSPG)
        Me.Controls.Add(Me.labRPG)
        Me.Controls.Add(Me.labAPG)
        Me.Controls.Add(Me.labPPG)
        Me.Controls.Add(Me.labStatus)
        Me.Controls.Add(Me.labGPA)
        Me.Controls.Add(Me.labHighSchool)
        Me.Controls.Add(Me.labHometown)
        Me.Controls.Add(Me.labExp)
        Me.Controls.Add(Me.labAge)
        Me.Controls.Add(Me.labWeight)
        Me.Controls.Add(Me.labHeight)
        Me.Controls.Add(Me.imgPlayer)
        Me.Controls.Add(Me.labPlayerName)
        Me.Controls.Add(Me.labPosNum)
        Me.Controls.Add(Me.imgHeaderT)
        Me.Controls.Add(Me.imgHeaderL)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmRecruitCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgPitch11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgParentWealth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPARInterest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPitch0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCall.ResumeLayout(False)
        Me.fraCall.PerformLayout()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCaller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTimeLeft1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeaderT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeaderL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butDial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTimeLeft0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
