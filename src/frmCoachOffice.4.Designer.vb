Partial Class frmCoachOffice
    Inherits LoadOnceForm

    'Required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.imgNextDay = New System.Windows.Forms.PictureBox()
        Me.imgLastDay = New System.Windows.Forms.PictureBox()
        Me.butNextN = New System.Windows.Forms.Button()
        Me.butLastN = New System.Windows.Forms.Button()
        Me.butNextC = New System.Windows.Forms.Button()
        Me.butLastC = New System.Windows.Forms.Button()
        Me.imgLastC = New System.Windows.Forms.PictureBox()
        Me.imgNextC = New System.Windows.Forms.PictureBox()
        Me.imgLastN = New System.Windows.Forms.PictureBox()
        Me.imgNextN = New System.Windows.Forms.PictureBox()
        Me.imgSigningsTabOff = New System.Windows.Forms.PictureBox()
        Me.imgBubbleTabOff = New System.Windows.Forms.PictureBox()
        Me.imgInjuriesTabOff = New System.Windows.Forms.PictureBox()
        Me.imgPollsTabOff = New System.Windows.Forms.PictureBox()
        Me.labHeadlineC21 = New System.Windows.Forms.Label()
        Me.labHeadlineC20 = New System.Windows.Forms.Label()
        Me.labHeadlineC19 = New System.Windows.Forms.Label()
        Me.labHeadlineC18 = New System.Windows.Forms.Label()
        Me.labHeadlineC17 = New System.Windows.Forms.Label()
        Me.labHeadlineC16 = New System.Windows.Forms.Label()
        Me.labHeadlineC15 = New System.Windows.Forms.Label()
        Me.labTeamTOPGLeader = New System.Windows.Forms.Label()
        Me.labHeadlineC14 = New System.Windows.Forms.Label()
        Me.labHeadlineC13 = New System.Windows.Forms.Label()
        Me.labHeadlineC12 = New System.Windows.Forms.Label()
        Me.labHeadlineC11 = New System.Windows.Forms.Label()
        Me.labHeadlineC10 = New System.Windows.Forms.Label()
        Me.labHeadlineC9 = New System.Windows.Forms.Label()
        Me.labHeadlineC8 = New System.Windows.Forms.Label()
        Me.labHeadlineC7 = New System.Windows.Forms.Label()
        Me.labHeadlineC6 = New System.Windows.Forms.Label()
        Me.labHeadlineC5 = New System.Windows.Forms.Label()
        Me.labHeadlineC4 = New System.Windows.Forms.Label()
        Me.labHeadlineC3 = New System.Windows.Forms.Label()
        Me.labHeadlineC2 = New System.Windows.Forms.Label()
        Me.labHeadlineC1 = New System.Windows.Forms.Label()
        Me.labHeadlineN21 = New System.Windows.Forms.Label()
        Me.labHeadlineN20 = New System.Windows.Forms.Label()
        Me.labHeadlineN19 = New System.Windows.Forms.Label()
        Me.labHeadlineN18 = New System.Windows.Forms.Label()
        Me.labHeadlineN17 = New System.Windows.Forms.Label()
        Me.labHeadlineN16 = New System.Windows.Forms.Label()
        Me.labHeadlineN15 = New System.Windows.Forms.Label()
        Me.butPoll0 = New System.Windows.Forms.Button()
        Me.imgRPI = New System.Windows.Forms.PictureBox()
        Me.imgNortonLogo5 = New System.Windows.Forms.PictureBox()
        Me.labSPG5 = New System.Windows.Forms.Label()
        Me.butPoll2 = New System.Windows.Forms.Button()
        Me.labAPG5 = New System.Windows.Forms.Label()
        Me.butPoll1 = New System.Windows.Forms.Button()
        Me.labBPG5 = New System.Windows.Forms.Label()
        Me.labRPG5 = New System.Windows.Forms.Label()
        Me.labPPG5 = New System.Windows.Forms.Label()
        Me.labPlayerName5 = New System.Windows.Forms.Label()
        Me.labTeamName5 = New System.Windows.Forms.Label()
        Me.labHeadlineN14 = New System.Windows.Forms.Label()
        Me.imgNortonLogo4 = New System.Windows.Forms.PictureBox()
        Me.labBPG4 = New System.Windows.Forms.Label()
        Me.labAPG4 = New System.Windows.Forms.Label()
        Me.imgPollLogo = New System.Windows.Forms.PictureBox()
        Me.labPosition5 = New System.Windows.Forms.Label()
        Me.imgNortonPlayer5 = New System.Windows.Forms.PictureBox()
        Me.labSPG4 = New System.Windows.Forms.Label()
        Me.labRPG4 = New System.Windows.Forms.Label()
        Me.labPPG4 = New System.Windows.Forms.Label()
        Me.labPlayerName4 = New System.Windows.Forms.Label()
        Me.labTeamName4 = New System.Windows.Forms.Label()
        Me.labPosition4 = New System.Windows.Forms.Label()
        Me.imgNortonPlayer4 = New System.Windows.Forms.PictureBox()
        Me.imgNortonLogo3 = New System.Windows.Forms.PictureBox()
        Me.labSPG3 = New System.Windows.Forms.Label()
        Me.labBPG3 = New System.Windows.Forms.Label()
        Me.labAPG3 = New System.Windows.Forms.Label()
        Me.labRPG3 = New System.Windows.Forms.Label()
        Me.labPPG3 = New System.Windows.Forms.Label()
        Me.labPlayerName3 = New System.Windows.Forms.Label()
        Me.labTeamName3 = New System.Windows.Forms.Label()
        Me.labPosition3 = New System.Windows.Forms.Label()
        Me.imgNortonPlayer3 = New System.Windows.Forms.PictureBox()
        Me.imgNortonLogo2 = New System.Windows.Forms.PictureBox()
        Me.labSPG2 = New System.Windows.Forms.Label()
        Me.labBPG2 = New System.Windows.Forms.Label()
        Me.labAPG2 = New System.Windows.Forms.Label()
        Me.labDay1 = New System.Windows.Forms.Label()
        Me.labHeadlineN13 = New System.Windows.Forms.Label()
        Me.labGame1 = New System.Windows.Forms.Label()
        Me.labResponse5 = New System.Windows.Forms.Label()
        Me.imgLogo1 = New System.Windows.Forms.PictureBox()
        Me.labResponse4 = New System.Windows.Forms.Label()
        Me.labDay2 = New System.Windows.Forms.Label()
        Me.labResponse3 = New System.Windows.Forms.Label()
        Me.labResponse2 = New System.Windows.Forms.Label()
        Me.imgLogo2 = New System.Windows.Forms.PictureBox()
        Me.labResponse1 = New System.Windows.Forms.Label()
        Me.labResponse0 = New System.Windows.Forms.Label()
        Me.cmbSubject = New System.Windows.Forms.ComboBox()
        Me.labGame2 = New System.Windows.Forms.Label()
        Me.butClosePhilosophy = New System.Windows.Forms.Button()
        Me.labCallerResponse = New System.Windows.Forms.Label()
        Me.BubbleOutGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgFullCtD = New System.Windows.Forms.PictureBox()
        Me.fraPhone = New System.Windows.Forms.Panel()
        Me.imgTimeLeft = New System.Windows.Forms.PictureBox()
        Me.cmbCallGroup = New System.Windows.Forms.ComboBox()
        Me.butResponse5 = New System.Windows.Forms.Button()
        Me.butResponse4 = New System.Windows.Forms.Button()
        Me.butResponse3 = New System.Windows.Forms.Button()
        Me.butResponse2 = New System.Windows.Forms.Button()
        Me.butResponse1 = New System.Windows.Forms.Button()
        Me.butResponse0 = New System.Windows.Forms.Button()
        Me.labCaller = New System.Windows.Forms.Label()
        Me.butDial = New System.Windows.Forms.Button()
        Me.imgCaller = New System.Windows.Forms.PictureBox()
        Me.cmbCallList = New System.Windows.Forms.ComboBox()
        Me.butClosePhone = New System.Windows.Forms.Button()
        Me.fraPhilosophy = New System.Windows.Forms.Panel()
        Me.imgZoneD = New System.Windows.Forms.PictureBox()
        Me.imgDefCrash = New System.Windows.Forms.PictureBox()
        Me.imgOffCrash = New System.Windows.Forms.PictureBox()
        Me.imgOffPace = New System.Windows.Forms.PictureBox()
        Me.imgDefIntensity = New System.Windows.Forms.PictureBox()
        Me.imgPlayerPref = New System.Windows.Forms.PictureBox()
        Me.imgRotation = New System.Windows.Forms.PictureBox()
        Me.txtFullCtD = New System.Windows.Forms.TextBox()
        Me.txtZoneD = New System.Windows.Forms.TextBox()
        Me.txtDefCrash = New System.Windows.Forms.TextBox()
        Me.txtOffCrash = New System.Windows.Forms.TextBox()
        Me.txtOffPace = New System.Windows.Forms.TextBox()
        Me.txtDefIntensity = New System.Windows.Forms.TextBox()
        Me.txtPlayerPref = New System.Windows.Forms.TextBox()
        Me.txtRotation = New System.Windows.Forms.TextBox()
        Me.butSaveChanges = New System.Windows.Forms.Button()
        Me.BubbleInGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labDay3 = New System.Windows.Forms.Label()
        Me.labGame3 = New System.Windows.Forms.Label()
        Me.imgLogo3 = New System.Windows.Forms.PictureBox()
        Me.labHeadlineN8 = New System.Windows.Forms.Label()
        Me.labHeadlineN9 = New System.Windows.Forms.Label()
        Me.labHeadlineN12 = New System.Windows.Forms.Label()
        Me.labHeadlineN11 = New System.Windows.Forms.Label()
        Me.labHeadlineN10 = New System.Windows.Forms.Label()
        Me.labHeadlineN7 = New System.Windows.Forms.Label()
        Me.labHeadlineN6 = New System.Windows.Forms.Label()
        Me.labHeadlineN5 = New System.Windows.Forms.Label()
        Me.labHeadlineN4 = New System.Windows.Forms.Label()
        Me.labHeadlineN3 = New System.Windows.Forms.Label()
        Me.labHeadlineN2 = New System.Windows.Forms.Label()
        Me.labHeadlineN1 = New System.Windows.Forms.Label()
        Me.cmbNewsDay = New System.Windows.Forms.ComboBox()
        Me.butCloseNewsFra = New System.Windows.Forms.Button()
        Me.imgNewsTabOff = New System.Windows.Forms.PictureBox()
        Me.imgLogo6 = New System.Windows.Forms.PictureBox()
        Me.labDay7 = New System.Windows.Forms.Label()
        Me.labGame7 = New System.Windows.Forms.Label()
        Me.imgLogo7 = New System.Windows.Forms.PictureBox()
        Me.labGame6 = New System.Windows.Forms.Label()
        Me.fraHeader = New System.Windows.Forms.Panel()
        Me.labDay6 = New System.Windows.Forms.Label()
        Me.imgLogo5 = New System.Windows.Forms.PictureBox()
        Me.labGame5 = New System.Windows.Forms.Label()
        Me.labDay5 = New System.Windows.Forms.Label()
        Me.imgLogo4 = New System.Windows.Forms.PictureBox()
        Me.labGame4 = New System.Windows.Forms.Label()
        Me.labDay4 = New System.Windows.Forms.Label()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.imgNortonOverlay = New System.Windows.Forms.PictureBox()
        Me.butNext = New System.Windows.Forms.Button()
        Me.fraNorton = New System.Windows.Forms.Panel()
        Me.labRPG2 = New System.Windows.Forms.Label()
        Me.labPPG2 = New System.Windows.Forms.Label()
        Me.labPlayerName2 = New System.Windows.Forms.Label()
        Me.labTeamName2 = New System.Windows.Forms.Label()
        Me.labPosition2 = New System.Windows.Forms.Label()
        Me.imgNortonPlayer2 = New System.Windows.Forms.PictureBox()
        Me.imgNortonLogo1 = New System.Windows.Forms.PictureBox()
        Me.labSPG1 = New System.Windows.Forms.Label()
        Me.labBPG1 = New System.Windows.Forms.Label()
        Me.labAPG1 = New System.Windows.Forms.Label()
        Me.labRPG1 = New System.Windows.Forms.Label()
        Me.labPPG1 = New System.Windows.Forms.Label()
        Me.labPlayerName1 = New System.Windows.Forms.Label()
        Me.labTeamName1 = New System.Windows.Forms.Label()
        Me.labPosition1 = New System.Windows.Forms.Label()
        Me.imgNortonPlayer1 = New System.Windows.Forms.PictureBox()
        Me.RingerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.labRating4 = New System.Windows.Forms.Label()
        Me.butLast = New System.Windows.Forms.Button()
        Me.AwardGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPIGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butDelete = New System.Windows.Forms.Button()
        Me.labRating6 = New System.Windows.Forms.Label()
        Me.imgRatingS5 = New System.Windows.Forms.PictureBox()
        Me.labRating5 = New System.Windows.Forms.Label()
        Me.butDates = New System.Windows.Forms.Button()
        Me.labRating2 = New System.Windows.Forms.Label()
        Me.butChangePhilosophy = New System.Windows.Forms.Button()
        Me.labRating3 = New System.Windows.Forms.Label()
        Me.labRating1 = New System.Windows.Forms.Label()
        Me.imgNewMail = New System.Windows.Forms.PictureBox()
        Me.butEmail = New System.Windows.Forms.Button()
        Me.imgRing = New System.Windows.Forms.PictureBox()
        Me.butAction3 = New System.Windows.Forms.Button()
        Me.CallTimer = New System.Windows.Forms.Timer(Me.components)
        Me.butUpload = New System.Windows.Forms.Button()
        Me.EmailGrid = New System.Windows.Forms.DataGridView()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.SigningsGrid = New System.Windows.Forms.DataGridView()
        Me.fraEmail = New System.Windows.Forms.Panel()
        Me.butAction2 = New System.Windows.Forms.Button()
        Me.butAction1 = New System.Windows.Forms.Button()
        Me.labDate = New System.Windows.Forms.Label()
        Me.labSubject = New System.Windows.Forms.Label()
        Me.labFrom = New System.Windows.Forms.Label()
        Me.butCloseEmail = New System.Windows.Forms.Button()
        Me.labNewEmail = New System.Windows.Forms.Label()
        Me.cmbSigningsConf = New System.Windows.Forms.ComboBox()
        Me.AnswerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.butNextDay = New System.Windows.Forms.Button()
        Me.butInfo = New System.Windows.Forms.Button()
        Me.InjuryGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EmailGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butCloseDates = New System.Windows.Forms.Button()
        Me.imgRatingS1 = New System.Windows.Forms.PictureBox()
        Me.fraDates = New System.Windows.Forms.Panel()
        Me.butLastDay = New System.Windows.Forms.Button()
        Me.imgRatingP7 = New System.Windows.Forms.PictureBox()
        Me.labTeamBPGLeader = New System.Windows.Forms.Label()
        Me.imgRatingS4 = New System.Windows.Forms.PictureBox()
        Me.labTeamSPGLeader = New System.Windows.Forms.Label()
        Me.imgRatingS3 = New System.Windows.Forms.PictureBox()
        Me.labTeamAPGLeader = New System.Windows.Forms.Label()
        Me.labTeamRPGLeader = New System.Windows.Forms.Label()
        Me.labTeamPPGLeader = New System.Windows.Forms.Label()
        Me.labNews2 = New System.Windows.Forms.Label()
        Me.txtStory = New System.Windows.Forms.TextBox()
        Me.butPhone = New System.Windows.Forms.Button()
        Me.butCloseNews = New System.Windows.Forms.Button()
        Me.imgNortonTabOff = New System.Windows.Forms.PictureBox()
        Me.labHeadline = New System.Windows.Forms.Label()
        Me.imgRatingP8 = New System.Windows.Forms.PictureBox()
        Me.fraNewsDisplay = New System.Windows.Forms.Panel()
        Me.imgRatingP5 = New System.Windows.Forms.PictureBox()
        Me.fraInjuries = New System.Windows.Forms.Panel()
        Me.InjuryGrid = New System.Windows.Forms.DataGridView()
        Me.cmbInjuryConf = New System.Windows.Forms.ComboBox()
        Me.imgAwardsTabOff = New System.Windows.Forms.PictureBox()
        Me.labNews3 = New System.Windows.Forms.Label()
        Me.labNews1 = New System.Windows.Forms.Label()
        Me.fraSignings = New System.Windows.Forms.Panel()
        Me.imgRatingP6 = New System.Windows.Forms.PictureBox()
        Me.labAwayRecord = New System.Windows.Forms.Label()
        Me.fraBubble = New System.Windows.Forms.Panel()
        Me.imgBubbleOverlay = New System.Windows.Forms.PictureBox()
        Me.BubbleOutGrid = New System.Windows.Forms.DataGridView()
        Me.BubbleInGrid = New System.Windows.Forms.DataGridView()
        Me.imgRatingP4 = New System.Windows.Forms.PictureBox()
        Me.fraPolls = New System.Windows.Forms.Panel()
        Me.RPIGrid = New System.Windows.Forms.DataGridView()
        Me.fraNews = New System.Windows.Forms.Panel()
        Me.fraAwards = New System.Windows.Forms.Panel()
        Me.AwardsGrid = New System.Windows.Forms.DataGridView()
        Me.cmbAwardsConf = New System.Windows.Forms.ComboBox()
        Me.imgRatingP2 = New System.Windows.Forms.PictureBox()
        Me.imgRatingP3 = New System.Windows.Forms.PictureBox()
        Me.imgRatingP1 = New System.Windows.Forms.PictureBox()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.labWinPct = New System.Windows.Forms.Label()
        Me.labOppTOPG = New System.Windows.Forms.Label()
        Me.labOppSPG = New System.Windows.Forms.Label()
        Me.labOppRPG = New System.Windows.Forms.Label()
        Me.labOppAPG = New System.Windows.Forms.Label()
        Me.labOppBPG = New System.Windows.Forms.Label()
        Me.labOppPPG = New System.Windows.Forms.Label()
        Me.labTeamTOPG = New System.Windows.Forms.Label()
        Me.labTeamSPG = New System.Windows.Forms.Label()
        Me.labTeamBPG = New System.Windows.Forms.Label()
        Me.labTeamRPG = New System.Windows.Forms.Label()
        Me.labTeamAPG = New System.Windows.Forms.Label()
        Me.labTeamPPG = New System.Windows.Forms.Label()
        Me.imgRatingS2 = New System.Windows.Forms.PictureBox()
        Me.labRPI = New System.Windows.Forms.Label()
        Me.labRank = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.labHomeRecord = New System.Windows.Forms.Label()
        Me.SigningsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraTeamInfo = New System.Windows.Forms.Panel()
        Me.butCloseInfo = New System.Windows.Forms.Button()
        Me.imgJobSecurity = New System.Windows.Forms.PictureBox()
        Me.labExperience = New System.Windows.Forms.Label()
        Me.labAge = New System.Windows.Forms.Label()
        Me.labName = New System.Windows.Forms.Label()
        Me.imgCoachPhoto = New System.Windows.Forms.PictureBox()
        Me.labContract = New System.Windows.Forms.Label()
        Me.labContractYears = New System.Windows.Forms.Label()
        Me.labEarnings = New System.Windows.Forms.Label()
        Me.imgMag1 = New System.Windows.Forms.PictureBox()
        Me.imgMag2 = New System.Windows.Forms.PictureBox()
        Me.imgMag3 = New System.Windows.Forms.PictureBox()
        Me.imgMag4 = New System.Windows.Forms.PictureBox()
        Me.imgMag5 = New System.Windows.Forms.PictureBox()
        Me.labMagName1 = New System.Windows.Forms.Label()
        Me.labMagName2 = New System.Windows.Forms.Label()
        Me.labMagName3 = New System.Windows.Forms.Label()
        Me.labMagName4 = New System.Windows.Forms.Label()
        Me.labMagName5 = New System.Windows.Forms.Label()
        Me.picLeftBar = New System.Windows.Forms.PictureBox()
        Me.picRightBar = New System.Windows.Forms.PictureBox()
        Me.labNews4 = New System.Windows.Forms.Label()
        Me.labNews5 = New System.Windows.Forms.Label()
        Me.labNews10 = New System.Windows.Forms.Label()
        Me.labNews9 = New System.Windows.Forms.Label()
        Me.labNews8 = New System.Windows.Forms.Label()
        Me.labNews7 = New System.Windows.Forms.Label()
        Me.labNews6 = New System.Windows.Forms.Label()
        Me.butDeleteAll = New System.Windows.Forms.Button()
        Me.butNews = New System.Windows.Forms.Button()
        Me.imgMag6 = New System.Windows.Forms.PictureBox()
        Me.labMagName6 = New System.Windows.Forms.Label()
        CType(Me.imgNextDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLastDay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLastC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNextC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLastN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNextN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSigningsTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBubbleTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgInjuriesTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPollsTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonLogo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonLogo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPollLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonPlayer5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonPlayer4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonPlayer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFullCtD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTimeLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCaller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgZoneD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefCrash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffCrash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffPace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerPref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewsTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonOverlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingS5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNewMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmailGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SigningsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingS1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingS4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingS3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNortonTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InjuryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwardsTabOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBubbleOverlay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BubbleOutGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BubbleInGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPIGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRatingS2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgJobSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoachPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMag1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMag2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMag3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMag4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMag5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeftBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRightBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMag6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPhone.SuspendLayout()
        Me.fraPhilosophy.SuspendLayout()
        Me.fraHeader.SuspendLayout()
        Me.fraNorton.SuspendLayout()
        Me.fraEmail.SuspendLayout()
        Me.fraDates.SuspendLayout()
        Me.fraNewsDisplay.SuspendLayout()
        Me.fraInjuries.SuspendLayout()
        Me.fraSignings.SuspendLayout()
        Me.fraBubble.SuspendLayout()
        Me.fraPolls.SuspendLayout()
        Me.fraNews.SuspendLayout()
        Me.fraAwards.SuspendLayout()
        Me.fraTeamInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgNextDay
        '
        Me.imgNextDay.Location = New System.Drawing.Point(244, 62)
        Me.imgNextDay.Name = "imgNextDay"
        Me.imgNextDay.Size = New System.Drawing.Size(16, 8)
        Me.imgNextDay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNextDay.Visible = False
        '
        'imgLastDay
        '
        Me.imgLastDay.Location = New System.Drawing.Point(180, 62)
        Me.imgLastDay.Name = "imgLastDay"
        Me.imgLastDay.Size = New System.Drawing.Size(16, 8)
        Me.imgLastDay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLastDay.Visible = False
        '
        'butNextN
        '
        Me.butNextN.Location = New System.Drawing.Point(354, 474)
        Me.butNextN.Name = "butNextN"
        Me.butNextN.Size = New System.Drawing.Size(56, 22)
        Me.butNextN.TabIndex = 0
        Me.butNextN.BackColor = System.Drawing.Color.DimGray
        Me.butNextN.UseVisualStyleBackColor = False
        Me.butNextN.Text = ">>"
        '
        'butLastN
        '
        Me.butLastN.Location = New System.Drawing.Point(14, 474)
        Me.butLastN.Name = "butLastN"
        Me.butLastN.Size = New System.Drawing.Size(56, 22)
        Me.butLastN.TabIndex = 1
        Me.butLastN.BackColor = System.Drawing.Color.DimGray
        Me.butLastN.UseVisualStyleBackColor = False
        Me.butLastN.Visible = False
        Me.butLastN.Text = "<<"
        '
        'butNextC
        '
        Me.butNextC.Location = New System.Drawing.Point(780, 474)
        Me.butNextC.Name = "butNextC"
        Me.butNextC.Size = New System.Drawing.Size(56, 22)
        Me.butNextC.TabIndex = 2
        Me.butNextC.BackColor = System.Drawing.Color.DimGray
        Me.butNextC.UseVisualStyleBackColor = False
        Me.butNextC.Text = ">>"
        '
        'butLastC
        '
        Me.butLastC.Location = New System.Drawing.Point(440, 474)
        Me.butLastC.Name = "butLastC"
        Me.butLastC.Size = New System.Drawing.Size(56, 22)
        Me.butLastC.TabIndex = 3
        Me.butLastC.BackColor = System.Drawing.Color.DimGray
        Me.butLastC.UseVisualStyleBackColor = False
        Me.butLastC.Visible = False
        Me.butLastC.Text = "<<"
        '
        'imgLastC
        '
        Me.imgLastC.Location = New System.Drawing.Point(500, 474)
        Me.imgLastC.Name = "imgLastC"
        Me.imgLastC.Size = New System.Drawing.Size(16, 16)
        Me.imgLastC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLastC.BackColor = System.Drawing.Color.DimGray
        Me.imgLastC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLastC.Visible = False
        '
        'imgNextC
        '
        Me.imgNextC.Location = New System.Drawing.Point(840, 474)
        Me.imgNextC.Name = "imgNextC"
        Me.imgNextC.Size = New System.Drawing.Size(16, 16)
        Me.imgNextC.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNextC.BackColor = System.Drawing.Color.DimGray
        Me.imgNextC.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgLastN
        '
        Me.imgLastN.Location = New System.Drawing.Point(74, 474)
        Me.imgLastN.Name = "imgLastN"
        Me.imgLastN.Size = New System.Drawing.Size(16, 16)
        Me.imgLastN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLastN.BackColor = System.Drawing.Color.DimGray
        Me.imgLastN.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgLastN.Visible = False
        '
        'imgNextN
        '
        Me.imgNextN.Location = New System.Drawing.Point(414, 474)
        Me.imgNextN.Name = "imgNextN"
        Me.imgNextN.Size = New System.Drawing.Size(16, 16)
        Me.imgNextN.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNextN.BackColor = System.Drawing.Color.DimGray
        Me.imgNextN.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgSigningsTabOff
        '
        Me.imgSigningsTabOff.Location = New System.Drawing.Point(734, 8)
        Me.imgSigningsTabOff.Name = "imgSigningsTabOff"
        Me.imgSigningsTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgSigningsTabOff.Tag = "Signings"
        Me.imgSigningsTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSigningsTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgSigningsTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgBubbleTabOff
        '
        Me.imgBubbleTabOff.Location = New System.Drawing.Point(614, 8)
        Me.imgBubbleTabOff.Name = "imgBubbleTabOff"
        Me.imgBubbleTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgBubbleTabOff.Tag = "Bubble"
        Me.imgBubbleTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBubbleTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgBubbleTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgInjuriesTabOff
        '
        Me.imgInjuriesTabOff.Location = New System.Drawing.Point(494, 8)
        Me.imgInjuriesTabOff.Name = "imgInjuriesTabOff"
        Me.imgInjuriesTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgInjuriesTabOff.Tag = "Injuries"
        Me.imgInjuriesTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgInjuriesTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgInjuriesTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgPollsTabOff
        '
        Me.imgPollsTabOff.Location = New System.Drawing.Point(134, 8)
        Me.imgPollsTabOff.Name = "imgPollsTabOff"
        Me.imgPollsTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgPollsTabOff.Tag = "Polls"
        Me.imgPollsTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPollsTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgPollsTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC21
        '
        Me.labHeadlineC21.Location = New System.Drawing.Point(440, 450)
        Me.labHeadlineC21.Name = "labHeadlineC21"
        Me.labHeadlineC21.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC21.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC21.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC20
        '
        Me.labHeadlineC20.Location = New System.Drawing.Point(440, 431)
        Me.labHeadlineC20.Name = "labHeadlineC20"
        Me.labHeadlineC20.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC20.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC20.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC19
        '
        Me.labHeadlineC19.Location = New System.Drawing.Point(440, 412)
        Me.labHeadlineC19.Name = "labHeadlineC19"
        Me.labHeadlineC19.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC19.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC19.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC18
        '
        Me.labHeadlineC18.Location = New System.Drawing.Point(440, 393)
        Me.labHeadlineC18.Name = "labHeadlineC18"
        Me.labHeadlineC18.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC18.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC18.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC17
        '
        Me.labHeadlineC17.Location = New System.Drawing.Point(440, 374)
        Me.labHeadlineC17.Name = "labHeadlineC17"
        Me.labHeadlineC17.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC17.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC17.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC16
        '
        Me.labHeadlineC16.Location = New System.Drawing.Point(440, 355)
        Me.labHeadlineC16.Name = "labHeadlineC16"
        Me.labHeadlineC16.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC16.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC16.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC15
        '
        Me.labHeadlineC15.Location = New System.Drawing.Point(440, 336)
        Me.labHeadlineC15.Name = "labHeadlineC15"
        Me.labHeadlineC15.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC15.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC15.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labTeamTOPGLeader
        '
        Me.labTeamTOPGLeader.Location = New System.Drawing.Point(280, 240)
        Me.labTeamTOPGLeader.Name = "labTeamTOPGLeader"
        Me.labTeamTOPGLeader.Size = New System.Drawing.Size(290, 18)
        Me.labTeamTOPGLeader.BackColor = System.Drawing.Color.Transparent
        '
        'labHeadlineC14
        '
        Me.labHeadlineC14.Location = New System.Drawing.Point(440, 317)
        Me.labHeadlineC14.Name = "labHeadlineC14"
        Me.labHeadlineC14.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC14.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC14.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC13
        '
        Me.labHeadlineC13.Location = New System.Drawing.Point(440, 298)
        Me.labHeadlineC13.Name = "labHeadlineC13"
        Me.labHeadlineC13.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC13.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC13.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC12
        '
        Me.labHeadlineC12.Location = New System.Drawing.Point(440, 279)
        Me.labHeadlineC12.Name = "labHeadlineC12"
        Me.labHeadlineC12.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC12.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC12.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC11
        '
        Me.labHeadlineC11.Location = New System.Drawing.Point(440, 260)
        Me.labHeadlineC11.Name = "labHeadlineC11"
        Me.labHeadlineC11.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC11.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC11.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC10
        '
        Me.labHeadlineC10.Location = New System.Drawing.Point(440, 241)
        Me.labHeadlineC10.Name = "labHeadlineC10"
        Me.labHeadlineC10.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC10.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC10.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC9
        '
        Me.labHeadlineC9.Location = New System.Drawing.Point(440, 222)
        Me.labHeadlineC9.Name = "labHeadlineC9"
        Me.labHeadlineC9.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC9.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC9.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC8
        '
        Me.labHeadlineC8.Location = New System.Drawing.Point(440, 203)
        Me.labHeadlineC8.Name = "labHeadlineC8"
        Me.labHeadlineC8.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC8.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC8.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC7
        '
        Me.labHeadlineC7.Location = New System.Drawing.Point(440, 184)
        Me.labHeadlineC7.Name = "labHeadlineC7"
        Me.labHeadlineC7.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC7.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC7.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC6
        '
        Me.labHeadlineC6.Location = New System.Drawing.Point(440, 165)
        Me.labHeadlineC6.Name = "labHeadlineC6"
        Me.labHeadlineC6.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC6.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC6.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC5
        '
        Me.labHeadlineC5.Location = New System.Drawing.Point(440, 146)
        Me.labHeadlineC5.Name = "labHeadlineC5"
        Me.labHeadlineC5.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC5.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC5.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC4
        '
        Me.labHeadlineC4.Location = New System.Drawing.Point(440, 127)
        Me.labHeadlineC4.Name = "labHeadlineC4"
        Me.labHeadlineC4.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC4.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC3
        '
        Me.labHeadlineC3.Location = New System.Drawing.Point(440, 108)
        Me.labHeadlineC3.Name = "labHeadlineC3"
        Me.labHeadlineC3.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC3.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC2
        '
        Me.labHeadlineC2.Location = New System.Drawing.Point(440, 89)
        Me.labHeadlineC2.Name = "labHeadlineC2"
        Me.labHeadlineC2.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC2.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineC1
        '
        Me.labHeadlineC1.Location = New System.Drawing.Point(440, 70)
        Me.labHeadlineC1.Name = "labHeadlineC1"
        Me.labHeadlineC1.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineC1.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineC1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN21
        '
        Me.labHeadlineN21.Location = New System.Drawing.Point(14, 450)
        Me.labHeadlineN21.Name = "labHeadlineN21"
        Me.labHeadlineN21.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN21.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN21.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN20
        '
        Me.labHeadlineN20.Location = New System.Drawing.Point(14, 431)
        Me.labHeadlineN20.Name = "labHeadlineN20"
        Me.labHeadlineN20.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN20.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN20.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN19
        '
        Me.labHeadlineN19.Location = New System.Drawing.Point(14, 412)
        Me.labHeadlineN19.Name = "labHeadlineN19"
        Me.labHeadlineN19.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN19.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN19.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN18
        '
        Me.labHeadlineN18.Location = New System.Drawing.Point(14, 393)
        Me.labHeadlineN18.Name = "labHeadlineN18"
        Me.labHeadlineN18.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN18.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN18.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN17
        '
        Me.labHeadlineN17.Location = New System.Drawing.Point(14, 374)
        Me.labHeadlineN17.Name = "labHeadlineN17"
        Me.labHeadlineN17.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN17.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN17.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN16
        '
        Me.labHeadlineN16.Location = New System.Drawing.Point(14, 355)
        Me.labHeadlineN16.Name = "labHeadlineN16"
        Me.labHeadlineN16.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN16.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN16.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN15
        '
        Me.labHeadlineN15.Location = New System.Drawing.Point(14, 336)
        Me.labHeadlineN15.Name = "labHeadlineN15"
        Me.labHeadlineN15.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN15.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN15.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'butPoll0
        '
        Me.butPoll0.Location = New System.Drawing.Point(6, 8)
        Me.butPoll0.Name = "butPoll0"
        Me.butPoll0.Size = New System.Drawing.Size(104, 26)
        Me.butPoll0.TabIndex = 4
        Me.butPoll0.BackColor = System.Drawing.Color.DimGray
        Me.butPoll0.UseVisualStyleBackColor = False
        Me.butPoll0.Text = "Media Poll"
        '
        'imgRPI
        '
        Me.imgRPI.Location = New System.Drawing.Point(480, 170)
        Me.imgRPI.Name = "imgRPI"
        Me.imgRPI.Size = New System.Drawing.Size(120, 40)
        Me.imgRPI.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'imgNortonLogo5
        '
        Me.imgNortonLogo5.Location = New System.Drawing.Point(732, 136)
        Me.imgNortonLogo5.Name = "imgNortonLogo5"
        Me.imgNortonLogo5.Size = New System.Drawing.Size(60, 60)
        Me.imgNortonLogo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labSPG5
        '
        Me.labSPG5.Location = New System.Drawing.Point(678, 358)
        Me.labSPG5.Name = "labSPG5"
        Me.labSPG5.Size = New System.Drawing.Size(162, 18)
        Me.labSPG5.BackColor = System.Drawing.Color.Transparent
        '
        'butPoll2
        '
        Me.butPoll2.Location = New System.Drawing.Point(226, 8)
        Me.butPoll2.Name = "butPoll2"
        Me.butPoll2.Size = New System.Drawing.Size(104, 26)
        Me.butPoll2.TabIndex = 5
        Me.butPoll2.BackColor = System.Drawing.Color.DimGray
        Me.butPoll2.UseVisualStyleBackColor = False
        Me.butPoll2.Text = "RPI"
        '
        'labAPG5
        '
        Me.labAPG5.Location = New System.Drawing.Point(678, 314)
        Me.labAPG5.Name = "labAPG5"
        Me.labAPG5.Size = New System.Drawing.Size(162, 18)
        Me.labAPG5.BackColor = System.Drawing.Color.Transparent
        '
        'butPoll1
        '
        Me.butPoll1.Location = New System.Drawing.Point(116, 8)
        Me.butPoll1.Name = "butPoll1"
        Me.butPoll1.Size = New System.Drawing.Size(104, 26)
        Me.butPoll1.TabIndex = 6
        Me.butPoll1.BackColor = System.Drawing.Color.DimGray
        Me.butPoll1.UseVisualStyleBackColor = False
        Me.butPoll1.Text = "Coaches Poll"
        '
        'labBPG5
        '
        Me.labBPG5.Location = New System.Drawing.Point(678, 336)
        Me.labBPG5.Name = "labBPG5"
        Me.labBPG5.Size = New System.Drawing.Size(162, 18)
        Me.labBPG5.BackColor = System.Drawing.Color.Transparent
        '
        'labRPG5
        '
        Me.labRPG5.Location = New System.Drawing.Point(678, 292)
        Me.labRPG5.Name = "labRPG5"
        Me.labRPG5.Size = New System.Drawing.Size(162, 18)
        Me.labRPG5.BackColor = System.Drawing.Color.Transparent
        '
        'labPPG5
        '
        Me.labPPG5.Location = New System.Drawing.Point(678, 270)
        Me.labPPG5.Name = "labPPG5"
        Me.labPPG5.Size = New System.Drawing.Size(162, 18)
        Me.labPPG5.BackColor = System.Drawing.Color.Transparent
        '
        'labPlayerName5
        '
        Me.labPlayerName5.Location = New System.Drawing.Point(678, 204)
        Me.labPlayerName5.Name = "labPlayerName5"
        Me.labPlayerName5.Size = New System.Drawing.Size(162, 18)
        Me.labPlayerName5.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamName5
        '
        Me.labTeamName5.Location = New System.Drawing.Point(678, 226)
        Me.labTeamName5.Name = "labTeamName5"
        Me.labTeamName5.Size = New System.Drawing.Size(162, 18)
        Me.labTeamName5.BackColor = System.Drawing.Color.Transparent
        '
        'labHeadlineN14
        '
        Me.labHeadlineN14.Location = New System.Drawing.Point(14, 317)
        Me.labHeadlineN14.Name = "labHeadlineN14"
        Me.labHeadlineN14.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN14.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN14.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgNortonLogo4
        '
        Me.imgNortonLogo4.Location = New System.Drawing.Point(564, 136)
        Me.imgNortonLogo4.Name = "imgNortonLogo4"
        Me.imgNortonLogo4.Size = New System.Drawing.Size(60, 60)
        Me.imgNortonLogo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labBPG4
        '
        Me.labBPG4.Location = New System.Drawing.Point(510, 336)
        Me.labBPG4.Name = "labBPG4"
        Me.labBPG4.Size = New System.Drawing.Size(162, 18)
        Me.labBPG4.BackColor = System.Drawing.Color.Transparent
        '
        'labAPG4
        '
        Me.labAPG4.Location = New System.Drawing.Point(510, 314)
        Me.labAPG4.Name = "labAPG4"
        Me.labAPG4.Size = New System.Drawing.Size(162, 18)
        Me.labAPG4.BackColor = System.Drawing.Color.Transparent
        '
        'imgPollLogo
        '
        Me.imgPollLogo.Location = New System.Drawing.Point(480, 40)
        Me.imgPollLogo.Name = "imgPollLogo"
        Me.imgPollLogo.Size = New System.Drawing.Size(120, 120)
        Me.imgPollLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labPosition5
        '
        Me.labPosition5.Location = New System.Drawing.Point(678, 248)
        Me.labPosition5.Name = "labPosition5"
        Me.labPosition5.Size = New System.Drawing.Size(162, 18)
        Me.labPosition5.BackColor = System.Drawing.Color.Transparent
        '
        'imgNortonPlayer5
        '
        Me.imgNortonPlayer5.Location = New System.Drawing.Point(712, 10)
        Me.imgNortonPlayer5.Name = "imgNortonPlayer5"
        Me.imgNortonPlayer5.Size = New System.Drawing.Size(100, 120)
        Me.imgNortonPlayer5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labSPG4
        '
        Me.labSPG4.Location = New System.Drawing.Point(510, 358)
        Me.labSPG4.Name = "labSPG4"
        Me.labSPG4.Size = New System.Drawing.Size(162, 18)
        Me.labSPG4.BackColor = System.Drawing.Color.Transparent
        '
        'labRPG4
        '
        Me.labRPG4.Location = New System.Drawing.Point(510, 292)
        Me.labRPG4.Name = "labRPG4"
        Me.labRPG4.Size = New System.Drawing.Size(162, 18)
        Me.labRPG4.BackColor = System.Drawing.Color.Transparent
        '
        'labPPG4
        '
        Me.labPPG4.Location = New System.Drawing.Point(510, 270)
        Me.labPPG4.Name = "labPPG4"
        Me.labPPG4.Size = New System.Drawing.Size(162, 18)
        Me.labPPG4.BackColor = System.Drawing.Color.Transparent
        '
        'labPlayerName4
        '
        Me.labPlayerName4.Location = New System.Drawing.Point(510, 204)
        Me.labPlayerName4.Name = "labPlayerName4"
        Me.labPlayerName4.Size = New System.Drawing.Size(162, 18)
        Me.labPlayerName4.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamName4
        '
        Me.labTeamName4.Location = New System.Drawing.Point(510, 226)
        Me.labTeamName4.Name = "labTeamName4"
        Me.labTeamName4.Size = New System.Drawing.Size(162, 18)
        Me.labTeamName4.BackColor = System.Drawing.Color.Transparent
        '
        'labPosition4
        '
        Me.labPosition4.Location = New System.Drawing.Point(510, 248)
        Me.labPosition4.Name = "labPosition4"
        Me.labPosition4.Size = New System.Drawing.Size(162, 18)
        Me.labPosition4.BackColor = System.Drawing.Color.Transparent
        '
        'imgNortonPlayer4
        '
        Me.imgNortonPlayer4.Location = New System.Drawing.Point(544, 10)
        Me.imgNortonPlayer4.Name = "imgNortonPlayer4"
        Me.imgNortonPlayer4.Size = New System.Drawing.Size(100, 120)
        Me.imgNortonPlayer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'imgNortonLogo3
        '
        Me.imgNortonLogo3.Location = New System.Drawing.Point(396, 136)
        Me.imgNortonLogo3.Name = "imgNortonLogo3"
        Me.imgNortonLogo3.Size = New System.Drawing.Size(60, 60)
        Me.imgNortonLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labSPG3
        '
        Me.labSPG3.Location = New System.Drawing.Point(342, 358)
        Me.labSPG3.Name = "labSPG3"
        Me.labSPG3.Size = New System.Drawing.Size(162, 18)
        Me.labSPG3.BackColor = System.Drawing.Color.Transparent
        '
        'labBPG3
        '
        Me.labBPG3.Location = New System.Drawing.Point(342, 336)
        Me.labBPG3.Name = "labBPG3"
        Me.labBPG3.Size = New System.Drawing.Size(162, 18)
        Me.labBPG3.BackColor = System.Drawing.Color.Transparent
        '
        'labAPG3
        '
        Me.labAPG3.Location = New System.Drawing.Point(342, 314)
        Me.labAPG3.Name = "labAPG3"
        Me.labAPG3.Size = New System.Drawing.Size(162, 18)
        Me.labAPG3.BackColor = System.Drawing.Color.Transparent
        '
        'labRPG3
        '
        Me.labRPG3.Location = New System.Drawing.Point(342, 292)
        Me.labRPG3.Name = "labRPG3"
        Me.labRPG3.Size = New System.Drawing.Size(162, 18)
        Me.labRPG3.BackColor = System.Drawing.Color.Transparent
        '
        'labPPG3
        '
        Me.labPPG3.Location = New System.Drawing.Point(342, 270)
        Me.labPPG3.Name = "labPPG3"
        Me.labPPG3.Size = New System.Drawing.Size(162, 18)
        Me.labPPG3.BackColor = System.Drawing.Color.Transparent
        '
        'labPlayerName3
        '
        Me.labPlayerName3.Location = New System.Drawing.Point(342, 204)
        Me.labPlayerName3.Name = "labPlayerName3"
        Me.labPlayerName3.Size = New System.Drawing.Size(162, 18)
        Me.labPlayerName3.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamName3
        '
        Me.labTeamName3.Location = New System.Drawing.Point(342, 226)
        Me.labTeamName3.Name = "labTeamName3"
        Me.labTeamName3.Size = New System.Drawing.Size(162, 18)
        Me.labTeamName3.BackColor = System.Drawing.Color.Transparent
        '
        'labPosition3
        '
        Me.labPosition3.Location = New System.Drawing.Point(342, 248)
        Me.labPosition3.Name = "labPosition3"
        Me.labPosition3.Size = New System.Drawing.Size(162, 18)
        Me.labPosition3.BackColor = System.Drawing.Color.Transparent
        '
        'imgNortonPlayer3
        '
        Me.imgNortonPlayer3.Location = New System.Drawing.Point(376, 10)
        Me.imgNortonPlayer3.Name = "imgNortonPlayer3"
        Me.imgNortonPlayer3.Size = New System.Drawing.Size(100, 120)
        Me.imgNortonPlayer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'imgNortonLogo2
        '
        Me.imgNortonLogo2.Location = New System.Drawing.Point(228, 136)
        Me.imgNortonLogo2.Name = "imgNortonLogo2"
        Me.imgNortonLogo2.Size = New System.Drawing.Size(60, 60)
        Me.imgNortonLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labSPG2
        '
        Me.labSPG2.Location = New System.Drawing.Point(174, 358)
        Me.labSPG2.Name = "labSPG2"
        Me.labSPG2.Size = New System.Drawing.Size(162, 18)
        Me.labSPG2.BackColor = System.Drawing.Color.Transparent
        '
        'labBPG2
        '
        Me.labBPG2.Location = New System.Drawing.Point(174, 336)
        Me.labBPG2.Name = "labBPG2"
        Me.labBPG2.Size = New System.Drawing.Size(162, 18)
        Me.labBPG2.BackColor = System.Drawing.Color.Transparent
        '
        'labAPG2
        '
        Me.labAPG2.Location = New System.Drawing.Point(174, 314)
        Me.labAPG2.Name = "labAPG2"
        Me.labAPG2.Size = New System.Drawing.Size(162, 18)
        Me.labAPG2.BackColor = System.Drawing.Color.Transparent
        '
        'labDay1
        '
        Me.labDay1.Location = New System.Drawing.Point(4, 2)
        Me.labDay1.Name = "labDay1"
        Me.labDay1.Size = New System.Drawing.Size(78, 16)
        Me.labDay1.BackColor = System.Drawing.Color.Transparent
        '
        'labHeadlineN13
        '
        Me.labHeadlineN13.Location = New System.Drawing.Point(14, 298)
        Me.labHeadlineN13.Name = "labHeadlineN13"
        Me.labHeadlineN13.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN13.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN13.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labGame1
        '
        Me.labGame1.Location = New System.Drawing.Point(4, 62)
        Me.labGame1.Name = "labGame1"
        Me.labGame1.Size = New System.Drawing.Size(78, 60)
        Me.labGame1.BackColor = System.Drawing.Color.Transparent
        '
        'labResponse5
        '
        Me.labResponse5.Location = New System.Drawing.Point(40, 362)
        Me.labResponse5.Name = "labResponse5"
        Me.labResponse5.Size = New System.Drawing.Size(530, 18)
        Me.labResponse5.BackColor = System.Drawing.Color.Transparent
        Me.labResponse5.Visible = False
        '
        'imgLogo1
        '
        Me.imgLogo1.Location = New System.Drawing.Point(23, 20)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labResponse4
        '
        Me.labResponse4.Location = New System.Drawing.Point(40, 332)
        Me.labResponse4.Name = "labResponse4"
        Me.labResponse4.Size = New System.Drawing.Size(530, 18)
        Me.labResponse4.BackColor = System.Drawing.Color.Transparent
        Me.labResponse4.Visible = False
        '
        'labDay2
        '
        Me.labDay2.Location = New System.Drawing.Point(84, 2)
        Me.labDay2.Name = "labDay2"
        Me.labDay2.Size = New System.Drawing.Size(78, 16)
        Me.labDay2.BackColor = System.Drawing.Color.Transparent
        '
        'labResponse3
        '
        Me.labResponse3.Location = New System.Drawing.Point(40, 302)
        Me.labResponse3.Name = "labResponse3"
        Me.labResponse3.Size = New System.Drawing.Size(530, 18)
        Me.labResponse3.BackColor = System.Drawing.Color.Transparent
        Me.labResponse3.Visible = False
        '
        'labResponse2
        '
        Me.labResponse2.Location = New System.Drawing.Point(40, 272)
        Me.labResponse2.Name = "labResponse2"
        Me.labResponse2.Size = New System.Drawing.Size(530, 18)
        Me.labResponse2.BackColor = System.Drawing.Color.Transparent
        Me.labResponse2.Visible = False
        '
        'imgLogo2
        '
        Me.imgLogo2.Location = New System.Drawing.Point(103, 20)
        Me.imgLogo2.Name = "imgLogo2"
        Me.imgLogo2.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labResponse1
        '
        Me.labResponse1.Location = New System.Drawing.Point(40, 242)
        Me.labResponse1.Name = "labResponse1"
        Me.labResponse1.Size = New System.Drawing.Size(530, 18)
        Me.labResponse1.BackColor = System.Drawing.Color.Transparent
        Me.labResponse1.Visible = False
        '
        'labResponse0
        '
        Me.labResponse0.Location = New System.Drawing.Point(40, 212)
        Me.labResponse0.Name = "labResponse0"
        Me.labResponse0.Size = New System.Drawing.Size(530, 18)
        Me.labResponse0.BackColor = System.Drawing.Color.Transparent
        Me.labResponse0.Visible = False
        '
        'cmbSubject
        '
        Me.cmbSubject.Location = New System.Drawing.Point(10, 176)
        Me.cmbSubject.Name = "cmbSubject"
        Me.cmbSubject.Size = New System.Drawing.Size(200, 21)
        Me.cmbSubject.TabIndex = 7
        Me.cmbSubject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'labGame2
        '
        Me.labGame2.Location = New System.Drawing.Point(84, 62)
        Me.labGame2.Name = "labGame2"
        Me.labGame2.Size = New System.Drawing.Size(78, 60)
        Me.labGame2.BackColor = System.Drawing.Color.Transparent
        '
        'butClosePhilosophy
        '
        Me.butClosePhilosophy.Location = New System.Drawing.Point(480, 262)
        Me.butClosePhilosophy.Name = "butClosePhilosophy"
        Me.butClosePhilosophy.Size = New System.Drawing.Size(90, 26)
        Me.butClosePhilosophy.TabIndex = 8
        Me.butClosePhilosophy.BackColor = System.Drawing.Color.DimGray
        Me.butClosePhilosophy.UseVisualStyleBackColor = False
        Me.butClosePhilosophy.Text = "Close"
        '
        'labCallerResponse
        '
        Me.labCallerResponse.Location = New System.Drawing.Point(120, 70)
        Me.labCallerResponse.Name = "labCallerResponse"
        Me.labCallerResponse.Size = New System.Drawing.Size(450, 94)
        Me.labCallerResponse.BackColor = System.Drawing.Color.Transparent
        '
        'BubbleOutGridSource
        '
        '
        'imgFullCtD
        '
        Me.imgFullCtD.Location = New System.Drawing.Point(200, 140)
        Me.imgFullCtD.Name = "imgFullCtD"
        Me.imgFullCtD.Size = New System.Drawing.Size(75, 8)
        Me.imgFullCtD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgFullCtD.BackColor = System.Drawing.Color.SteelBlue
        '
        'fraPhone
        '
        Me.fraPhone.Controls.Add(Me.labResponse5)
        Me.fraPhone.Controls.Add(Me.labResponse4)
        Me.fraPhone.Controls.Add(Me.labResponse3)
        Me.fraPhone.Controls.Add(Me.labResponse2)
        Me.fraPhone.Controls.Add(Me.labResponse1)
        Me.fraPhone.Controls.Add(Me.labResponse0)
        Me.fraPhone.Controls.Add(Me.cmbSubject)
        Me.fraPhone.Controls.Add(Me.labCallerResponse)
        Me.fraPhone.Controls.Add(Me.imgTimeLeft)
        Me.fraPhone.Controls.Add(Me.cmbCallGroup)
        Me.fraPhone.Controls.Add(Me.butResponse5)
        Me.fraPhone.Controls.Add(Me.butResponse4)
        Me.fraPhone.Controls.Add(Me.butResponse3)
        Me.fraPhone.Controls.Add(Me.butResponse2)
        Me.fraPhone.Controls.Add(Me.butResponse1)
        Me.fraPhone.Controls.Add(Me.butResponse0)
        Me.fraPhone.Controls.Add(Me.labCaller)
        Me.fraPhone.Controls.Add(Me.butDial)
        Me.fraPhone.Controls.Add(Me.imgCaller)
        Me.fraPhone.Controls.Add(Me.cmbCallList)
        Me.fraPhone.Controls.Add(Me.butClosePhone)
        Me.fraPhone.Location = New System.Drawing.Point(215, 49)
        Me.fraPhone.Name = "fraPhone"
        Me.fraPhone.Size = New System.Drawing.Size(584, 543)
        Me.fraPhone.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraPhone.Visible = False
        Me.fraPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'imgTimeLeft
        '
        Me.imgTimeLeft.Location = New System.Drawing.Point(430, 48)
        Me.imgTimeLeft.Name = "imgTimeLeft"
        Me.imgTimeLeft.Size = New System.Drawing.Size(75, 10)
        Me.imgTimeLeft.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTimeLeft.BackColor = System.Drawing.Color.LimeGreen
        '
        'cmbCallGroup
        '
        Me.cmbCallGroup.Location = New System.Drawing.Point(10, 10)
        Me.cmbCallGroup.Name = "cmbCallGroup"
        Me.cmbCallGroup.Size = New System.Drawing.Size(180, 21)
        Me.cmbCallGroup.TabIndex = 9
        Me.cmbCallGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butResponse5
        '
        Me.butResponse5.Location = New System.Drawing.Point(10, 358)
        Me.butResponse5.Name = "butResponse5"
        Me.butResponse5.Size = New System.Drawing.Size(24, 24)
        Me.butResponse5.TabIndex = 10
        Me.butResponse5.BackColor = System.Drawing.Color.DimGray
        Me.butResponse5.UseVisualStyleBackColor = False
        Me.butResponse5.Visible = False
        '
        'butResponse4
        '
        Me.butResponse4.Location = New System.Drawing.Point(10, 328)
        Me.butResponse4.Name = "butResponse4"
        Me.butResponse4.Size = New System.Drawing.Size(24, 24)
        Me.butResponse4.TabIndex = 11
        Me.butResponse4.BackColor = System.Drawing.Color.DimGray
        Me.butResponse4.UseVisualStyleBackColor = False
        Me.butResponse4.Visible = False
        '
        'butResponse3
        '
        Me.butResponse3.Location = New System.Drawing.Point(10, 298)
        Me.butResponse3.Name = "butResponse3"
        Me.butResponse3.Size = New System.Drawing.Size(24, 24)
        Me.butResponse3.TabIndex = 12
        Me.butResponse3.BackColor = System.Drawing.Color.DimGray
        Me.butResponse3.UseVisualStyleBackColor = False
        Me.butResponse3.Visible = False
        '
        'butResponse2
        '
        Me.butResponse2.Location = New System.Drawing.Point(10, 268)
        Me.butResponse2.Name = "butResponse2"
        Me.butResponse2.Size = New System.Drawing.Size(24, 24)
        Me.butResponse2.TabIndex = 13
        Me.butResponse2.BackColor = System.Drawing.Color.DimGray
        Me.butResponse2.UseVisualStyleBackColor = False
        Me.butResponse2.Visible = False
        '
        'butResponse1
        '
        Me.butResponse1.Location = New System.Drawing.Point(10, 238)
        Me.butResponse1.Name = "butResponse1"
        Me.butResponse1.Size = New System.Drawing.Size(24, 24)
        Me.butResponse1.TabIndex = 14
        Me.butResponse1.BackColor = System.Drawing.Color.DimGray
        Me.butResponse1.UseVisualStyleBackColor = False
        Me.butResponse1.Visible = False
        '
        'butResponse0
        '
        Me.butResponse0.Location = New System.Drawing.Point(10, 208)
        Me.butResponse0.Name = "butResponse0"
        Me.butResponse0.Size = New System.Drawing.Size(24, 24)
        Me.butResponse0.TabIndex = 15
        Me.butResponse0.BackColor = System.Drawing.Color.DimGray
        Me.butResponse0.UseVisualStyleBackColor = False
        Me.butResponse0.Visible = False
        '
        'labCaller
        '
        Me.labCaller.Location = New System.Drawing.Point(120, 44)
        Me.labCaller.Name = "labCaller"
        Me.labCaller.Size = New System.Drawing.Size(300, 20)
        Me.labCaller.BackColor = System.Drawing.Color.Transparent
        '
        'butDial
        '
        Me.butDial.Location = New System.Drawing.Point(452, 9)
        Me.butDial.Name = "butDial"
        Me.butDial.Size = New System.Drawing.Size(60, 23)
        Me.butDial.TabIndex = 16
        Me.butDial.BackColor = System.Drawing.Color.DimGray
        Me.butDial.UseVisualStyleBackColor = False
        Me.butDial.Text = "Dial"
        '
        'imgCaller
        '
        Me.imgCaller.Location = New System.Drawing.Point(10, 44)
        Me.imgCaller.Name = "imgCaller"
        Me.imgCaller.Size = New System.Drawing.Size(100, 120)
        Me.imgCaller.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'cmbCallList
        '
        Me.cmbCallList.Location = New System.Drawing.Point(196, 10)
        Me.cmbCallList.Name = "cmbCallList"
        Me.cmbCallList.Size = New System.Drawing.Size(250, 21)
        Me.cmbCallList.TabIndex = 17
        Me.cmbCallList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butClosePhone
        '
        Me.butClosePhone.Location = New System.Drawing.Point(518, 9)
        Me.butClosePhone.Name = "butClosePhone"
        Me.butClosePhone.Size = New System.Drawing.Size(60, 23)
        Me.butClosePhone.TabIndex = 18
        Me.butClosePhone.BackColor = System.Drawing.Color.DimGray
        Me.butClosePhone.UseVisualStyleBackColor = False
        Me.butClosePhone.Text = "Close"
        '
        'fraPhilosophy
        '
        Me.fraPhilosophy.Controls.Add(Me.butClosePhilosophy)
        Me.fraPhilosophy.Controls.Add(Me.imgFullCtD)
        Me.fraPhilosophy.Controls.Add(Me.imgZoneD)
        Me.fraPhilosophy.Controls.Add(Me.imgDefCrash)
        Me.fraPhilosophy.Controls.Add(Me.imgOffCrash)
        Me.fraPhilosophy.Controls.Add(Me.imgOffPace)
        Me.fraPhilosophy.Controls.Add(Me.imgDefIntensity)
        Me.fraPhilosophy.Controls.Add(Me.imgPlayerPref)
        Me.fraPhilosophy.Controls.Add(Me.imgRotation)
        Me.fraPhilosophy.Controls.Add(Me.txtFullCtD)
        Me.fraPhilosophy.Controls.Add(Me.txtZoneD)
        Me.fraPhilosophy.Controls.Add(Me.txtDefCrash)
        Me.fraPhilosophy.Controls.Add(Me.txtOffCrash)
        Me.fraPhilosophy.Controls.Add(Me.txtOffPace)
        Me.fraPhilosophy.Controls.Add(Me.txtDefIntensity)
        Me.fraPhilosophy.Controls.Add(Me.txtPlayerPref)
        Me.fraPhilosophy.Controls.Add(Me.txtRotation)
        Me.fraPhilosophy.Controls.Add(Me.butSaveChanges)
        Me.fraPhilosophy.Location = New System.Drawing.Point(217, 88)
        Me.fraPhilosophy.Name = "fraPhilosophy"
        Me.fraPhilosophy.Size = New System.Drawing.Size(580, 300)
        Me.fraPhilosophy.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraPhilosophy.Visible = False
        Me.fraPhilosophy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'imgZoneD
        '
        Me.imgZoneD.Location = New System.Drawing.Point(200, 170)
        Me.imgZoneD.Name = "imgZoneD"
        Me.imgZoneD.Size = New System.Drawing.Size(75, 8)
        Me.imgZoneD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgZoneD.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgDefCrash
        '
        Me.imgDefCrash.Location = New System.Drawing.Point(200, 230)
        Me.imgDefCrash.Name = "imgDefCrash"
        Me.imgDefCrash.Size = New System.Drawing.Size(75, 8)
        Me.imgDefCrash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgDefCrash.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgOffCrash
        '
        Me.imgOffCrash.Location = New System.Drawing.Point(200, 200)
        Me.imgOffCrash.Name = "imgOffCrash"
        Me.imgOffCrash.Size = New System.Drawing.Size(75, 8)
        Me.imgOffCrash.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgOffCrash.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgOffPace
        '
        Me.imgOffPace.Location = New System.Drawing.Point(200, 110)
        Me.imgOffPace.Name = "imgOffPace"
        Me.imgOffPace.Size = New System.Drawing.Size(75, 8)
        Me.imgOffPace.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgOffPace.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgDefIntensity
        '
        Me.imgDefIntensity.Location = New System.Drawing.Point(200, 80)
        Me.imgDefIntensity.Name = "imgDefIntensity"
        Me.imgDefIntensity.Size = New System.Drawing.Size(75, 8)
        Me.imgDefIntensity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgDefIntensity.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgPlayerPref
        '
        Me.imgPlayerPref.Location = New System.Drawing.Point(200, 50)
        Me.imgPlayerPref.Name = "imgPlayerPref"
        Me.imgPlayerPref.Size = New System.Drawing.Size(75, 8)
        Me.imgPlayerPref.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayerPref.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgRotation
        '
        Me.imgRotation.Location = New System.Drawing.Point(200, 20)
        Me.imgRotation.Name = "imgRotation"
        Me.imgRotation.Size = New System.Drawing.Size(75, 8)
        Me.imgRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRotation.BackColor = System.Drawing.Color.SteelBlue
        '
        'txtFullCtD
        '
        Me.txtFullCtD.Location = New System.Drawing.Point(150, 134)
        Me.txtFullCtD.Name = "txtFullCtD"
        Me.txtFullCtD.Size = New System.Drawing.Size(40, 20)
        Me.txtFullCtD.TabIndex = 19
        '
        'txtZoneD
        '
        Me.txtZoneD.Location = New System.Drawing.Point(150, 164)
        Me.txtZoneD.Name = "txtZoneD"
        Me.txtZoneD.Size = New System.Drawing.Size(40, 20)
        Me.txtZoneD.TabIndex = 20
        '
        'txtDefCrash
        '
        Me.txtDefCrash.Location = New System.Drawing.Point(150, 224)
        Me.txtDefCrash.Name = "txtDefCrash"
        Me.txtDefCrash.Size = New System.Drawing.Size(40, 20)
        Me.txtDefCrash.TabIndex = 21
        '
        'txtOffCrash
        '
        Me.txtOffCrash.Location = New System.Drawing.Point(150, 194)
        Me.txtOffCrash.Name = "txtOffCrash"
        Me.txtOffCrash.Size = New System.Drawing.Size(40, 20)
        Me.txtOffCrash.TabIndex = 22
        '
        'txtOffPace
        '
        Me.txtOffPace.Location = New System.Drawing.Point(150, 104)
        Me.txtOffPace.Name = "txtOffPace"
        Me.txtOffPace.Size = New System.Drawing.Size(40, 20)
        Me.txtOffPace.TabIndex = 23
        '
        'txtDefIntensity
        '
        Me.txtDefIntensity.Location = New System.Drawing.Point(150, 74)
        Me.txtDefIntensity.Name = "txtDefIntensity"
        Me.txtDefIntensity.Size = New System.Drawing.Size(40, 20)
        Me.txtDefIntensity.TabIndex = 24
        '
        'txtPlayerPref
        '
        Me.txtPlayerPref.Location = New System.Drawing.Point(150, 44)
        Me.txtPlayerPref.Name = "txtPlayerPref"
        Me.txtPlayerPref.Size = New System.Drawing.Size(40, 20)
        Me.txtPlayerPref.TabIndex = 25
        '
        'txtRotation
        '
        Me.txtRotation.Location = New System.Drawing.Point(150, 14)
        Me.txtRotation.Name = "txtRotation"
        Me.txtRotation.Size = New System.Drawing.Size(40, 20)
        Me.txtRotation.TabIndex = 26
        '
        'butSaveChanges
        '
        Me.butSaveChanges.Location = New System.Drawing.Point(380, 262)
        Me.butSaveChanges.Name = "butSaveChanges"
        Me.butSaveChanges.Size = New System.Drawing.Size(90, 26)
        Me.butSaveChanges.TabIndex = 27
        Me.butSaveChanges.BackColor = System.Drawing.Color.DimGray
        Me.butSaveChanges.UseVisualStyleBackColor = False
        Me.butSaveChanges.Text = "Save"
        '
        'BubbleInGridSource
        '
        '
        'labDay3
        '
        Me.labDay3.Location = New System.Drawing.Point(164, 2)
        Me.labDay3.Name = "labDay3"
        Me.labDay3.Size = New System.Drawing.Size(78, 16)
        Me.labDay3.BackColor = System.Drawing.Color.Transparent
        '
        'labGame3
        '
        Me.labGame3.Location = New System.Drawing.Point(164, 62)
        Me.labGame3.Name = "labGame3"
        Me.labGame3.Size = New System.Drawing.Size(78, 60)
        Me.labGame3.BackColor = System.Drawing.Color.Transparent
        '
        'imgLogo3
        '
        Me.imgLogo3.Location = New System.Drawing.Point(183, 20)
        Me.imgLogo3.Name = "imgLogo3"
        Me.imgLogo3.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labHeadlineN8
        '
        Me.labHeadlineN8.Location = New System.Drawing.Point(14, 203)
        Me.labHeadlineN8.Name = "labHeadlineN8"
        Me.labHeadlineN8.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN8.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN8.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN9
        '
        Me.labHeadlineN9.Location = New System.Drawing.Point(14, 222)
        Me.labHeadlineN9.Name = "labHeadlineN9"
        Me.labHeadlineN9.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN9.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN9.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN12
        '
        Me.labHeadlineN12.Location = New System.Drawing.Point(14, 279)
        Me.labHeadlineN12.Name = "labHeadlineN12"
        Me.labHeadlineN12.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN12.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN12.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN11
        '
        Me.labHeadlineN11.Location = New System.Drawing.Point(14, 260)
        Me.labHeadlineN11.Name = "labHeadlineN11"
        Me.labHeadlineN11.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN11.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN11.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN10
        '
        Me.labHeadlineN10.Location = New System.Drawing.Point(14, 241)
        Me.labHeadlineN10.Name = "labHeadlineN10"
        Me.labHeadlineN10.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN10.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN10.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN7
        '
        Me.labHeadlineN7.Location = New System.Drawing.Point(14, 184)
        Me.labHeadlineN7.Name = "labHeadlineN7"
        Me.labHeadlineN7.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN7.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN7.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN6
        '
        Me.labHeadlineN6.Location = New System.Drawing.Point(14, 165)
        Me.labHeadlineN6.Name = "labHeadlineN6"
        Me.labHeadlineN6.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN6.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN6.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN5
        '
        Me.labHeadlineN5.Location = New System.Drawing.Point(14, 146)
        Me.labHeadlineN5.Name = "labHeadlineN5"
        Me.labHeadlineN5.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN5.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN5.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN4
        '
        Me.labHeadlineN4.Location = New System.Drawing.Point(14, 127)
        Me.labHeadlineN4.Name = "labHeadlineN4"
        Me.labHeadlineN4.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN4.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN3
        '
        Me.labHeadlineN3.Location = New System.Drawing.Point(14, 108)
        Me.labHeadlineN3.Name = "labHeadlineN3"
        Me.labHeadlineN3.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN3.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN2
        '
        Me.labHeadlineN2.Location = New System.Drawing.Point(14, 89)
        Me.labHeadlineN2.Name = "labHeadlineN2"
        Me.labHeadlineN2.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN2.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadlineN1
        '
        Me.labHeadlineN1.Location = New System.Drawing.Point(14, 70)
        Me.labHeadlineN1.Name = "labHeadlineN1"
        Me.labHeadlineN1.Size = New System.Drawing.Size(416, 17)
        Me.labHeadlineN1.BackColor = System.Drawing.Color.Transparent
        Me.labHeadlineN1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'cmbNewsDay
        '
        Me.cmbNewsDay.Location = New System.Drawing.Point(14, 40)
        Me.cmbNewsDay.Name = "cmbNewsDay"
        Me.cmbNewsDay.Size = New System.Drawing.Size(160, 21)
        Me.cmbNewsDay.TabIndex = 28
        Me.cmbNewsDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'butCloseNewsFra
        '
        Me.butCloseNewsFra.Location = New System.Drawing.Point(770, 40)
        Me.butCloseNewsFra.Name = "butCloseNewsFra"
        Me.butCloseNewsFra.Size = New System.Drawing.Size(86, 22)
        Me.butCloseNewsFra.TabIndex = 29
        Me.butCloseNewsFra.BackColor = System.Drawing.Color.DimGray
        Me.butCloseNewsFra.UseVisualStyleBackColor = False
        Me.butCloseNewsFra.Text = "Close"
        '
        'imgNewsTabOff
        '
        Me.imgNewsTabOff.Location = New System.Drawing.Point(14, 8)
        Me.imgNewsTabOff.Name = "imgNewsTabOff"
        Me.imgNewsTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgNewsTabOff.Tag = "News"
        Me.imgNewsTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNewsTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgNewsTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgNewsTabOff.Visible = False
        '
        'imgLogo6
        '
        Me.imgLogo6.Location = New System.Drawing.Point(423, 20)
        Me.imgLogo6.Name = "imgLogo6"
        Me.imgLogo6.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labDay7
        '
        Me.labDay7.Location = New System.Drawing.Point(484, 2)
        Me.labDay7.Name = "labDay7"
        Me.labDay7.Size = New System.Drawing.Size(78, 16)
        Me.labDay7.BackColor = System.Drawing.Color.Transparent
        '
        'labGame7
        '
        Me.labGame7.Location = New System.Drawing.Point(484, 62)
        Me.labGame7.Name = "labGame7"
        Me.labGame7.Size = New System.Drawing.Size(78, 60)
        Me.labGame7.BackColor = System.Drawing.Color.Transparent
        '
        'imgLogo7
        '
        Me.imgLogo7.Location = New System.Drawing.Point(503, 20)
        Me.imgLogo7.Name = "imgLogo7"
        Me.imgLogo7.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labGame6
        '
        Me.labGame6.Location = New System.Drawing.Point(404, 62)
        Me.labGame6.Name = "labGame6"
        Me.labGame6.Size = New System.Drawing.Size(78, 60)
        Me.labGame6.BackColor = System.Drawing.Color.Transparent
        '
        'fraHeader
        '
        Me.fraHeader.Controls.Add(Me.labDay1)
        Me.fraHeader.Controls.Add(Me.labGame1)
        Me.fraHeader.Controls.Add(Me.imgLogo1)
        Me.fraHeader.Controls.Add(Me.labDay2)
        Me.fraHeader.Controls.Add(Me.imgLogo2)
        Me.fraHeader.Controls.Add(Me.labGame2)
        Me.fraHeader.Controls.Add(Me.labDay3)
        Me.fraHeader.Controls.Add(Me.labGame3)
        Me.fraHeader.Controls.Add(Me.imgLogo3)
        Me.fraHeader.Controls.Add(Me.imgLogo6)
        Me.fraHeader.Controls.Add(Me.labDay7)
        Me.fraHeader.Controls.Add(Me.labGame7)
        Me.fraHeader.Controls.Add(Me.imgLogo7)
        Me.fraHeader.Controls.Add(Me.labGame6)
        Me.fraHeader.Controls.Add(Me.labDay6)
        Me.fraHeader.Controls.Add(Me.imgLogo5)
        Me.fraHeader.Controls.Add(Me.labGame5)
        Me.fraHeader.Controls.Add(Me.labDay5)
        Me.fraHeader.Controls.Add(Me.imgLogo4)
        Me.fraHeader.Controls.Add(Me.labGame4)
        Me.fraHeader.Controls.Add(Me.labDay4)
        Me.fraHeader.Location = New System.Drawing.Point(6, 6)
        Me.fraHeader.Name = "fraHeader"
        Me.fraHeader.Size = New System.Drawing.Size(568, 126)
        Me.fraHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        '
        'labDay6
        '
        Me.labDay6.Location = New System.Drawing.Point(404, 2)
        Me.labDay6.Name = "labDay6"
        Me.labDay6.Size = New System.Drawing.Size(78, 16)
        Me.labDay6.BackColor = System.Drawing.Color.Transparent
        '
        'imgLogo5
        '
        Me.imgLogo5.Location = New System.Drawing.Point(343, 20)
        Me.imgLogo5.Name = "imgLogo5"
        Me.imgLogo5.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labGame5
        '
        Me.labGame5.Location = New System.Drawing.Point(324, 62)
        Me.labGame5.Name = "labGame5"
        Me.labGame5.Size = New System.Drawing.Size(78, 60)
        Me.labGame5.BackColor = System.Drawing.Color.Transparent
        '
        'labDay5
        '
        Me.labDay5.Location = New System.Drawing.Point(324, 2)
        Me.labDay5.Name = "labDay5"
        Me.labDay5.Size = New System.Drawing.Size(78, 16)
        Me.labDay5.BackColor = System.Drawing.Color.Transparent
        '
        'imgLogo4
        '
        Me.imgLogo4.Location = New System.Drawing.Point(263, 20)
        Me.imgLogo4.Name = "imgLogo4"
        Me.imgLogo4.Size = New System.Drawing.Size(40, 40)
        Me.imgLogo4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labGame4
        '
        Me.labGame4.Location = New System.Drawing.Point(244, 62)
        Me.labGame4.Name = "labGame4"
        Me.labGame4.Size = New System.Drawing.Size(78, 60)
        Me.labGame4.BackColor = System.Drawing.Color.Transparent
        '
        'labDay4
        '
        Me.labDay4.Location = New System.Drawing.Point(244, 2)
        Me.labDay4.Name = "labDay4"
        Me.labDay4.Size = New System.Drawing.Size(78, 16)
        Me.labDay4.BackColor = System.Drawing.Color.Transparent
        '
        'PictureBox12
        '
        Me.PictureBox12.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(75, 23)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox12.Visible = False
        '
        'imgNortonOverlay
        '
        Me.imgNortonOverlay.Location = New System.Drawing.Point(0, 0)
        Me.imgNortonOverlay.Name = "imgNortonOverlay"
        Me.imgNortonOverlay.Size = New System.Drawing.Size(854, 484)
        Me.imgNortonOverlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNortonOverlay.Visible = False
        '
        'butNext
        '
        Me.butNext.Location = New System.Drawing.Point(484, 468)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(90, 26)
        Me.butNext.TabIndex = 30
        Me.butNext.BackColor = System.Drawing.Color.DimGray
        Me.butNext.UseVisualStyleBackColor = False
        Me.butNext.Text = "Next >"
        '
        'fraNorton
        '
        Me.fraNorton.Controls.Add(Me.imgNortonLogo5)
        Me.fraNorton.Controls.Add(Me.labSPG5)
        Me.fraNorton.Controls.Add(Me.labAPG5)
        Me.fraNorton.Controls.Add(Me.labBPG5)
        Me.fraNorton.Controls.Add(Me.labRPG5)
        Me.fraNorton.Controls.Add(Me.labPPG5)
        Me.fraNorton.Controls.Add(Me.labPlayerName5)
        Me.fraNorton.Controls.Add(Me.labTeamName5)
        Me.fraNorton.Controls.Add(Me.imgNortonLogo4)
        Me.fraNorton.Controls.Add(Me.labBPG4)
        Me.fraNorton.Controls.Add(Me.labAPG4)
        Me.fraNorton.Controls.Add(Me.labPosition5)
        Me.fraNorton.Controls.Add(Me.imgNortonPlayer5)
        Me.fraNorton.Controls.Add(Me.labSPG4)
        Me.fraNorton.Controls.Add(Me.labRPG4)
        Me.fraNorton.Controls.Add(Me.labPPG4)
        Me.fraNorton.Controls.Add(Me.labPlayerName4)
        Me.fraNorton.Controls.Add(Me.labTeamName4)
        Me.fraNorton.Controls.Add(Me.labPosition4)
        Me.fraNorton.Controls.Add(Me.imgNortonPlayer4)
        Me.fraNorton.Controls.Add(Me.imgNortonLogo3)
        Me.fraNorton.Controls.Add(Me.labSPG3)
        Me.fraNorton.Controls.Add(Me.labBPG3)
        Me.fraNorton.Controls.Add(Me.labAPG3)
        Me.fraNorton.Controls.Add(Me.labRPG3)
        Me.fraNorton.Controls.Add(Me.labPPG3)
        Me.fraNorton.Controls.Add(Me.labPlayerName3)
        Me.fraNorton.Controls.Add(Me.labTeamName3)
        Me.fraNorton.Controls.Add(Me.labPosition3)
        Me.fraNorton.Controls.Add(Me.imgNortonPlayer3)
        Me.fraNorton.Controls.Add(Me.imgNortonLogo2)
        Me.fraNorton.Controls.Add(Me.labSPG2)
        Me.fraNorton.Controls.Add(Me.labBPG2)
        Me.fraNorton.Controls.Add(Me.labAPG2)
        Me.fraNorton.Controls.Add(Me.imgNortonOverlay)
        Me.fraNorton.Controls.Add(Me.labRPG2)
        Me.fraNorton.Controls.Add(Me.labPPG2)
        Me.fraNorton.Controls.Add(Me.labPlayerName2)
        Me.fraNorton.Controls.Add(Me.labTeamName2)
        Me.fraNorton.Controls.Add(Me.labPosition2)
        Me.fraNorton.Controls.Add(Me.imgNortonPlayer2)
        Me.fraNorton.Controls.Add(Me.imgNortonLogo1)
        Me.fraNorton.Controls.Add(Me.labSPG1)
        Me.fraNorton.Controls.Add(Me.labBPG1)
        Me.fraNorton.Controls.Add(Me.labAPG1)
        Me.fraNorton.Controls.Add(Me.labRPG1)
        Me.fraNorton.Controls.Add(Me.labPPG1)
        Me.fraNorton.Controls.Add(Me.labPlayerName1)
        Me.fraNorton.Controls.Add(Me.labTeamName1)
        Me.fraNorton.Controls.Add(Me.labPosition1)
        Me.fraNorton.Controls.Add(Me.imgNortonPlayer1)
        Me.fraNorton.Location = New System.Drawing.Point(8, 36)
        Me.fraNorton.Name = "fraNorton"
        Me.fraNorton.Size = New System.Drawing.Size(854, 484)
        Me.fraNorton.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraNorton.Visible = False
        '
        'labRPG2
        '
        Me.labRPG2.Location = New System.Drawing.Point(174, 292)
        Me.labRPG2.Name = "labRPG2"
        Me.labRPG2.Size = New System.Drawing.Size(162, 18)
        Me.labRPG2.BackColor = System.Drawing.Color.Transparent
        '
        'labPPG2
        '
        Me.labPPG2.Location = New System.Drawing.Point(174, 270)
        Me.labPPG2.Name = "labPPG2"
        Me.labPPG2.Size = New System.Drawing.Size(162, 18)
        Me.labPPG2.BackColor = System.Drawing.Color.Transparent
        '
        'labPlayerName2
        '
        Me.labPlayerName2.Location = New System.Drawing.Point(174, 204)
        Me.labPlayerName2.Name = "labPlayerName2"
        Me.labPlayerName2.Size = New System.Drawing.Size(162, 18)
        Me.labPlayerName2.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamName2
        '
        Me.labTeamName2.Location = New System.Drawing.Point(174, 226)
        Me.labTeamName2.Name = "labTeamName2"
        Me.labTeamName2.Size = New System.Drawing.Size(162, 18)
        Me.labTeamName2.BackColor = System.Drawing.Color.Transparent
        '
        'labPosition2
        '
        Me.labPosition2.Location = New System.Drawing.Point(174, 248)
        Me.labPosition2.Name = "labPosition2"
        Me.labPosition2.Size = New System.Drawing.Size(162, 18)
        Me.labPosition2.BackColor = System.Drawing.Color.Transparent
        '
        'imgNortonPlayer2
        '
        Me.imgNortonPlayer2.Location = New System.Drawing.Point(208, 10)
        Me.imgNortonPlayer2.Name = "imgNortonPlayer2"
        Me.imgNortonPlayer2.Size = New System.Drawing.Size(100, 120)
        Me.imgNortonPlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'imgNortonLogo1
        '
        Me.imgNortonLogo1.Location = New System.Drawing.Point(60, 136)
        Me.imgNortonLogo1.Name = "imgNortonLogo1"
        Me.imgNortonLogo1.Size = New System.Drawing.Size(60, 60)
        Me.imgNortonLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labSPG1
        '
        Me.labSPG1.Location = New System.Drawing.Point(6, 358)
        Me.labSPG1.Name = "labSPG1"
        Me.labSPG1.Size = New System.Drawing.Size(162, 18)
        Me.labSPG1.BackColor = System.Drawing.Color.Transparent
        '
        'labBPG1
        '
        Me.labBPG1.Location = New System.Drawing.Point(6, 336)
        Me.labBPG1.Name = "labBPG1"
        Me.labBPG1.Size = New System.Drawing.Size(162, 18)
        Me.labBPG1.BackColor = System.Drawing.Color.Transparent
        '
        'labAPG1
        '
        Me.labAPG1.Location = New System.Drawing.Point(6, 314)
        Me.labAPG1.Name = "labAPG1"
        Me.labAPG1.Size = New System.Drawing.Size(162, 18)
        Me.labAPG1.BackColor = System.Drawing.Color.Transparent
        '
        'labRPG1
        '
        Me.labRPG1.Location = New System.Drawing.Point(6, 292)
        Me.labRPG1.Name = "labRPG1"
        Me.labRPG1.Size = New System.Drawing.Size(162, 18)
        Me.labRPG1.BackColor = System.Drawing.Color.Transparent
        '
        'labPPG1
        '
        Me.labPPG1.Location = New System.Drawing.Point(6, 270)
        Me.labPPG1.Name = "labPPG1"
        Me.labPPG1.Size = New System.Drawing.Size(162, 18)
        Me.labPPG1.BackColor = System.Drawing.Color.Transparent
        '
        'labPlayerName1
        '
        Me.labPlayerName1.Location = New System.Drawing.Point(6, 204)
        Me.labPlayerName1.Name = "labPlayerName1"
        Me.labPlayerName1.Size = New System.Drawing.Size(162, 18)
        Me.labPlayerName1.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamName1
        '
        Me.labTeamName1.Location = New System.Drawing.Point(6, 226)
        Me.labTeamName1.Name = "labTeamName1"
        Me.labTeamName1.Size = New System.Drawing.Size(162, 18)
        Me.labTeamName1.BackColor = System.Drawing.Color.Transparent
        '
        'labPosition1
        '
        Me.labPosition1.Location = New System.Drawing.Point(6, 248)
        Me.labPosition1.Name = "labPosition1"
        Me.labPosition1.Size = New System.Drawing.Size(162, 18)
        Me.labPosition1.BackColor = System.Drawing.Color.Transparent
        '
        'imgNortonPlayer1
        '
        Me.imgNortonPlayer1.Location = New System.Drawing.Point(40, 10)
        Me.imgNortonPlayer1.Name = "imgNortonPlayer1"
        Me.imgNortonPlayer1.Size = New System.Drawing.Size(100, 120)
        Me.imgNortonPlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'RingerTimer
        '
        Me.RingerTimer.Interval = 500
        '
        'labRating4
        '
        Me.labRating4.Location = New System.Drawing.Point(110, 394)
        Me.labRating4.Name = "labRating4"
        Me.labRating4.Size = New System.Drawing.Size(96, 14)
        Me.labRating4.BackColor = System.Drawing.Color.Transparent
        '
        'butLast
        '
        Me.butLast.Location = New System.Drawing.Point(390, 468)
        Me.butLast.Name = "butLast"
        Me.butLast.Size = New System.Drawing.Size(90, 26)
        Me.butLast.TabIndex = 31
        Me.butLast.BackColor = System.Drawing.Color.DimGray
        Me.butLast.UseVisualStyleBackColor = False
        Me.butLast.Text = "< Last"
        '
        'AwardGridSource
        '
        '
        'RPIGridSource
        '
        '
        'butDelete
        '
        Me.butDelete.Location = New System.Drawing.Point(578, 468)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(90, 26)
        Me.butDelete.TabIndex = 32
        Me.butDelete.BackColor = System.Drawing.Color.DimGray
        Me.butDelete.UseVisualStyleBackColor = False
        Me.butDelete.Text = "Delete"
        '
        'labRating6
        '
        Me.labRating6.Location = New System.Drawing.Point(110, 426)
        Me.labRating6.Name = "labRating6"
        Me.labRating6.Size = New System.Drawing.Size(96, 14)
        Me.labRating6.BackColor = System.Drawing.Color.Transparent
        '
        'imgRatingS5
        '
        Me.imgRatingS5.Location = New System.Drawing.Point(110, 482)
        Me.imgRatingS5.Name = "imgRatingS5"
        Me.imgRatingS5.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingS5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingS5.BackColor = System.Drawing.Color.SteelBlue
        '
        'labRating5
        '
        Me.labRating5.Location = New System.Drawing.Point(110, 410)
        Me.labRating5.Name = "labRating5"
        Me.labRating5.Size = New System.Drawing.Size(96, 14)
        Me.labRating5.BackColor = System.Drawing.Color.Transparent
        '
        'butDates
        '
        Me.butDates.Location = New System.Drawing.Point(816, 57)
        Me.butDates.Name = "butDates"
        Me.butDates.Size = New System.Drawing.Size(90, 24)
        Me.butDates.TabIndex = 33
        Me.butDates.BackColor = System.Drawing.Color.DimGray
        Me.butDates.UseVisualStyleBackColor = False
        Me.butDates.Text = "Schedule"
        '
        'labRating2
        '
        Me.labRating2.Location = New System.Drawing.Point(110, 362)
        Me.labRating2.Name = "labRating2"
        Me.labRating2.Size = New System.Drawing.Size(96, 14)
        Me.labRating2.BackColor = System.Drawing.Color.Transparent
        '
        'butChangePhilosophy
        '
        Me.butChangePhilosophy.Location = New System.Drawing.Point(816, 111)
        Me.butChangePhilosophy.Name = "butChangePhilosophy"
        Me.butChangePhilosophy.Size = New System.Drawing.Size(90, 24)
        Me.butChangePhilosophy.TabIndex = 34
        Me.butChangePhilosophy.BackColor = System.Drawing.Color.DimGray
        Me.butChangePhilosophy.UseVisualStyleBackColor = False
        Me.butChangePhilosophy.Text = "Philosophy"
        '
        'labRating3
        '
        Me.labRating3.Location = New System.Drawing.Point(110, 378)
        Me.labRating3.Name = "labRating3"
        Me.labRating3.Size = New System.Drawing.Size(96, 14)
        Me.labRating3.BackColor = System.Drawing.Color.Transparent
        '
        'labRating1
        '
        Me.labRating1.Location = New System.Drawing.Point(110, 346)
        Me.labRating1.Name = "labRating1"
        Me.labRating1.Size = New System.Drawing.Size(96, 14)
        Me.labRating1.BackColor = System.Drawing.Color.Transparent
        '
        'imgNewMail
        '
        Me.imgNewMail.Location = New System.Drawing.Point(766, 112)
        Me.imgNewMail.Name = "imgNewMail"
        Me.imgNewMail.Size = New System.Drawing.Size(32, 32)
        Me.imgNewMail.Tag = "Mail"
        Me.imgNewMail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNewMail.BackColor = System.Drawing.Color.Gold
        Me.imgNewMail.Visible = False
        '
        'butEmail
        '
        Me.butEmail.Location = New System.Drawing.Point(816, 84)
        Me.butEmail.Name = "butEmail"
        Me.butEmail.Size = New System.Drawing.Size(90, 24)
        Me.butEmail.TabIndex = 35
        Me.butEmail.BackColor = System.Drawing.Color.DimGray
        Me.butEmail.UseVisualStyleBackColor = False
        Me.butEmail.Text = "E-mail"
        '
        'imgRing
        '
        Me.imgRing.Location = New System.Drawing.Point(766, 112)
        Me.imgRing.Name = "imgRing"
        Me.imgRing.Size = New System.Drawing.Size(32, 32)
        Me.imgRing.Tag = "Call"
        Me.imgRing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRing.BackColor = System.Drawing.Color.OrangeRed
        Me.imgRing.Visible = False
        '
        'butAction3
        '
        Me.butAction3.Location = New System.Drawing.Point(234, 468)
        Me.butAction3.Name = "butAction3"
        Me.butAction3.Size = New System.Drawing.Size(104, 26)
        Me.butAction3.TabIndex = 36
        Me.butAction3.BackColor = System.Drawing.Color.DimGray
        Me.butAction3.UseVisualStyleBackColor = False
        '
        'CallTimer
        '
        Me.CallTimer.Interval = 1000
        '
        'butUpload
        '
        Me.butUpload.Location = New System.Drawing.Point(911, 111)
        Me.butUpload.Name = "butUpload"
        Me.butUpload.Size = New System.Drawing.Size(90, 24)
        Me.butUpload.TabIndex = 37
        Me.butUpload.BackColor = System.Drawing.Color.DimGray
        Me.butUpload.UseVisualStyleBackColor = False
        Me.butUpload.Text = "Upload"
        '
        'EmailGrid
        '
        Me.EmailGrid.Location = New System.Drawing.Point(14, 10)
        Me.EmailGrid.Name = "EmailGrid"
        Me.EmailGrid.Size = New System.Drawing.Size(842, 210)
        Me.EmailGrid.TabIndex = 38
        Me.EmailGrid.AllowUserToAddRows = False
        Me.EmailGrid.AllowUserToDeleteRows = False
        Me.EmailGrid.AllowUserToResizeRows = False
        Me.EmailGrid.ReadOnly = True
        Me.EmailGrid.RowHeadersVisible = False
        Me.EmailGrid.ColumnHeadersVisible = False
        Me.EmailGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EmailGrid.MultiSelect = False
        Me.EmailGrid.BackgroundColor = System.Drawing.Color.Black
        Me.EmailGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(14, 270)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(842, 190)
        Me.txtEmail.TabIndex = 39
        Me.txtEmail.Multiline = True
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEmail.BackColor = System.Drawing.Color.Black
        Me.txtEmail.ForeColor = System.Drawing.Color.White
        '
        'SigningsGrid
        '
        Me.SigningsGrid.Location = New System.Drawing.Point(6, 40)
        Me.SigningsGrid.Name = "SigningsGrid"
        Me.SigningsGrid.Size = New System.Drawing.Size(842, 436)
        Me.SigningsGrid.TabIndex = 40
        Me.SigningsGrid.AllowUserToAddRows = False
        Me.SigningsGrid.AllowUserToDeleteRows = False
        Me.SigningsGrid.AllowUserToResizeRows = False
        Me.SigningsGrid.ReadOnly = True
        Me.SigningsGrid.RowHeadersVisible = False
        Me.SigningsGrid.ColumnHeadersVisible = False
        Me.SigningsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SigningsGrid.MultiSelect = False
        Me.SigningsGrid.BackgroundColor = System.Drawing.Color.Black
        Me.SigningsGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'fraEmail
        '
        Me.fraEmail.Controls.Add(Me.butNext)
        Me.fraEmail.Controls.Add(Me.butLast)
        Me.fraEmail.Controls.Add(Me.butDelete)
        Me.fraEmail.Controls.Add(Me.butAction3)
        Me.fraEmail.Controls.Add(Me.EmailGrid)
        Me.fraEmail.Controls.Add(Me.txtEmail)
        Me.fraEmail.Controls.Add(Me.butAction2)
        Me.fraEmail.Controls.Add(Me.butAction1)
        Me.fraEmail.Controls.Add(Me.labDate)
        Me.fraEmail.Controls.Add(Me.labSubject)
        Me.fraEmail.Controls.Add(Me.labFrom)
        Me.fraEmail.Controls.Add(Me.butCloseEmail)
        Me.fraEmail.Controls.Add(Me.butDeleteAll)
        Me.fraEmail.Location = New System.Drawing.Point(72, 56)
        Me.fraEmail.Name = "fraEmail"
        Me.fraEmail.Size = New System.Drawing.Size(870, 528)
        Me.fraEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraEmail.Visible = False
        Me.fraEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'butAction2
        '
        Me.butAction2.Location = New System.Drawing.Point(124, 468)
        Me.butAction2.Name = "butAction2"
        Me.butAction2.Size = New System.Drawing.Size(104, 26)
        Me.butAction2.TabIndex = 41
        Me.butAction2.BackColor = System.Drawing.Color.DimGray
        Me.butAction2.UseVisualStyleBackColor = False
        '
        'butAction1
        '
        Me.butAction1.Location = New System.Drawing.Point(14, 468)
        Me.butAction1.Name = "butAction1"
        Me.butAction1.Size = New System.Drawing.Size(104, 26)
        Me.butAction1.TabIndex = 42
        Me.butAction1.BackColor = System.Drawing.Color.DimGray
        Me.butAction1.UseVisualStyleBackColor = False
        '
        'labDate
        '
        Me.labDate.Location = New System.Drawing.Point(440, 228)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(200, 18)
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        '
        'labSubject
        '
        Me.labSubject.Location = New System.Drawing.Point(14, 248)
        Me.labSubject.Name = "labSubject"
        Me.labSubject.Size = New System.Drawing.Size(842, 18)
        Me.labSubject.BackColor = System.Drawing.Color.Transparent
        '
        'labFrom
        '
        Me.labFrom.Location = New System.Drawing.Point(14, 228)
        Me.labFrom.Name = "labFrom"
        Me.labFrom.Size = New System.Drawing.Size(420, 18)
        Me.labFrom.BackColor = System.Drawing.Color.Transparent
        '
        'butCloseEmail
        '
        Me.butCloseEmail.Location = New System.Drawing.Point(766, 468)
        Me.butCloseEmail.Name = "butCloseEmail"
        Me.butCloseEmail.Size = New System.Drawing.Size(90, 26)
        Me.butCloseEmail.TabIndex = 43
        Me.butCloseEmail.BackColor = System.Drawing.Color.DimGray
        Me.butCloseEmail.UseVisualStyleBackColor = False
        Me.butCloseEmail.Text = "Close"
        '
        'labNewEmail
        '
        Me.labNewEmail.Location = New System.Drawing.Point(766, 146)
        Me.labNewEmail.Name = "labNewEmail"
        Me.labNewEmail.Size = New System.Drawing.Size(32, 14)
        Me.labNewEmail.BackColor = System.Drawing.Color.Transparent
        '
        'cmbSigningsConf
        '
        Me.cmbSigningsConf.Location = New System.Drawing.Point(6, 10)
        Me.cmbSigningsConf.Name = "cmbSigningsConf"
        Me.cmbSigningsConf.Size = New System.Drawing.Size(200, 21)
        Me.cmbSigningsConf.TabIndex = 44
        Me.cmbSigningsConf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'AnswerTimer
        '
        Me.AnswerTimer.Interval = 1000
        '
        'butNextDay
        '
        Me.butNextDay.Location = New System.Drawing.Point(244, 40)
        Me.butNextDay.Name = "butNextDay"
        Me.butNextDay.Size = New System.Drawing.Size(60, 22)
        Me.butNextDay.TabIndex = 45
        Me.butNextDay.BackColor = System.Drawing.Color.DimGray
        Me.butNextDay.UseVisualStyleBackColor = False
        Me.butNextDay.Text = ">"
        '
        'butInfo
        '
        Me.butInfo.Location = New System.Drawing.Point(911, 57)
        Me.butInfo.Name = "butInfo"
        Me.butInfo.Size = New System.Drawing.Size(90, 24)
        Me.butInfo.TabIndex = 46
        Me.butInfo.BackColor = System.Drawing.Color.DimGray
        Me.butInfo.UseVisualStyleBackColor = False
        Me.butInfo.Text = "Team Info"
        '
        'InjuryGridSource
        '
        '
        'EmailGridSource
        '
        '
        'butCloseDates
        '
        Me.butCloseDates.Location = New System.Drawing.Point(484, 138)
        Me.butCloseDates.Name = "butCloseDates"
        Me.butCloseDates.Size = New System.Drawing.Size(90, 26)
        Me.butCloseDates.TabIndex = 47
        Me.butCloseDates.BackColor = System.Drawing.Color.DimGray
        Me.butCloseDates.UseVisualStyleBackColor = False
        Me.butCloseDates.Text = "Close"
        '
        'imgRatingS1
        '
        Me.imgRatingS1.Location = New System.Drawing.Point(110, 446)
        Me.imgRatingS1.Name = "imgRatingS1"
        Me.imgRatingS1.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingS1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingS1.BackColor = System.Drawing.Color.SteelBlue
        '
        'fraDates
        '
        Me.fraDates.Controls.Add(Me.fraHeader)
        Me.fraDates.Controls.Add(Me.butCloseDates)
        Me.fraDates.Location = New System.Drawing.Point(217, 56)
        Me.fraDates.Name = "fraDates"
        Me.fraDates.Size = New System.Drawing.Size(580, 170)
        Me.fraDates.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraDates.Visible = False
        Me.fraDates.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'butLastDay
        '
        Me.butLastDay.Location = New System.Drawing.Point(180, 40)
        Me.butLastDay.Name = "butLastDay"
        Me.butLastDay.Size = New System.Drawing.Size(60, 22)
        Me.butLastDay.TabIndex = 48
        Me.butLastDay.BackColor = System.Drawing.Color.DimGray
        Me.butLastDay.UseVisualStyleBackColor = False
        Me.butLastDay.Text = "<"
        '
        'imgRatingP7
        '
        Me.imgRatingP7.Location = New System.Drawing.Point(16, 500)
        Me.imgRatingP7.Name = "imgRatingP7"
        Me.imgRatingP7.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP7.BackColor = System.Drawing.Color.SteelBlue
        '
        'labTeamBPGLeader
        '
        Me.labTeamBPGLeader.Location = New System.Drawing.Point(280, 192)
        Me.labTeamBPGLeader.Name = "labTeamBPGLeader"
        Me.labTeamBPGLeader.Size = New System.Drawing.Size(290, 18)
        Me.labTeamBPGLeader.BackColor = System.Drawing.Color.Transparent
        '
        'imgRatingS4
        '
        Me.imgRatingS4.Location = New System.Drawing.Point(110, 473)
        Me.imgRatingS4.Name = "imgRatingS4"
        Me.imgRatingS4.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingS4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingS4.BackColor = System.Drawing.Color.SteelBlue
        '
        'labTeamSPGLeader
        '
        Me.labTeamSPGLeader.Location = New System.Drawing.Point(280, 216)
        Me.labTeamSPGLeader.Name = "labTeamSPGLeader"
        Me.labTeamSPGLeader.Size = New System.Drawing.Size(290, 18)
        Me.labTeamSPGLeader.BackColor = System.Drawing.Color.Transparent
        '
        'imgRatingS3
        '
        Me.imgRatingS3.Location = New System.Drawing.Point(110, 464)
        Me.imgRatingS3.Name = "imgRatingS3"
        Me.imgRatingS3.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingS3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingS3.BackColor = System.Drawing.Color.SteelBlue
        '
        'labTeamAPGLeader
        '
        Me.labTeamAPGLeader.Location = New System.Drawing.Point(280, 144)
        Me.labTeamAPGLeader.Name = "labTeamAPGLeader"
        Me.labTeamAPGLeader.Size = New System.Drawing.Size(290, 18)
        Me.labTeamAPGLeader.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamRPGLeader
        '
        Me.labTeamRPGLeader.Location = New System.Drawing.Point(280, 168)
        Me.labTeamRPGLeader.Name = "labTeamRPGLeader"
        Me.labTeamRPGLeader.Size = New System.Drawing.Size(290, 18)
        Me.labTeamRPGLeader.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamPPGLeader
        '
        Me.labTeamPPGLeader.Location = New System.Drawing.Point(280, 120)
        Me.labTeamPPGLeader.Name = "labTeamPPGLeader"
        Me.labTeamPPGLeader.Size = New System.Drawing.Size(290, 18)
        Me.labTeamPPGLeader.BackColor = System.Drawing.Color.Transparent
        '
        'labNews2
        '
        Me.labNews2.Location = New System.Drawing.Point(816, 161)
        Me.labNews2.Name = "labNews2"
        Me.labNews2.Size = New System.Drawing.Size(182, 17)
        Me.labNews2.BackColor = System.Drawing.Color.Transparent
        '
        'txtStory
        '
        Me.txtStory.Location = New System.Drawing.Point(10, 50)
        Me.txtStory.Name = "txtStory"
        Me.txtStory.Size = New System.Drawing.Size(580, 240)
        Me.txtStory.TabIndex = 49
        Me.txtStory.Multiline = True
        Me.txtStory.ReadOnly = True
        Me.txtStory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStory.BackColor = System.Drawing.Color.Black
        Me.txtStory.ForeColor = System.Drawing.Color.White
        '
        'butPhone
        '
        Me.butPhone.Location = New System.Drawing.Point(911, 84)
        Me.butPhone.Name = "butPhone"
        Me.butPhone.Size = New System.Drawing.Size(90, 24)
        Me.butPhone.TabIndex = 50
        Me.butPhone.BackColor = System.Drawing.Color.DimGray
        Me.butPhone.UseVisualStyleBackColor = False
        Me.butPhone.Text = "Phone"
        '
        'butCloseNews
        '
        Me.butCloseNews.Location = New System.Drawing.Point(500, 300)
        Me.butCloseNews.Name = "butCloseNews"
        Me.butCloseNews.Size = New System.Drawing.Size(90, 26)
        Me.butCloseNews.TabIndex = 51
        Me.butCloseNews.BackColor = System.Drawing.Color.DimGray
        Me.butCloseNews.UseVisualStyleBackColor = False
        Me.butCloseNews.Text = "Close"
        '
        'imgNortonTabOff
        '
        Me.imgNortonTabOff.Location = New System.Drawing.Point(254, 8)
        Me.imgNortonTabOff.Name = "imgNortonTabOff"
        Me.imgNortonTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgNortonTabOff.Tag = "Players of the Week"
        Me.imgNortonTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNortonTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgNortonTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labHeadline
        '
        Me.labHeadline.Location = New System.Drawing.Point(10, 10)
        Me.labHeadline.Name = "labHeadline"
        Me.labHeadline.Size = New System.Drawing.Size(580, 36)
        Me.labHeadline.BackColor = System.Drawing.Color.Transparent
        '
        'imgRatingP8
        '
        Me.imgRatingP8.Location = New System.Drawing.Point(16, 509)
        Me.imgRatingP8.Name = "imgRatingP8"
        Me.imgRatingP8.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP8.BackColor = System.Drawing.Color.SteelBlue
        '
        'fraNewsDisplay
        '
        Me.fraNewsDisplay.Controls.Add(Me.txtStory)
        Me.fraNewsDisplay.Controls.Add(Me.butCloseNews)
        Me.fraNewsDisplay.Controls.Add(Me.labHeadline)
        Me.fraNewsDisplay.Location = New System.Drawing.Point(135, 90)
        Me.fraNewsDisplay.Name = "fraNewsDisplay"
        Me.fraNewsDisplay.Size = New System.Drawing.Size(600, 340)
        Me.fraNewsDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraNewsDisplay.Visible = False
        Me.fraNewsDisplay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'imgRatingP5
        '
        Me.imgRatingP5.Location = New System.Drawing.Point(16, 482)
        Me.imgRatingP5.Name = "imgRatingP5"
        Me.imgRatingP5.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP5.BackColor = System.Drawing.Color.SteelBlue
        '
        'fraInjuries
        '
        Me.fraInjuries.Controls.Add(Me.InjuryGrid)
        Me.fraInjuries.Controls.Add(Me.cmbInjuryConf)
        Me.fraInjuries.Location = New System.Drawing.Point(8, 36)
        Me.fraInjuries.Name = "fraInjuries"
        Me.fraInjuries.Size = New System.Drawing.Size(854, 484)
        Me.fraInjuries.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraInjuries.Visible = False
        '
        'InjuryGrid
        '
        Me.InjuryGrid.Location = New System.Drawing.Point(6, 40)
        Me.InjuryGrid.Name = "InjuryGrid"
        Me.InjuryGrid.Size = New System.Drawing.Size(842, 436)
        Me.InjuryGrid.TabIndex = 52
        Me.InjuryGrid.AllowUserToAddRows = False
        Me.InjuryGrid.AllowUserToDeleteRows = False
        Me.InjuryGrid.AllowUserToResizeRows = False
        Me.InjuryGrid.ReadOnly = True
        Me.InjuryGrid.RowHeadersVisible = False
        Me.InjuryGrid.ColumnHeadersVisible = False
        Me.InjuryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.InjuryGrid.MultiSelect = False
        Me.InjuryGrid.BackgroundColor = System.Drawing.Color.Black
        Me.InjuryGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'cmbInjuryConf
        '
        Me.cmbInjuryConf.Location = New System.Drawing.Point(6, 10)
        Me.cmbInjuryConf.Name = "cmbInjuryConf"
        Me.cmbInjuryConf.Size = New System.Drawing.Size(200, 21)
        Me.cmbInjuryConf.TabIndex = 53
        Me.cmbInjuryConf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'imgAwardsTabOff
        '
        Me.imgAwardsTabOff.Location = New System.Drawing.Point(374, 8)
        Me.imgAwardsTabOff.Name = "imgAwardsTabOff"
        Me.imgAwardsTabOff.Size = New System.Drawing.Size(116, 24)
        Me.imgAwardsTabOff.Tag = "Awards"
        Me.imgAwardsTabOff.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwardsTabOff.BackColor = System.Drawing.Color.DimGray
        Me.imgAwardsTabOff.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labNews3
        '
        Me.labNews3.Location = New System.Drawing.Point(816, 180)
        Me.labNews3.Name = "labNews3"
        Me.labNews3.Size = New System.Drawing.Size(182, 17)
        Me.labNews3.BackColor = System.Drawing.Color.Transparent
        '
        'labNews1
        '
        Me.labNews1.Location = New System.Drawing.Point(816, 142)
        Me.labNews1.Name = "labNews1"
        Me.labNews1.Size = New System.Drawing.Size(182, 17)
        Me.labNews1.BackColor = System.Drawing.Color.Transparent
        '
        'fraSignings
        '
        Me.fraSignings.Controls.Add(Me.SigningsGrid)
        Me.fraSignings.Controls.Add(Me.cmbSigningsConf)
        Me.fraSignings.Location = New System.Drawing.Point(8, 36)
        Me.fraSignings.Name = "fraSignings"
        Me.fraSignings.Size = New System.Drawing.Size(854, 484)
        Me.fraSignings.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraSignings.Visible = False
        '
        'imgRatingP6
        '
        Me.imgRatingP6.Location = New System.Drawing.Point(16, 491)
        Me.imgRatingP6.Name = "imgRatingP6"
        Me.imgRatingP6.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP6.BackColor = System.Drawing.Color.SteelBlue
        '
        'labAwayRecord
        '
        Me.labAwayRecord.Location = New System.Drawing.Point(100, 62)
        Me.labAwayRecord.Name = "labAwayRecord"
        Me.labAwayRecord.Size = New System.Drawing.Size(156, 18)
        Me.labAwayRecord.BackColor = System.Drawing.Color.Transparent
        '
        'fraBubble
        '
        Me.fraBubble.Controls.Add(Me.imgBubbleOverlay)
        Me.fraBubble.Controls.Add(Me.BubbleOutGrid)
        Me.fraBubble.Controls.Add(Me.BubbleInGrid)
        Me.fraBubble.Location = New System.Drawing.Point(8, 36)
        Me.fraBubble.Name = "fraBubble"
        Me.fraBubble.Size = New System.Drawing.Size(854, 484)
        Me.fraBubble.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraBubble.Visible = False
        '
        'imgBubbleOverlay
        '
        Me.imgBubbleOverlay.Location = New System.Drawing.Point(0, 0)
        Me.imgBubbleOverlay.Name = "imgBubbleOverlay"
        Me.imgBubbleOverlay.Size = New System.Drawing.Size(854, 484)
        Me.imgBubbleOverlay.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBubbleOverlay.Visible = False
        '
        'BubbleOutGrid
        '
        Me.BubbleOutGrid.Location = New System.Drawing.Point(430, 10)
        Me.BubbleOutGrid.Name = "BubbleOutGrid"
        Me.BubbleOutGrid.Size = New System.Drawing.Size(418, 466)
        Me.BubbleOutGrid.TabIndex = 54
        Me.BubbleOutGrid.AllowUserToAddRows = False
        Me.BubbleOutGrid.AllowUserToDeleteRows = False
        Me.BubbleOutGrid.AllowUserToResizeRows = False
        Me.BubbleOutGrid.ReadOnly = True
        Me.BubbleOutGrid.RowHeadersVisible = False
        Me.BubbleOutGrid.ColumnHeadersVisible = False
        Me.BubbleOutGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BubbleOutGrid.MultiSelect = False
        Me.BubbleOutGrid.BackgroundColor = System.Drawing.Color.Black
        Me.BubbleOutGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'BubbleInGrid
        '
        Me.BubbleInGrid.Location = New System.Drawing.Point(6, 10)
        Me.BubbleInGrid.Name = "BubbleInGrid"
        Me.BubbleInGrid.Size = New System.Drawing.Size(418, 466)
        Me.BubbleInGrid.TabIndex = 55
        Me.BubbleInGrid.AllowUserToAddRows = False
        Me.BubbleInGrid.AllowUserToDeleteRows = False
        Me.BubbleInGrid.AllowUserToResizeRows = False
        Me.BubbleInGrid.ReadOnly = True
        Me.BubbleInGrid.RowHeadersVisible = False
        Me.BubbleInGrid.ColumnHeadersVisible = False
        Me.BubbleInGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BubbleInGrid.MultiSelect = False
        Me.BubbleInGrid.BackgroundColor = System.Drawing.Color.Black
        Me.BubbleInGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'imgRatingP4
        '
        Me.imgRatingP4.Location = New System.Drawing.Point(16, 473)
        Me.imgRatingP4.Name = "imgRatingP4"
        Me.imgRatingP4.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP4.BackColor = System.Drawing.Color.SteelBlue
        '
        'fraPolls
        '
        Me.fraPolls.Controls.Add(Me.butPoll0)
        Me.fraPolls.Controls.Add(Me.imgRPI)
        Me.fraPolls.Controls.Add(Me.butPoll2)
        Me.fraPolls.Controls.Add(Me.butPoll1)
        Me.fraPolls.Controls.Add(Me.imgPollLogo)
        Me.fraPolls.Controls.Add(Me.RPIGrid)
        Me.fraPolls.Location = New System.Drawing.Point(8, 36)
        Me.fraPolls.Name = "fraPolls"
        Me.fraPolls.Size = New System.Drawing.Size(854, 484)
        Me.fraPolls.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraPolls.Visible = False
        '
        'RPIGrid
        '
        Me.RPIGrid.Location = New System.Drawing.Point(6, 40)
        Me.RPIGrid.Name = "RPIGrid"
        Me.RPIGrid.Size = New System.Drawing.Size(460, 430)
        Me.RPIGrid.TabIndex = 56
        Me.RPIGrid.AllowUserToAddRows = False
        Me.RPIGrid.AllowUserToDeleteRows = False
        Me.RPIGrid.AllowUserToResizeRows = False
        Me.RPIGrid.ReadOnly = True
        Me.RPIGrid.RowHeadersVisible = False
        Me.RPIGrid.ColumnHeadersVisible = False
        Me.RPIGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RPIGrid.MultiSelect = False
        Me.RPIGrid.BackgroundColor = System.Drawing.Color.Black
        Me.RPIGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'fraNews
        '
        Me.fraNews.Controls.Add(Me.imgNextDay)
        Me.fraNews.Controls.Add(Me.imgLastDay)
        Me.fraNews.Controls.Add(Me.butNextN)
        Me.fraNews.Controls.Add(Me.butLastN)
        Me.fraNews.Controls.Add(Me.butNextC)
        Me.fraNews.Controls.Add(Me.butLastC)
        Me.fraNews.Controls.Add(Me.imgLastC)
        Me.fraNews.Controls.Add(Me.imgNextC)
        Me.fraNews.Controls.Add(Me.imgLastN)
        Me.fraNews.Controls.Add(Me.imgNextN)
        Me.fraNews.Controls.Add(Me.imgSigningsTabOff)
        Me.fraNews.Controls.Add(Me.imgBubbleTabOff)
        Me.fraNews.Controls.Add(Me.imgInjuriesTabOff)
        Me.fraNews.Controls.Add(Me.imgPollsTabOff)
        Me.fraNews.Controls.Add(Me.labHeadlineC21)
        Me.fraNews.Controls.Add(Me.labHeadlineC20)
        Me.fraNews.Controls.Add(Me.labHeadlineC19)
        Me.fraNews.Controls.Add(Me.labHeadlineC18)
        Me.fraNews.Controls.Add(Me.labHeadlineC17)
        Me.fraNews.Controls.Add(Me.labHeadlineC16)
        Me.fraNews.Controls.Add(Me.labHeadlineC15)
        Me.fraNews.Controls.Add(Me.labHeadlineC14)
        Me.fraNews.Controls.Add(Me.labHeadlineC13)
        Me.fraNews.Controls.Add(Me.labHeadlineC12)
        Me.fraNews.Controls.Add(Me.labHeadlineC11)
        Me.fraNews.Controls.Add(Me.labHeadlineC10)
        Me.fraNews.Controls.Add(Me.labHeadlineC9)
        Me.fraNews.Controls.Add(Me.labHeadlineC8)
        Me.fraNews.Controls.Add(Me.labHeadlineC7)
        Me.fraNews.Controls.Add(Me.labHeadlineC6)
        Me.fraNews.Controls.Add(Me.labHeadlineC5)
        Me.fraNews.Controls.Add(Me.labHeadlineC4)
        Me.fraNews.Controls.Add(Me.labHeadlineC3)
        Me.fraNews.Controls.Add(Me.labHeadlineC2)
        Me.fraNews.Controls.Add(Me.labHeadlineC1)
        Me.fraNews.Controls.Add(Me.labHeadlineN21)
        Me.fraNews.Controls.Add(Me.labHeadlineN20)
        Me.fraNews.Controls.Add(Me.labHeadlineN19)
        Me.fraNews.Controls.Add(Me.labHeadlineN18)
        Me.fraNews.Controls.Add(Me.labHeadlineN17)
        Me.fraNews.Controls.Add(Me.labHeadlineN16)
        Me.fraNews.Controls.Add(Me.labHeadlineN15)
        Me.fraNews.Controls.Add(Me.labHeadlineN14)
        Me.fraNews.Controls.Add(Me.labHeadlineN13)
        Me.fraNews.Controls.Add(Me.labHeadlineN8)
        Me.fraNews.Controls.Add(Me.labHeadlineN9)
        Me.fraNews.Controls.Add(Me.labHeadlineN12)
        Me.fraNews.Controls.Add(Me.labHeadlineN11)
        Me.fraNews.Controls.Add(Me.labHeadlineN10)
        Me.fraNews.Controls.Add(Me.labHeadlineN7)
        Me.fraNews.Controls.Add(Me.labHeadlineN6)
        Me.fraNews.Controls.Add(Me.labHeadlineN5)
        Me.fraNews.Controls.Add(Me.labHeadlineN4)
        Me.fraNews.Controls.Add(Me.labHeadlineN3)
        Me.fraNews.Controls.Add(Me.labHeadlineN2)
        Me.fraNews.Controls.Add(Me.labHeadlineN1)
        Me.fraNews.Controls.Add(Me.cmbNewsDay)
        Me.fraNews.Controls.Add(Me.butCloseNewsFra)
        Me.fraNews.Controls.Add(Me.imgNewsTabOff)
        Me.fraNews.Controls.Add(Me.fraNorton)
        Me.fraNews.Controls.Add(Me.butNextDay)
        Me.fraNews.Controls.Add(Me.butLastDay)
        Me.fraNews.Controls.Add(Me.imgNortonTabOff)
        Me.fraNews.Controls.Add(Me.fraNewsDisplay)
        Me.fraNews.Controls.Add(Me.fraInjuries)
        Me.fraNews.Controls.Add(Me.imgAwardsTabOff)
        Me.fraNews.Controls.Add(Me.fraSignings)
        Me.fraNews.Controls.Add(Me.fraBubble)
        Me.fraNews.Controls.Add(Me.fraPolls)
        Me.fraNews.Controls.Add(Me.fraAwards)
        Me.fraNews.Location = New System.Drawing.Point(72, 56)
        Me.fraNews.Name = "fraNews"
        Me.fraNews.Size = New System.Drawing.Size(870, 528)
        Me.fraNews.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraNews.Visible = False
        Me.fraNews.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'fraAwards
        '
        Me.fraAwards.Controls.Add(Me.AwardsGrid)
        Me.fraAwards.Controls.Add(Me.cmbAwardsConf)
        Me.fraAwards.Location = New System.Drawing.Point(8, 36)
        Me.fraAwards.Name = "fraAwards"
        Me.fraAwards.Size = New System.Drawing.Size(854, 484)
        Me.fraAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraAwards.Visible = False
        '
        'AwardsGrid
        '
        Me.AwardsGrid.Location = New System.Drawing.Point(6, 40)
        Me.AwardsGrid.Name = "AwardsGrid"
        Me.AwardsGrid.Size = New System.Drawing.Size(842, 436)
        Me.AwardsGrid.TabIndex = 57
        Me.AwardsGrid.AllowUserToAddRows = False
        Me.AwardsGrid.AllowUserToDeleteRows = False
        Me.AwardsGrid.AllowUserToResizeRows = False
        Me.AwardsGrid.ReadOnly = True
        Me.AwardsGrid.RowHeadersVisible = False
        Me.AwardsGrid.ColumnHeadersVisible = False
        Me.AwardsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwardsGrid.MultiSelect = False
        Me.AwardsGrid.BackgroundColor = System.Drawing.Color.Black
        Me.AwardsGrid.DefaultCellStyle = New System.Windows.Forms.DataGridViewCellStyle() With {.BackColor = System.Drawing.Color.Black, .ForeColor = System.Drawing.Color.White, .Font = New System.Drawing.Font("Arial", 8.25!), .SelectionBackColor = System.Drawing.Color.Black, .SelectionForeColor = System.Drawing.Color.FromArgb(255, 225, 0)}
        '
        'cmbAwardsConf
        '
        Me.cmbAwardsConf.Location = New System.Drawing.Point(6, 10)
        Me.cmbAwardsConf.Name = "cmbAwardsConf"
        Me.cmbAwardsConf.Size = New System.Drawing.Size(200, 21)
        Me.cmbAwardsConf.TabIndex = 58
        Me.cmbAwardsConf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'imgRatingP2
        '
        Me.imgRatingP2.Location = New System.Drawing.Point(16, 455)
        Me.imgRatingP2.Name = "imgRatingP2"
        Me.imgRatingP2.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP2.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgRatingP3
        '
        Me.imgRatingP3.Location = New System.Drawing.Point(16, 464)
        Me.imgRatingP3.Name = "imgRatingP3"
        Me.imgRatingP3.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP3.BackColor = System.Drawing.Color.SteelBlue
        '
        'imgRatingP1
        '
        Me.imgRatingP1.Location = New System.Drawing.Point(16, 446)
        Me.imgRatingP1.Name = "imgRatingP1"
        Me.imgRatingP1.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingP1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingP1.BackColor = System.Drawing.Color.SteelBlue
        '
        'labRecord
        '
        Me.labRecord.Location = New System.Drawing.Point(100, 40)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(156, 18)
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        '
        'labWinPct
        '
        Me.labWinPct.Location = New System.Drawing.Point(260, 40)
        Me.labWinPct.Name = "labWinPct"
        Me.labWinPct.Size = New System.Drawing.Size(156, 18)
        Me.labWinPct.BackColor = System.Drawing.Color.Transparent
        '
        'labOppTOPG
        '
        Me.labOppTOPG.Location = New System.Drawing.Point(140, 240)
        Me.labOppTOPG.Name = "labOppTOPG"
        Me.labOppTOPG.Size = New System.Drawing.Size(124, 18)
        Me.labOppTOPG.BackColor = System.Drawing.Color.Transparent
        '
        'labOppSPG
        '
        Me.labOppSPG.Location = New System.Drawing.Point(140, 216)
        Me.labOppSPG.Name = "labOppSPG"
        Me.labOppSPG.Size = New System.Drawing.Size(124, 18)
        Me.labOppSPG.BackColor = System.Drawing.Color.Transparent
        '
        'labOppRPG
        '
        Me.labOppRPG.Location = New System.Drawing.Point(140, 168)
        Me.labOppRPG.Name = "labOppRPG"
        Me.labOppRPG.Size = New System.Drawing.Size(124, 18)
        Me.labOppRPG.BackColor = System.Drawing.Color.Transparent
        '
        'labOppAPG
        '
        Me.labOppAPG.Location = New System.Drawing.Point(140, 144)
        Me.labOppAPG.Name = "labOppAPG"
        Me.labOppAPG.Size = New System.Drawing.Size(124, 18)
        Me.labOppAPG.BackColor = System.Drawing.Color.Transparent
        '
        'labOppBPG
        '
        Me.labOppBPG.Location = New System.Drawing.Point(140, 192)
        Me.labOppBPG.Name = "labOppBPG"
        Me.labOppBPG.Size = New System.Drawing.Size(124, 18)
        Me.labOppBPG.BackColor = System.Drawing.Color.Transparent
        '
        'labOppPPG
        '
        Me.labOppPPG.Location = New System.Drawing.Point(140, 120)
        Me.labOppPPG.Name = "labOppPPG"
        Me.labOppPPG.Size = New System.Drawing.Size(124, 18)
        Me.labOppPPG.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamTOPG
        '
        Me.labTeamTOPG.Location = New System.Drawing.Point(10, 240)
        Me.labTeamTOPG.Name = "labTeamTOPG"
        Me.labTeamTOPG.Size = New System.Drawing.Size(124, 18)
        Me.labTeamTOPG.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamSPG
        '
        Me.labTeamSPG.Location = New System.Drawing.Point(10, 216)
        Me.labTeamSPG.Name = "labTeamSPG"
        Me.labTeamSPG.Size = New System.Drawing.Size(124, 18)
        Me.labTeamSPG.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamBPG
        '
        Me.labTeamBPG.Location = New System.Drawing.Point(10, 192)
        Me.labTeamBPG.Name = "labTeamBPG"
        Me.labTeamBPG.Size = New System.Drawing.Size(124, 18)
        Me.labTeamBPG.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamRPG
        '
        Me.labTeamRPG.Location = New System.Drawing.Point(10, 168)
        Me.labTeamRPG.Name = "labTeamRPG"
        Me.labTeamRPG.Size = New System.Drawing.Size(124, 18)
        Me.labTeamRPG.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamAPG
        '
        Me.labTeamAPG.Location = New System.Drawing.Point(10, 144)
        Me.labTeamAPG.Name = "labTeamAPG"
        Me.labTeamAPG.Size = New System.Drawing.Size(124, 18)
        Me.labTeamAPG.BackColor = System.Drawing.Color.Transparent
        '
        'labTeamPPG
        '
        Me.labTeamPPG.Location = New System.Drawing.Point(10, 120)
        Me.labTeamPPG.Name = "labTeamPPG"
        Me.labTeamPPG.Size = New System.Drawing.Size(124, 18)
        Me.labTeamPPG.BackColor = System.Drawing.Color.Transparent
        '
        'imgRatingS2
        '
        Me.imgRatingS2.Location = New System.Drawing.Point(110, 455)
        Me.imgRatingS2.Name = "imgRatingS2"
        Me.imgRatingS2.Size = New System.Drawing.Size(75, 6)
        Me.imgRatingS2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRatingS2.BackColor = System.Drawing.Color.SteelBlue
        '
        'labRPI
        '
        Me.labRPI.Location = New System.Drawing.Point(420, 62)
        Me.labRPI.Name = "labRPI"
        Me.labRPI.Size = New System.Drawing.Size(156, 18)
        Me.labRPI.BackColor = System.Drawing.Color.Transparent
        '
        'labRank
        '
        Me.labRank.Location = New System.Drawing.Point(260, 62)
        Me.labRank.Name = "labRank"
        Me.labRank.Size = New System.Drawing.Size(156, 18)
        Me.labRank.BackColor = System.Drawing.Color.Transparent
        '
        'imgLogo
        '
        Me.imgLogo.Location = New System.Drawing.Point(10, 10)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(80, 80)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labTeamName
        '
        Me.labTeamName.Location = New System.Drawing.Point(100, 10)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(470, 24)
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        '
        'labHomeRecord
        '
        Me.labHomeRecord.Location = New System.Drawing.Point(420, 40)
        Me.labHomeRecord.Name = "labHomeRecord"
        Me.labHomeRecord.Size = New System.Drawing.Size(156, 18)
        Me.labHomeRecord.BackColor = System.Drawing.Color.Transparent
        '
        'SigningsGridSource
        '
        '
        'fraTeamInfo
        '
        Me.fraTeamInfo.Controls.Add(Me.labTeamTOPGLeader)
        Me.fraTeamInfo.Controls.Add(Me.labTeamBPGLeader)
        Me.fraTeamInfo.Controls.Add(Me.labTeamSPGLeader)
        Me.fraTeamInfo.Controls.Add(Me.labTeamAPGLeader)
        Me.fraTeamInfo.Controls.Add(Me.labTeamRPGLeader)
        Me.fraTeamInfo.Controls.Add(Me.labTeamPPGLeader)
        Me.fraTeamInfo.Controls.Add(Me.labAwayRecord)
        Me.fraTeamInfo.Controls.Add(Me.labRecord)
        Me.fraTeamInfo.Controls.Add(Me.labWinPct)
        Me.fraTeamInfo.Controls.Add(Me.labOppTOPG)
        Me.fraTeamInfo.Controls.Add(Me.labOppSPG)
        Me.fraTeamInfo.Controls.Add(Me.labOppRPG)
        Me.fraTeamInfo.Controls.Add(Me.labOppAPG)
        Me.fraTeamInfo.Controls.Add(Me.labOppBPG)
        Me.fraTeamInfo.Controls.Add(Me.labOppPPG)
        Me.fraTeamInfo.Controls.Add(Me.labTeamTOPG)
        Me.fraTeamInfo.Controls.Add(Me.labTeamSPG)
        Me.fraTeamInfo.Controls.Add(Me.labTeamBPG)
        Me.fraTeamInfo.Controls.Add(Me.labTeamRPG)
        Me.fraTeamInfo.Controls.Add(Me.labTeamAPG)
        Me.fraTeamInfo.Controls.Add(Me.labTeamPPG)
        Me.fraTeamInfo.Controls.Add(Me.labRPI)
        Me.fraTeamInfo.Controls.Add(Me.labRank)
        Me.fraTeamInfo.Controls.Add(Me.imgLogo)
        Me.fraTeamInfo.Controls.Add(Me.labTeamName)
        Me.fraTeamInfo.Controls.Add(Me.labHomeRecord)
        Me.fraTeamInfo.Controls.Add(Me.butCloseInfo)
        Me.fraTeamInfo.Location = New System.Drawing.Point(217, 56)
        Me.fraTeamInfo.Name = "fraTeamInfo"
        Me.fraTeamInfo.Size = New System.Drawing.Size(580, 400)
        Me.fraTeamInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(32, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.fraTeamInfo.Visible = False
        Me.fraTeamInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        '
        'butCloseInfo
        '
        Me.butCloseInfo.Location = New System.Drawing.Point(480, 364)
        Me.butCloseInfo.Name = "butCloseInfo"
        Me.butCloseInfo.Size = New System.Drawing.Size(90, 26)
        Me.butCloseInfo.TabIndex = 59
        Me.butCloseInfo.BackColor = System.Drawing.Color.DimGray
        Me.butCloseInfo.UseVisualStyleBackColor = False
        Me.butCloseInfo.Text = "Close"
        '
        'imgJobSecurity
        '
        Me.imgJobSecurity.Location = New System.Drawing.Point(96, 330)
        Me.imgJobSecurity.Name = "imgJobSecurity"
        Me.imgJobSecurity.Size = New System.Drawing.Size(80, 10)
        Me.imgJobSecurity.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgJobSecurity.BackColor = System.Drawing.Color.LimeGreen
        '
        'labExperience
        '
        Me.labExperience.Location = New System.Drawing.Point(110, 236)
        Me.labExperience.Name = "labExperience"
        Me.labExperience.Size = New System.Drawing.Size(96, 16)
        Me.labExperience.BackColor = System.Drawing.Color.Transparent
        '
        'labAge
        '
        Me.labAge.Location = New System.Drawing.Point(110, 218)
        Me.labAge.Name = "labAge"
        Me.labAge.Size = New System.Drawing.Size(96, 16)
        Me.labAge.BackColor = System.Drawing.Color.Transparent
        '
        'labName
        '
        Me.labName.Location = New System.Drawing.Point(16, 182)
        Me.labName.Name = "labName"
        Me.labName.Size = New System.Drawing.Size(184, 32)
        Me.labName.BackColor = System.Drawing.Color.Transparent
        '
        'imgCoachPhoto
        '
        Me.imgCoachPhoto.Location = New System.Drawing.Point(58, 57)
        Me.imgCoachPhoto.Name = "imgCoachPhoto"
        Me.imgCoachPhoto.Size = New System.Drawing.Size(100, 120)
        Me.imgCoachPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'labContract
        '
        Me.labContract.Location = New System.Drawing.Point(110, 254)
        Me.labContract.Name = "labContract"
        Me.labContract.Size = New System.Drawing.Size(96, 16)
        Me.labContract.BackColor = System.Drawing.Color.Transparent
        '
        'labContractYears
        '
        Me.labContractYears.Location = New System.Drawing.Point(110, 272)
        Me.labContractYears.Name = "labContractYears"
        Me.labContractYears.Size = New System.Drawing.Size(96, 16)
        Me.labContractYears.BackColor = System.Drawing.Color.Transparent
        '
        'labEarnings
        '
        Me.labEarnings.Location = New System.Drawing.Point(110, 290)
        Me.labEarnings.Name = "labEarnings"
        Me.labEarnings.Size = New System.Drawing.Size(96, 16)
        Me.labEarnings.BackColor = System.Drawing.Color.Transparent
        '
        'imgMag1
        '
        Me.imgMag1.Location = New System.Drawing.Point(818, 378)
        Me.imgMag1.Name = "imgMag1"
        Me.imgMag1.Size = New System.Drawing.Size(56, 56)
        Me.imgMag1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMag1.BackColor = System.Drawing.Color.DimGray
        Me.imgMag1.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgMag2
        '
        Me.imgMag2.Location = New System.Drawing.Point(880, 378)
        Me.imgMag2.Name = "imgMag2"
        Me.imgMag2.Size = New System.Drawing.Size(56, 56)
        Me.imgMag2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMag2.BackColor = System.Drawing.Color.DimGray
        Me.imgMag2.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgMag3
        '
        Me.imgMag3.Location = New System.Drawing.Point(942, 378)
        Me.imgMag3.Name = "imgMag3"
        Me.imgMag3.Size = New System.Drawing.Size(56, 56)
        Me.imgMag3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMag3.BackColor = System.Drawing.Color.DimGray
        Me.imgMag3.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgMag4
        '
        Me.imgMag4.Location = New System.Drawing.Point(818, 458)
        Me.imgMag4.Name = "imgMag4"
        Me.imgMag4.Size = New System.Drawing.Size(56, 56)
        Me.imgMag4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMag4.BackColor = System.Drawing.Color.DimGray
        Me.imgMag4.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'imgMag5
        '
        Me.imgMag5.Location = New System.Drawing.Point(880, 458)
        Me.imgMag5.Name = "imgMag5"
        Me.imgMag5.Size = New System.Drawing.Size(56, 56)
        Me.imgMag5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMag5.BackColor = System.Drawing.Color.DimGray
        Me.imgMag5.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labMagName1
        '
        Me.labMagName1.Location = New System.Drawing.Point(814, 436)
        Me.labMagName1.Name = "labMagName1"
        Me.labMagName1.Size = New System.Drawing.Size(64, 20)
        Me.labMagName1.BackColor = System.Drawing.Color.Transparent
        Me.labMagName1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMagName1.Text = "Recruit Class"
        '
        'labMagName2
        '
        Me.labMagName2.Location = New System.Drawing.Point(876, 436)
        Me.labMagName2.Name = "labMagName2"
        Me.labMagName2.Size = New System.Drawing.Size(64, 20)
        Me.labMagName2.BackColor = System.Drawing.Color.Transparent
        Me.labMagName2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMagName2.Text = "Transfers"
        '
        'labMagName3
        '
        Me.labMagName3.Location = New System.Drawing.Point(938, 436)
        Me.labMagName3.Name = "labMagName3"
        Me.labMagName3.Size = New System.Drawing.Size(64, 20)
        Me.labMagName3.BackColor = System.Drawing.Color.Transparent
        Me.labMagName3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMagName3.Text = "Camp"
        '
        'labMagName4
        '
        Me.labMagName4.Location = New System.Drawing.Point(814, 516)
        Me.labMagName4.Name = "labMagName4"
        Me.labMagName4.Size = New System.Drawing.Size(64, 20)
        Me.labMagName4.BackColor = System.Drawing.Color.Transparent
        Me.labMagName4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMagName4.Text = "Conf. Preview"
        '
        'labMagName5
        '
        Me.labMagName5.Location = New System.Drawing.Point(876, 516)
        Me.labMagName5.Name = "labMagName5"
        Me.labMagName5.Size = New System.Drawing.Size(64, 20)
        Me.labMagName5.BackColor = System.Drawing.Color.Transparent
        Me.labMagName5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMagName5.Text = "Natl. Preview"
        '
        'picLeftBar
        '
        Me.picLeftBar.Location = New System.Drawing.Point(8, 49)
        Me.picLeftBar.Name = "picLeftBar"
        Me.picLeftBar.Size = New System.Drawing.Size(200, 543)
        Me.picLeftBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picLeftBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(40, Byte), Integer))
        '
        'picRightBar
        '
        Me.picRightBar.Location = New System.Drawing.Point(806, 49)
        Me.picRightBar.Name = "picRightBar"
        Me.picRightBar.Size = New System.Drawing.Size(200, 543)
        Me.picRightBar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picRightBar.BackColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(24, Byte), Integer), CType(CType(40, Byte), Integer))
        '
        'labNews4
        '
        Me.labNews4.Location = New System.Drawing.Point(816, 199)
        Me.labNews4.Name = "labNews4"
        Me.labNews4.Size = New System.Drawing.Size(182, 17)
        Me.labNews4.BackColor = System.Drawing.Color.Transparent
        '
        'labNews5
        '
        Me.labNews5.Location = New System.Drawing.Point(816, 218)
        Me.labNews5.Name = "labNews5"
        Me.labNews5.Size = New System.Drawing.Size(182, 17)
        Me.labNews5.BackColor = System.Drawing.Color.Transparent
        '
        'labNews10
        '
        Me.labNews10.Location = New System.Drawing.Point(816, 323)
        Me.labNews10.Name = "labNews10"
        Me.labNews10.Size = New System.Drawing.Size(182, 17)
        Me.labNews10.BackColor = System.Drawing.Color.Transparent
        '
        'labNews9
        '
        Me.labNews9.Location = New System.Drawing.Point(816, 304)
        Me.labNews9.Name = "labNews9"
        Me.labNews9.Size = New System.Drawing.Size(182, 17)
        Me.labNews9.BackColor = System.Drawing.Color.Transparent
        '
        'labNews8
        '
        Me.labNews8.Location = New System.Drawing.Point(816, 285)
        Me.labNews8.Name = "labNews8"
        Me.labNews8.Size = New System.Drawing.Size(182, 17)
        Me.labNews8.BackColor = System.Drawing.Color.Transparent
        '
        'labNews7
        '
        Me.labNews7.Location = New System.Drawing.Point(816, 266)
        Me.labNews7.Name = "labNews7"
        Me.labNews7.Size = New System.Drawing.Size(182, 17)
        Me.labNews7.BackColor = System.Drawing.Color.Transparent
        '
        'labNews6
        '
        Me.labNews6.Location = New System.Drawing.Point(816, 247)
        Me.labNews6.Name = "labNews6"
        Me.labNews6.Size = New System.Drawing.Size(182, 17)
        Me.labNews6.BackColor = System.Drawing.Color.Transparent
        '
        'butDeleteAll
        '
        Me.butDeleteAll.Location = New System.Drawing.Point(672, 468)
        Me.butDeleteAll.Name = "butDeleteAll"
        Me.butDeleteAll.Size = New System.Drawing.Size(90, 26)
        Me.butDeleteAll.TabIndex = 60
        Me.butDeleteAll.BackColor = System.Drawing.Color.DimGray
        Me.butDeleteAll.UseVisualStyleBackColor = False
        Me.butDeleteAll.Text = "Delete All"
        '
        'butNews
        '
        Me.butNews.Location = New System.Drawing.Point(816, 345)
        Me.butNews.Name = "butNews"
        Me.butNews.Size = New System.Drawing.Size(182, 24)
        Me.butNews.TabIndex = 61
        Me.butNews.BackColor = System.Drawing.Color.DimGray
        Me.butNews.UseVisualStyleBackColor = False
        Me.butNews.Text = "News"
        '
        'imgMag6
        '
        Me.imgMag6.Location = New System.Drawing.Point(942, 458)
        Me.imgMag6.Name = "imgMag6"
        Me.imgMag6.Size = New System.Drawing.Size(56, 56)
        Me.imgMag6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgMag6.BackColor = System.Drawing.Color.DimGray
        Me.imgMag6.Cursor = System.Windows.Forms.Cursors.Hand
        '
        'labMagName6
        '
        Me.labMagName6.Location = New System.Drawing.Point(938, 516)
        Me.labMagName6.Name = "labMagName6"
        Me.labMagName6.Size = New System.Drawing.Size(64, 20)
        Me.labMagName6.BackColor = System.Drawing.Color.Transparent
        Me.labMagName6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labMagName6.Text = "Metrics"
        '
        'frmCoachOffice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(1014, 600)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.Text = "Coach's Office"
        Me.Controls.Add(Me.fraPhone)
        Me.Controls.Add(Me.fraPhilosophy)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.labRating4)
        Me.Controls.Add(Me.labRating6)
        Me.Controls.Add(Me.imgRatingS5)
        Me.Controls.Add(Me.labRating5)
        Me.Controls.Add(Me.butDates)
        Me.Controls.Add(Me.labRating2)
        Me.Controls.Add(Me.butChangePhilosophy)
        Me.Controls.Add(Me.labRating3)
        Me.Controls.Add(Me.labRating1)
        Me.Controls.Add(Me.imgNewMail)
        Me.Controls.Add(Me.butEmail)
        Me.Controls.Add(Me.imgRing)
        Me.Controls.Add(Me.butUpload)
        Me.Controls.Add(Me.fraEmail)
        Me.Controls.Add(Me.labNewEmail)
        Me.Controls.Add(Me.butInfo)
        Me.Controls.Add(Me.imgRatingS1)
        Me.Controls.Add(Me.fraDates)
        Me.Controls.Add(Me.imgRatingP7)
        Me.Controls.Add(Me.imgRatingS4)
        Me.Controls.Add(Me.imgRatingS3)
        Me.Controls.Add(Me.labNews2)
        Me.Controls.Add(Me.butPhone)
        Me.Controls.Add(Me.imgRatingP8)
        Me.Controls.Add(Me.imgRatingP5)
        Me.Controls.Add(Me.labNews3)
        Me.Controls.Add(Me.labNews1)
        Me.Controls.Add(Me.imgRatingP6)
        Me.Controls.Add(Me.imgRatingP4)
        Me.Controls.Add(Me.fraNews)
        Me.Controls.Add(Me.imgRatingP2)
        Me.Controls.Add(Me.imgRatingP3)
        Me.Controls.Add(Me.imgRatingP1)
        Me.Controls.Add(Me.imgRatingS2)
        Me.Controls.Add(Me.fraTeamInfo)
        Me.Controls.Add(Me.imgJobSecurity)
        Me.Controls.Add(Me.labExperience)
        Me.Controls.Add(Me.labAge)
        Me.Controls.Add(Me.labName)
        Me.Controls.Add(Me.imgCoachPhoto)
        Me.Controls.Add(Me.labContract)
        Me.Controls.Add(Me.labContractYears)
        Me.Controls.Add(Me.labEarnings)
        Me.Controls.Add(Me.imgMag1)
        Me.Controls.Add(Me.imgMag2)
        Me.Controls.Add(Me.imgMag3)
        Me.Controls.Add(Me.imgMag4)
        Me.Controls.Add(Me.imgMag5)
        Me.Controls.Add(Me.labMagName1)
        Me.Controls.Add(Me.labMagName2)
        Me.Controls.Add(Me.labMagName3)
        Me.Controls.Add(Me.labMagName4)
        Me.Controls.Add(Me.labMagName5)
        Me.Controls.Add(Me.labNews4)
        Me.Controls.Add(Me.labNews5)
        Me.Controls.Add(Me.labNews10)
        Me.Controls.Add(Me.labNews9)
        Me.Controls.Add(Me.labNews8)
        Me.Controls.Add(Me.labNews7)
        Me.Controls.Add(Me.labNews6)
        Me.Controls.Add(Me.butNews)
        Me.Controls.Add(Me.imgMag6)
        Me.Controls.Add(Me.labMagName6)
        Me.Controls.Add(Me.picLeftBar)
        Me.Controls.Add(Me.picRightBar)
        Me.Name = "frmCoachOffice"
        CType(Me.imgNextDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLastDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLastC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNextC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLastN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNextN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSigningsTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBubbleTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgInjuriesTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPollsTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonLogo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonLogo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPollLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonPlayer5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonPlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonPlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFullCtD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTimeLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCaller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgZoneD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefCrash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffCrash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffPace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerPref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewsTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonOverlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingS5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNewMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmailGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SigningsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingS1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingS4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingS3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNortonTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InjuryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwardsTabOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBubbleOverlay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BubbleOutGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BubbleInGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPIGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRatingS2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgJobSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoachPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMag1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMag2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMag3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMag4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMag5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeftBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRightBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMag6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPhone.ResumeLayout(False)
        Me.fraPhilosophy.ResumeLayout(False)
        Me.fraHeader.ResumeLayout(False)
        Me.fraNorton.ResumeLayout(False)
        Me.fraEmail.ResumeLayout(False)
        Me.fraDates.ResumeLayout(False)
        Me.fraNewsDisplay.ResumeLayout(False)
        Me.fraInjuries.ResumeLayout(False)
        Me.fraSignings.ResumeLayout(False)
        Me.fraBubble.ResumeLayout(False)
        Me.fraPolls.ResumeLayout(False)
        Me.fraNews.ResumeLayout(False)
        Me.fraAwards.ResumeLayout(False)
        Me.fraTeamInfo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
