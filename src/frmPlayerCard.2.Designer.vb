Partial Class frmPlayerCard
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(frmPlayerCard))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.fraCall = New System.Windows.Forms.Panel
        Me.labCallerResponse = New System.Windows.Forms.Label
        Me.imgCoach = New System.Windows.Forms.PictureBox
        Me.butResponse5 = New System.Windows.Forms.Button
        Me.butResponse4 = New System.Windows.Forms.Button
        Me.butResponse3 = New System.Windows.Forms.Button
        Me.butResponse2 = New System.Windows.Forms.Button
        Me.butResponse1 = New System.Windows.Forms.Button
        Me.butResponse0 = New System.Windows.Forms.Button
        Me.labResponse5 = New System.Windows.Forms.Label
        Me.labResponse4 = New System.Windows.Forms.Label
        Me.labResponse3 = New System.Windows.Forms.Label
        Me.labResponse2 = New System.Windows.Forms.Label
        Me.labResponse1 = New System.Windows.Forms.Label
        Me.labResponse0 = New System.Windows.Forms.Label
        Me.cmbSubject = New System.Windows.Forms.ComboBox
        Me.imgCaller = New System.Windows.Forms.PictureBox
        Me.labCurrentInstruction3 = New System.Windows.Forms.Label
        Me.labCurrentInstruction2 = New System.Windows.Forms.Label
        Me.labCurrentInstruction1 = New System.Windows.Forms.Label
        Me.labCurrentInstruction0 = New System.Windows.Forms.Label
        Me.imgTimeLeft1 = New System.Windows.Forms.PictureBox
        Me.labCaller = New System.Windows.Forms.Label
        Me.butCloseCall = New System.Windows.Forms.Button
        Me.fraGameLogs = New System.Windows.Forms.Panel
        Me.butCloseLogs = New System.Windows.Forms.Button
        Me.GameLogGrid = New System.Windows.Forms.DataGridView
        Me.imgLogo1 = New System.Windows.Forms.PictureBox
        Me.labStrengths = New System.Windows.Forms.Label
        Me.butPostSeason = New System.Windows.Forms.Button
        Me.butRegSeason = New System.Windows.Forms.Button
        Me.StatsGrid = New System.Windows.Forms.DataGridView
        Me.labProficiency19 = New System.Windows.Forms.Label
        Me.labProficiency18 = New System.Windows.Forms.Label
        Me.labProficiency17 = New System.Windows.Forms.Label
        Me.labProficiency16 = New System.Windows.Forms.Label
        Me.labProficiency15 = New System.Windows.Forms.Label
        Me.labProficiency14 = New System.Windows.Forms.Label
        Me.labProficiency13 = New System.Windows.Forms.Label
        Me.labProficiency12 = New System.Windows.Forms.Label
        Me.labProficiency11 = New System.Windows.Forms.Label
        Me.labProficiency10 = New System.Windows.Forms.Label
        Me.labProficiency9 = New System.Windows.Forms.Label
        Me.labProficiency8 = New System.Windows.Forms.Label
        Me.labProficiency7 = New System.Windows.Forms.Label
        Me.labProficiency6 = New System.Windows.Forms.Label
        Me.labProficiency5 = New System.Windows.Forms.Label
        Me.labProficiency4 = New System.Windows.Forms.Label
        Me.labProficiency3 = New System.Windows.Forms.Label
        Me.labProficiency2 = New System.Windows.Forms.Label
        Me.labProficiency1 = New System.Windows.Forms.Label
        Me.labProficiency0 = New System.Windows.Forms.Label
        Me.imgNoRatings = New System.Windows.Forms.PictureBox
        Me.butHistory = New System.Windows.Forms.Button
        Me.butAwards = New System.Windows.Forms.Button
        Me.imgCurrentRating14 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating13 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating12 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating11 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating10 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating9 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating8 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating7 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating6 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating5 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating4 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating3 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating2 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating10 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating9 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating8 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating7 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating6 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating5 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating1 = New System.Windows.Forms.PictureBox
        Me.imgCurrentRating0 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating14 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating13 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating12 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating11 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating4 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating3 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating2 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating1 = New System.Windows.Forms.PictureBox
        Me.imgPotentialRating0 = New System.Windows.Forms.PictureBox
        Me.txtAwards = New System.Windows.Forms.TextBox
        Me.labPlayerofMonth = New System.Windows.Forms.Label
        Me.labPlayerofWeek = New System.Windows.Forms.Label
        Me.labPlayerofGame = New System.Windows.Forms.Label
        Me.labTripleDoubles = New System.Windows.Forms.Label
        Me.labDoubleDoubles = New System.Windows.Forms.Label
        Me.labHighStls = New System.Windows.Forms.Label
        Me.labHighBlks = New System.Windows.Forms.Label
        Me.labHighRebs = New System.Windows.Forms.Label
        Me.labHighAsts = New System.Windows.Forms.Label
        Me.labHighPts = New System.Windows.Forms.Label
        Me.labPotentialRating14 = New System.Windows.Forms.Label
        Me.labCurrentRating14 = New System.Windows.Forms.Label
        Me.labPotentialRating7 = New System.Windows.Forms.Label
        Me.labCurrentRating7 = New System.Windows.Forms.Label
        Me.labPotentialRating13 = New System.Windows.Forms.Label
        Me.labCurrentRating13 = New System.Windows.Forms.Label
        Me.labPotentialRating12 = New System.Windows.Forms.Label
        Me.labCurrentRating12 = New System.Windows.Forms.Label
        Me.labPotentialRating11 = New System.Windows.Forms.Label
        Me.labCurrentRating11 = New System.Windows.Forms.Label
        Me.labPotentialRating10 = New System.Windows.Forms.Label
        Me.labPotentialRating9 = New System.Windows.Forms.Label
        Me.labCurrentRating9 = New System.Windows.Forms.Label
        Me.labCurrentRating10 = New System.Windows.Forms.Label
        Me.labPotentialRating8 = New System.Windows.Forms.Label
        Me.labCurrentRating8 = New System.Windows.Forms.Label
        Me.labPotentialRating6 = New System.Windows.Forms.Label
        Me.labCurrentRating6 = New System.Windows.Forms.Label
        Me.labPotentialRating5 = New System.Windows.Forms.Label
        Me.labCurrentRating5 = New System.Windows.Forms.Label
        Me.labPotentialRating4 = New System.Windows.Forms.Label
        Me.labCurrentRating4 = New System.Windows.Forms.Label
        Me.labPotentialRating3 = New System.Windows.Forms.Label
        Me.AnswerTimer = New System.Windows.Forms.Timer(Me.components)
        Me.labCurrentRating3 = New System.Windows.Forms.Label
        Me.labPotentialRating2 = New System.Windows.Forms.Label
        Me.labCurrentRating2 = New System.Windows.Forms.Label
        Me.labPotentialRating1 = New System.Windows.Forms.Label
        Me.labCurrentRating1 = New System.Windows.Forms.Label
        Me.labPotentialRating0 = New System.Windows.Forms.Label
        Me.labCurrentRating0 = New System.Windows.Forms.Label
        Me.imgShot3 = New System.Windows.Forms.PictureBox
        Me.imgShot2 = New System.Windows.Forms.PictureBox
        Me.imgShot1 = New System.Windows.Forms.PictureBox
        Me.imgShot0 = New System.Windows.Forms.PictureBox
        Me.imgProfile5 = New System.Windows.Forms.PictureBox
        Me.imgProfile4 = New System.Windows.Forms.PictureBox
        Me.imgProfile3 = New System.Windows.Forms.PictureBox
        Me.imgProfile2 = New System.Windows.Forms.PictureBox
        Me.imgProfile1 = New System.Windows.Forms.PictureBox
        Me.imgPotential = New System.Windows.Forms.PictureBox
        Me.imgCurrent = New System.Windows.Forms.PictureBox
        Me.imgRelationship0 = New System.Windows.Forms.PictureBox
        Me.imgRelationship1 = New System.Windows.Forms.PictureBox
        Me.labBPG = New System.Windows.Forms.Label
        Me.labSPG = New System.Windows.Forms.Label
        Me.labRPG = New System.Windows.Forms.Label
        Me.labAPG = New System.Windows.Forms.Label
        Me.labPPG = New System.Windows.Forms.Label
        Me.labStatus = New System.Windows.Forms.Label
        Me.labGPA = New System.Windows.Forms.Label
        Me.labHighSchool = New System.Windows.Forms.Label
        Me.labHometown = New System.Windows.Forms.Label
        Me.labExp = New System.Windows.Forms.Label
        Me.labAge = New System.Windows.Forms.Label
        Me.labWeight = New System.Windows.Forms.Label
        Me.labHeight = New System.Windows.Forms.Label
        Me.imgLogo0 = New System.Windows.Forms.PictureBox
        Me.imgPlayer = New System.Windows.Forms.PictureBox
        Me.labTeamName = New System.Windows.Forms.Label
        Me.labPlayerName = New System.Windows.Forms.Label
        Me.labPosNum = New System.Windows.Forms.Label
        Me.butDial = New System.Windows.Forms.PictureBox
        Me.butGameLogs = New System.Windows.Forms.PictureBox
        Me.CallImages = New System.Windows.Forms.ImageList(Me.components)
        Me.LogImages = New System.Windows.Forms.ImageList(Me.components)
        Me.txtPID = New System.Windows.Forms.TextBox
        Me.GameLogGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtTransactions = New System.Windows.Forms.TextBox
        Me.butPrev = New System.Windows.Forms.Button
        Me.butNext = New System.Windows.Forms.Button
        Me.butClose = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.imgHeaderT = New System.Windows.Forms.PictureBox
        Me.imgHeaderL = New System.Windows.Forms.PictureBox
        Me.butStats = New System.Windows.Forms.PictureBox
        Me.butCloseStats = New System.Windows.Forms.Button
        Me.fraStats = New System.Windows.Forms.Panel
        Me.imgBase = New System.Windows.Forms.PictureBox
        Me.labTeam = New System.Windows.Forms.Label
        Me.butOfferScholarship = New System.Windows.Forms.Button
        Me.fraCall.SuspendLayout()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCaller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTimeLeft1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraGameLogs.SuspendLayout()
        CType(Me.GameLogGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNoRatings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotentialRating0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShot3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShot2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShot1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgShot0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProfile5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProfile4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProfile3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProfile2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgProfile1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPotential, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRelationship0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRelationship1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butDial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butGameLogs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GameLogGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeaderT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeaderL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStats.SuspendLayout()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.fraCall.Controls.Add(Me.labCurrentInstruction3)
        Me.fraCall.Controls.Add(Me.labCurrentInstruction2)
        Me.fraCall.Controls.Add(Me.labCurrentInstruction1)
        Me.fraCall.Controls.Add(Me.labCurrentInstruction0)
        Me.fraCall.Controls.Add(Me.imgTimeLeft1)
        Me.fraCall.Controls.Add(Me.labCaller)
        Me.fraCall.Controls.Add(Me.butCloseCall)
        Me.fraCall.Location = New System.Drawing.Point(480, 529)
        Me.fraCall.Name = "fraCall"
        Me.fraCall.Size = New System.Drawing.Size(948, 530)
        Me.fraCall.TabIndex = 766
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
        'labCurrentInstruction3
        Me.labCurrentInstruction3.AutoSize = True
        Me.labCurrentInstruction3.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentInstruction3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentInstruction3.ForeColor = System.Drawing.Color.White
        Me.labCurrentInstruction3.Location = New System.Drawing.Point(587, 261)
        Me.labCurrentInstruction3.Name = "labCurrentInstruction3"
        Me.labCurrentInstruction3.Size = New System.Drawing.Size(67, 14)
        Me.labCurrentInstruction3.TabIndex = 504
        Me.labCurrentInstruction3.Text = "Instruction"
        'labCurrentInstruction2
        Me.labCurrentInstruction2.AutoSize = True
        Me.labCurrentInstruction2.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentInstruction2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentInstruction2.ForeColor = System.Drawing.Color.White
        Me.labCurrentInstruction2.Location = New System.Drawing.Point(587, 248)
        Me.labCurrentInstruction2.Name = "labCurrentInstruction2"
        Me.labCurrentInstruction2.Size = New System.Drawing.Size(67, 14)
        Me.labCurrentInstruction2.TabIndex = 503
        Me.labCurrentInstruction2.Text = "Instruction"
        'labCurrentInstruction1
        Me.labCurrentInstruction1.AutoSize = True
        Me.labCurrentInstruction1.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentInstruction1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentInstruction1.ForeColor = System.Drawing.Color.White
        Me.labCurrentInstruction1.Location = New System.Drawing.Point(587, 235)
        Me.labCurrentInstruction1.Name = "labCurrentInstruction1"
        Me.labCurrentInstruction1.Size = New System.Drawing.Size(67, 14)
        Me.labCurrentInstruction1.TabIndex = 502
        Me.labCurrentInstruction1.Text = "Instruction"
        'labCurrentInstruction0
        Me.labCurrentInstruction0.AutoSize = True
        Me.labCurrentInstruction0.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentInstruction0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentInstruction0.ForeColor = System.Drawing.Color.White
        Me.labCurrentInstruction0.Location = New System.Drawing.Point(587, 222)
        Me.labCurrentInstruction0.Name = "labCurrentInstruction0"
        Me.labCurrentInstruction0.Size = New System.Drawing.Size(67, 14)
        Me.labCurrentInstruction0.TabIndex = 501
        Me.labCurrentInstruction0.Text = "Instruction"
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
        Me.butCloseCall.Visible = False
        'fraGameLogs
        Me.fraGameLogs.BackColor = System.Drawing.Color.Silver
        Me.fraGameLogs.BackgroundImage = CType(resources.GetObject("fraGameLogs.BackgroundImage"), System.Drawing.Image)
        Me.fraGameLogs.Controls.Add(Me.butCloseLogs)
        Me.fraGameLogs.Controls.Add(Me.GameLogGrid)
        Me.fraGameLogs.Controls.Add(Me.imgLogo1)
        Me.fraGameLogs.Location = New System.Drawing.Point(452, 568)
        Me.fraGameLogs.Name = "fraGameLogs"
        Me.fraGameLogs.Size = New System.Drawing.Size(948, 530)
        Me.fraGameLogs.TabIndex = 765
        Me.fraGameLogs.Visible = False
        'butCloseLogs
        Me.butCloseLogs.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseLogs.BackgroundImage = CType(resources.GetObject("butCloseLogs.BackgroundImage"), System.Drawing.Image)
        Me.butCloseLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butCloseLogs.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseLogs.FlatAppearance.BorderSize = 0
        Me.butCloseLogs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCloseLogs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCloseLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCloseLogs.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCloseLogs.ForeColor = System.Drawing.Color.White
        Me.butCloseLogs.Location = New System.Drawing.Point(905, 16)
        Me.butCloseLogs.Name = "butCloseLogs"
        Me.butCloseLogs.Size = New System.Drawing.Size(24, 24)
        Me.butCloseLogs.TabIndex = 362
        Me.butCloseLogs.UseVisualStyleBackColor = False
        'GameLogGrid
        Me.GameLogGrid.AllowUserToAddRows = False
        Me.GameLogGrid.AllowUserToDeleteRows = False
        Me.GameLogGrid.AllowUserToResizeColumns = False
        Me.GameLogGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GameLogGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GameLogGrid.BackgroundColor = System.Drawing.Color.Black
        Me.GameLogGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.GameLogGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.GameLogGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GameLogGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.GameLogGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GameLogGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.GameLogGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GameLogGrid.EnableHeadersVisualStyles = False
        Me.GameLogGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.GameLogGrid.Location = New System.Drawing.Point(39, 97)
        Me.GameLogGrid.MultiSelect = False
        Me.GameLogGrid.Name = "GameLogGrid"
        Me.GameLogGrid.ReadOnly = True
        Me.GameLogGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.GameLogGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.GameLogGrid.RowHeadersVisible = False
        Me.GameLogGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GameLogGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.GameLogGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GameLogGrid.Size = New System.Drawing.Size(823, 346)
        Me.GameLogGrid.TabIndex = 361
        Me.GameLogGrid.Visible = False
        'imgLogo1
        Me.imgLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo1.Location = New System.Drawing.Point(872, 449)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(69, 69)
        Me.imgLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo1.TabIndex = 270
        Me.imgLogo1.TabStop = False
        'labStrengths
        Me.labStrengths.BackColor = System.Drawing.Color.Transparent
        Me.labStrengths.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStrengths.ForeColor = System.Drawing.Color.White
        Me.labStrengths.Location = New System.Drawing.Point(494, 449)
        Me.labStrengths.Name = "labStrengths"
        Me.labStrengths.Size = New System.Drawing.Size(509, 100)
        Me.labStrengths.TabIndex = 764
        Me.labStrengths.Text = "Firstname Lastname"
        'butPostSeason
        Me.butPostSeason.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.butPostSeason.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPostSeason.FlatAppearance.BorderSize = 0
        Me.butPostSeason.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butPostSeason.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPostSeason.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPostSeason.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPostSeason.ForeColor = System.Drawing.Color.White
        Me.butPostSeason.Location = New System.Drawing.Point(842, 65)
        Me.butPostSeason.Name = "butPostSeason"
        Me.butPostSeason.Size = New System.Drawing.Size(85, 22)
        Me.butPostSeason.TabIndex = 763
        Me.butPostSeason.Text = "Post Season"
        Me.butPostSeason.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butPostSeason.UseVisualStyleBackColor = False
        'butRegSeason
        Me.butRegSeason.BackColor = System.Drawing.Color.FromArgb(CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(56, Byte), Integer))
        Me.butRegSeason.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRegSeason.FlatAppearance.BorderSize = 0
        Me.butRegSeason.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butRegSeason.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRegSeason.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRegSeason.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRegSeason.ForeColor = System.Drawing.Color.White
        Me.butRegSeason.Location = New System.Drawing.Point(753, 65)
        Me.butRegSeason.Name = "butRegSeason"
        Me.butRegSeason.Size = New System.Drawing.Size(89, 22)
        Me.butRegSeason.TabIndex = 762
        Me.butRegSeason.Text = "Regular Season"
        Me.butRegSeason.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butRegSeason.UseVisualStyleBackColor = False
        'StatsGrid
        Me.StatsGrid.AllowUserToAddRows = False
        Me.StatsGrid.AllowUserToDeleteRows = False
        Me.StatsGrid.AllowUserToResizeColumns = False
        Me.StatsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StatsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.StatsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.StatsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.StatsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.StatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatsGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.StatsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.StatsGrid.EnableHeadersVisualStyles = False
        Me.StatsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.StatsGrid.Location = New System.Drawing.Point(28, 89)
        Me.StatsGrid.MultiSelect = False
        Me.StatsGrid.Name = "StatsGrid"
        Me.StatsGrid.ReadOnly = True
        Me.StatsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.StatsGrid.RowHeadersVisible = False
        Me.StatsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.StatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatsGrid.Size = New System.Drawing.Size(892, 360)
        Me.StatsGrid.TabIndex = 761
        'labProficiency19
        Me.labProficiency19.AutoSize = True
        Me.labProficiency19.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency19.Location = New System.Drawing.Point(981, 402)
        Me.labProficiency19.Name = "labProficiency19"
        Me.labProficiency19.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency19.TabIndex = 760
        Me.labProficiency19.Text = "100"
        'labProficiency18
        Me.labProficiency18.AutoSize = True
        Me.labProficiency18.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency18.Location = New System.Drawing.Point(981, 388)
        Me.labProficiency18.Name = "labProficiency18"
        Me.labProficiency18.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency18.TabIndex = 759
        Me.labProficiency18.Text = "100"
        'labProficiency17
        Me.labProficiency17.AutoSize = True
        Me.labProficiency17.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency17.Location = New System.Drawing.Point(981, 373)
        Me.labProficiency17.Name = "labProficiency17"
        Me.labProficiency17.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency17.TabIndex = 758
        Me.labProficiency17.Text = "100"
        'labProficiency16
        Me.labProficiency16.AutoSize = True
        Me.labProficiency16.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency16.Location = New System.Drawing.Point(981, 359)
        Me.labProficiency16.Name = "labProficiency16"
        Me.labProficiency16.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency16.TabIndex = 757
        Me.labProficiency16.Text = "100"
        'labProficiency15
        Me.labProficiency15.AutoSize = True
        Me.labProficiency15.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency15.Location = New System.Drawing.Point(981, 345)
        Me.labProficiency15.Name = "labProficiency15"
        Me.labProficiency15.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency15.TabIndex = 756
        Me.labProficiency15.Text = "100"
        'labProficiency14
        Me.labProficiency14.AutoSize = True
        Me.labProficiency14.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency14.Location = New System.Drawing.Point(837, 402)
        Me.labProficiency14.Name = "labProficiency14"
        Me.labProficiency14.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency14.TabIndex = 755
        Me.labProficiency14.Text = "100"
        'labProficiency13
        Me.labProficiency13.AutoSize = True
        Me.labProficiency13.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency13.Location = New System.Drawing.Point(837, 388)
        Me.labProficiency13.Name = "labProficiency13"
        Me.labProficiency13.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency13.TabIndex = 754
        Me.labProficiency13.Text = "100"
        'labProficiency12
        Me.labProficiency12.AutoSize = True
        Me.labProficiency12.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency12.Location = New System.Drawing.Point(837, 373)
        Me.labProficiency12.Name = "labProficiency12"
        Me.labProficiency12.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency12.TabIndex = 753
        Me.labProficiency12.Text = "100"
        'labProficiency11
        Me.labProficiency11.AutoSize = True
        Me.labProficiency11.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency11.Location = New System.Drawing.Point(837, 359)
        Me.labProficiency11.Name = "labProficiency11"
        Me.labProficiency11.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency11.TabIndex = 752
        Me.labProficiency11.Text = "100"
        'labProficiency10
        Me.labProficiency10.AutoSize = True
        Me.labProficiency10.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency10.Location = New System.Drawing.Point(837, 345)
        Me.labProficiency10.Name = "labProficiency10"
        Me.labProficiency10.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency10.TabIndex = 751
        Me.labProficiency10.Text = "100"
        'labProficiency9
        Me.labProficiency9.AutoSize = True
        Me.labProficiency9.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency9.Location = New System.Drawing.Point(689, 402)
        Me.labProficiency9.Name = "labProficiency9"
        Me.labProficiency9.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency9.TabIndex = 750
        Me.labProficiency9.Text = "100"
        'labProficiency8
        Me.labProficiency8.AutoSize = True
        Me.labProficiency8.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency8.Location = New System.Drawing.Point(689, 388)
        Me.labProficiency8.Name = "labProficiency8"
        Me.labProficiency8.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency8.TabIndex = 749
        Me.labProficiency8.Text = "100"
        'labProficiency7
        Me.labProficiency7.AutoSize = True
        Me.labProficiency7.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency7.Location = New System.Drawing.Point(689, 373)
        Me.labProficiency7.Name = "labProficiency7"
        Me.labProficiency7.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency7.TabIndex = 748
        Me.labProficiency7.Text = "100"
        'labProficiency6
        Me.labProficiency6.AutoSize = True
        Me.labProficiency6.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency6.Location = New System.Drawing.Point(689, 359)
        Me.labProficiency6.Name = "labProficiency6"
        Me.labProficiency6.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency6.TabIndex = 747
        Me.labProficiency6.Text = "100"
        'labProficiency5
        Me.labProficiency5.AutoSize = True
        Me.labProficiency5.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency5.Location = New System.Drawing.Point(689, 345)
        Me.labProficiency5.Name = "labProficiency5"
        Me.labProficiency5.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency5.TabIndex = 746
        Me.labProficiency5.Text = "100"
        'labProficiency4
        Me.labProficiency4.AutoSize = True
        Me.labProficiency4.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency4.Location = New System.Drawing.Point(569, 402)
        Me.labProficiency4.Name = "labProficiency4"
        Me.labProficiency4.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency4.TabIndex = 745
        Me.labProficiency4.Text = "100"
        'labProficiency3
        Me.labProficiency3.AutoSize = True
        Me.labProficiency3.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency3.Location = New System.Drawing.Point(569, 388)
        Me.labProficiency3.Name = "labProficiency3"
        Me.labProficiency3.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency3.TabIndex = 744
        Me.labProficiency3.Text = "100"
        'labProficiency2
        Me.labProficiency2.AutoSize = True
        Me.labProficiency2.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency2.Location = New System.Drawing.Point(569, 373)
        Me.labProficiency2.Name = "labProficiency2"
        Me.labProficiency2.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency2.TabIndex = 743
        Me.labProficiency2.Text = "100"
        'labProficiency1
        Me.labProficiency1.AutoSize = True
        Me.labProficiency1.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency1.Location = New System.Drawing.Point(569, 359)
        Me.labProficiency1.Name = "labProficiency1"
        Me.labProficiency1.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency1.TabIndex = 742
        Me.labProficiency1.Text = "100"
        'labProficiency0
        Me.labProficiency0.AutoSize = True
        Me.labProficiency0.BackColor = System.Drawing.Color.Transparent
        Me.labProficiency0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labProficiency0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labProficiency0.Location = New System.Drawing.Point(569, 345)
        Me.labProficiency0.Name = "labProficiency0"
        Me.labProficiency0.Size = New System.Drawing.Size(25, 14)
        Me.labProficiency0.TabIndex = 741
        Me.labProficiency0.Text = "100"
        'imgNoRatings
        Me.imgNoRatings.BackColor = System.Drawing.Color.Black
        Me.imgNoRatings.BackgroundImage = CType(resources.GetObject("imgNoRatings.BackgroundImage"), System.Drawing.Image)
        Me.imgNoRatings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgNoRatings.Location = New System.Drawing.Point(15, 228)
        Me.imgNoRatings.Name = "imgNoRatings"
        Me.imgNoRatings.Size = New System.Drawing.Size(449, 119)
        Me.imgNoRatings.TabIndex = 740
        Me.imgNoRatings.TabStop = False
        'butHistory
        Me.butHistory.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butHistory.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butHistory.FlatAppearance.BorderSize = 0
        Me.butHistory.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butHistory.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butHistory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butHistory.ForeColor = System.Drawing.Color.White
        Me.butHistory.Location = New System.Drawing.Point(351, 426)
        Me.butHistory.Name = "butHistory"
        Me.butHistory.Size = New System.Drawing.Size(62, 24)
        Me.butHistory.TabIndex = 739
        Me.butHistory.Text = "History"
        Me.butHistory.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butHistory.UseVisualStyleBackColor = False
        'butAwards
        Me.butAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAwards.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAwards.FlatAppearance.BorderSize = 0
        Me.butAwards.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butAwards.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAwards.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAwards.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAwards.ForeColor = System.Drawing.Color.White
        Me.butAwards.Location = New System.Drawing.Point(351, 387)
        Me.butAwards.Name = "butAwards"
        Me.butAwards.Size = New System.Drawing.Size(62, 24)
        Me.butAwards.TabIndex = 738
        Me.butAwards.Text = "Awards"
        Me.butAwards.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.butAwards.UseVisualStyleBackColor = False
        'imgCurrentRating14
        Me.imgCurrentRating14.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating14.BackgroundImage = CType(resources.GetObject("imgCurrentRating14.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating14.Location = New System.Drawing.Point(337, 324)
        Me.imgCurrentRating14.Name = "imgCurrentRating14"
        Me.imgCurrentRating14.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating14.TabIndex = 681
        Me.imgCurrentRating14.TabStop = False
        'imgCurrentRating13
        Me.imgCurrentRating13.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating13.BackgroundImage = CType(resources.GetObject("imgCurrentRating13.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating13.Location = New System.Drawing.Point(337, 310)
        Me.imgCurrentRating13.Name = "imgCurrentRating13"
        Me.imgCurrentRating13.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating13.TabIndex = 680
        Me.imgCurrentRating13.TabStop = False
        'imgCurrentRating12
        Me.imgCurrentRating12.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating12.BackgroundImage = CType(resources.GetObject("imgCurrentRating12.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating12.Location = New System.Drawing.Point(337, 295)
        Me.imgCurrentRating12.Name = "imgCurrentRating12"
        Me.imgCurrentRating12.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating12.TabIndex = 679
        Me.imgCurrentRating12.TabStop = False
        'imgCurrentRating11
        Me.imgCurrentRating11.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating11.BackgroundImage = CType(resources.GetObject("imgCurrentRating11.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating11.Location = New System.Drawing.Point(337, 281)
        Me.imgCurrentRating11.Name = "imgCurrentRating11"
        Me.imgCurrentRating11.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating11.TabIndex = 678
        Me.imgCurrentRating11.TabStop = False
        'imgCurrentRating10
        Me.imgCurrentRating10.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating10.BackgroundImage = CType(resources.GetObject("imgCurrentRating10.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating10.Location = New System.Drawing.Point(337, 266)
        Me.imgCurrentRating10.Name = "imgCurrentRating10"
        Me.imgCurrentRating10.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating10.TabIndex = 677
        Me.imgCurrentRating10.TabStop = False
        'imgCurrentRating9
        Me.imgCurrentRating9.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating9.BackgroundImage = CType(resources.GetObject("imgCurrentRating9.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating9.Location = New System.Drawing.Point(337, 252)
        Me.imgCurrentRating9.Name = "imgCurrentRating9"
        Me.imgCurrentRating9.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating9.TabIndex = 676
        Me.imgCurrentRating9.TabStop = False
        'imgCurrentRating8
        Me.imgCurrentRating8.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating8.BackgroundImage = CType(resources.GetObject("imgCurrentRating8.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating8.Location = New System.Drawing.Point(337, 237)
        Me.imgCurrentRating8.Name = "imgCurrentRating8"
        Me.imgCurrentRating8.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating8.TabIndex = 675
        Me.imgCurrentRating8.TabStop = False
        'imgCurrentRating7
        Me.imgCurrentRating7.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating7.BackgroundImage = CType(resources.GetObject("imgCurrentRating7.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating7.Location = New System.Drawing.Point(125, 339)
        Me.imgCurrentRating7.Name = "imgCurrentRating7"
        Me.imgCurrentRating7.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating7.TabIndex = 674
        Me.imgCurrentRating7.TabStop = False
        'imgCurrentRating6
        Me.imgCurrentRating6.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating6.BackgroundImage = CType(resources.GetObject("imgCurrentRating6.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating6.Location = New System.Drawing.Point(125, 324)
        Me.imgCurrentRating6.Name = "imgCurrentRating6"
        Me.imgCurrentRating6.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating6.TabIndex = 673
        Me.imgCurrentRating6.TabStop = False
        'imgCurrentRating5
        Me.imgCurrentRating5.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating5.BackgroundImage = CType(resources.GetObject("imgCurrentRating5.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating5.Location = New System.Drawing.Point(125, 310)
        Me.imgCurrentRating5.Name = "imgCurrentRating5"
        Me.imgCurrentRating5.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating5.TabIndex = 672
        Me.imgCurrentRating5.TabStop = False
        'imgCurrentRating4
        Me.imgCurrentRating4.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating4.BackgroundImage = CType(resources.GetObject("imgCurrentRating4.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating4.Location = New System.Drawing.Point(125, 295)
        Me.imgCurrentRating4.Name = "imgCurrentRating4"
        Me.imgCurrentRating4.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating4.TabIndex = 671
        Me.imgCurrentRating4.TabStop = False
        'imgCurrentRating3
        Me.imgCurrentRating3.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating3.BackgroundImage = CType(resources.GetObject("imgCurrentRating3.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating3.Location = New System.Drawing.Point(125, 281)
        Me.imgCurrentRating3.Name = "imgCurrentRating3"
        Me.imgCurrentRating3.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating3.TabIndex = 670
        Me.imgCurrentRating3.TabStop = False
        'imgCurrentRating2
        Me.imgCurrentRating2.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating2.BackgroundImage = CType(resources.GetObject("imgCurrentRating2.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating2.Location = New System.Drawing.Point(125, 266)
        Me.imgCurrentRating2.Name = "imgCurrentRating2"
        Me.imgCurrentRating2.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating2.TabIndex = 669
        Me.imgCurrentRating2.TabStop = False
        'imgPotentialRating10
        Me.imgPotentialRating10.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating10.BackgroundImage = CType(resources.GetObject("imgPotentialRating10.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating10.Location = New System.Drawing.Point(337, 266)
        Me.imgPotentialRating10.Name = "imgPotentialRating10"
        Me.imgPotentialRating10.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating10.TabIndex = 733
        Me.imgPotentialRating10.TabStop = False
        'imgPotentialRating9
        Me.imgPotentialRating9.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating9.BackgroundImage = CType(resources.GetObject("imgPotentialRating9.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating9.Location = New System.Drawing.Point(337, 252)
        Me.imgPotentialRating9.Name = "imgPotentialRating9"
        Me.imgPotentialRating9.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating9.TabIndex = 732
        Me.imgPotentialRating9.TabStop = False
        'imgPotentialRating8
        Me.imgPotentialRating8.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating8.BackgroundImage = CType(resources.GetObject("imgPotentialRating8.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating8.Location = New System.Drawing.Point(337, 237)
        Me.imgPotentialRating8.Name = "imgPotentialRating8"
        Me.imgPotentialRating8.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating8.TabIndex = 731
        Me.imgPotentialRating8.TabStop = False
        'imgPotentialRating7
        Me.imgPotentialRating7.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating7.BackgroundImage = CType(resources.GetObject("imgPotentialRating7.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating7.Location = New System.Drawing.Point(125, 339)
        Me.imgPotentialRating7.Name = "imgPotentialRating7"
        Me.imgPotentialRating7.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating7.TabIndex = 730
        Me.imgPotentialRating7.TabStop = False
        'imgPotentialRating6
        Me.imgPotentialRating6.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating6.BackgroundImage = CType(resources.GetObject("imgPotentialRating6.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating6.Location = New System.Drawing.Point(125, 324)
        Me.imgPotentialRating6.Name = "imgPotentialRating6"
        Me.imgPotentialRating6.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating6.TabIndex = 729
        Me.imgPotentialRating6.TabStop = False
        'imgPotentialRating5
        Me.imgPotentialRating5.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating5.BackgroundImage = CType(resources.GetObject("imgPotentialRating5.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating5.Location = New System.Drawing.Point(125, 310)
        Me.imgPotentialRating5.Name = "imgPotentialRating5"
        Me.imgPotentialRating5.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating5.TabIndex = 728
        Me.imgPotentialRating5.TabStop = False
        'imgCurrentRating1
        Me.imgCurrentRating1.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating1.BackgroundImage = CType(resources.GetObject("imgCurrentRating1.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating1.Location = New System.Drawing.Point(125, 252)
        Me.imgCurrentRating1.Name = "imgCurrentRating1"
        Me.imgCurrentRating1.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating1.TabIndex = 668
        Me.imgCurrentRating1.TabStop = False
        'imgCurrentRating0
        Me.imgCurrentRating0.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating0.BackgroundImage = CType(resources.GetObject("imgCurrentRating0.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating0.Location = New System.Drawing.Point(125, 237)
        Me.imgCurrentRating0.Name = "imgCurrentRating0"
        Me.imgCurrentRating0.Size = New System.Drawing.Size(65, 7)
        Me.imgCurrentRating0.TabIndex = 667
        Me.imgCurrentRating0.TabStop = False
        'imgPotentialRating14
        Me.imgPotentialRating14.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating14.BackgroundImage = CType(resources.GetObject("imgPotentialRating14.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating14.Location = New System.Drawing.Point(337, 324)
        Me.imgPotentialRating14.Name = "imgPotentialRating14"
        Me.imgPotentialRating14.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating14.TabIndex = 737
        Me.imgPotentialRating14.TabStop = False
        'imgPotentialRating13
        Me.imgPotentialRating13.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating13.BackgroundImage = CType(resources.GetObject("imgPotentialRating13.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating13.Location = New System.Drawing.Point(337, 310)
        Me.imgPotentialRating13.Name = "imgPotentialRating13"
        Me.imgPotentialRating13.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating13.TabIndex = 736
        Me.imgPotentialRating13.TabStop = False
        'imgPotentialRating12
        Me.imgPotentialRating12.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating12.BackgroundImage = CType(resources.GetObject("imgPotentialRating12.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating12.Location = New System.Drawing.Point(337, 295)
        Me.imgPotentialRating12.Name = "imgPotentialRating12"
        Me.imgPotentialRating12.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating12.TabIndex = 735
        Me.imgPotentialRating12.TabStop = False
        'imgPotentialRating11
        Me.imgPotentialRating11.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating11.BackgroundImage = CType(resources.GetObject("imgPotentialRating11.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating11.Location = New System.Drawing.Point(337, 281)
        Me.imgPotentialRating11.Name = "imgPotentialRating11"
        Me.imgPotentialRating11.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating11.TabIndex = 734
        Me.imgPotentialRating11.TabStop = False
        'imgPotentialRating4
        Me.imgPotentialRating4.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating4.BackgroundImage = CType(resources.GetObject("imgPotentialRating4.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating4.Location = New System.Drawing.Point(125, 295)
        Me.imgPotentialRating4.Name = "imgPotentialRating4"
        Me.imgPotentialRating4.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating4.TabIndex = 727
        Me.imgPotentialRating4.TabStop = False
        'imgPotentialRating3
        Me.imgPotentialRating3.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating3.BackgroundImage = CType(resources.GetObject("imgPotentialRating3.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating3.Location = New System.Drawing.Point(125, 281)
        Me.imgPotentialRating3.Name = "imgPotentialRating3"
        Me.imgPotentialRating3.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating3.TabIndex = 726
        Me.imgPotentialRating3.TabStop = False
        'imgPotentialRating2
        Me.imgPotentialRating2.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating2.BackgroundImage = CType(resources.GetObject("imgPotentialRating2.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating2.Location = New System.Drawing.Point(125, 266)
        Me.imgPotentialRating2.Name = "imgPotentialRating2"
        Me.imgPotentialRating2.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating2.TabIndex = 725
        Me.imgPotentialRating2.TabStop = False
        'imgPotentialRating1
        Me.imgPotentialRating1.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating1.BackgroundImage = CType(resources.GetObject("imgPotentialRating1.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating1.Location = New System.Drawing.Point(125, 252)
        Me.imgPotentialRating1.Name = "imgPotentialRating1"
        Me.imgPotentialRating1.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating1.TabIndex = 724
        Me.imgPotentialRating1.TabStop = False
        'imgPotentialRating0
        Me.imgPotentialRating0.BackColor = System.Drawing.Color.Transparent
        Me.imgPotentialRating0.BackgroundImage = CType(resources.GetObject("imgPotentialRating0.BackgroundImage"), System.Drawing.Image)
        Me.imgPotentialRating0.Location = New System.Drawing.Point(125, 237)
        Me.imgPotentialRating0.Name = "imgPotentialRating0"
        Me.imgPotentialRating0.Size = New System.Drawing.Size(75, 7)
        Me.imgPotentialRating0.TabIndex = 723
        Me.imgPotentialRating0.TabStop = False
        'txtAwards
        Me.txtAwards.BackColor = System.Drawing.Color.Black
        Me.txtAwards.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAwards.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAwards.ForeColor = System.Drawing.Color.White
        Me.txtAwards.Location = New System.Drawing.Point(28, 465)
        Me.txtAwards.Multiline = True
        Me.txtAwards.Name = "txtAwards"
        Me.txtAwards.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAwards.Size = New System.Drawing.Size(430, 85)
        Me.txtAwards.TabIndex = 722
        'labPlayerofMonth
        Me.labPlayerofMonth.AutoSize = True
        Me.labPlayerofMonth.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerofMonth.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerofMonth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerofMonth.Location = New System.Drawing.Point(279, 441)
        Me.labPlayerofMonth.Name = "labPlayerofMonth"
        Me.labPlayerofMonth.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerofMonth.TabIndex = 721
        Me.labPlayerofMonth.Text = "100"
        'labPlayerofWeek
        Me.labPlayerofWeek.AutoSize = True
        Me.labPlayerofWeek.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerofWeek.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerofWeek.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerofWeek.Location = New System.Drawing.Point(279, 427)
        Me.labPlayerofWeek.Name = "labPlayerofWeek"
        Me.labPlayerofWeek.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerofWeek.TabIndex = 720
        Me.labPlayerofWeek.Text = "100"
        'labPlayerofGame
        Me.labPlayerofGame.AutoSize = True
        Me.labPlayerofGame.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerofGame.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerofGame.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerofGame.Location = New System.Drawing.Point(279, 413)
        Me.labPlayerofGame.Name = "labPlayerofGame"
        Me.labPlayerofGame.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerofGame.TabIndex = 719
        Me.labPlayerofGame.Text = "100"
        'labTripleDoubles
        Me.labTripleDoubles.AutoSize = True
        Me.labTripleDoubles.BackColor = System.Drawing.Color.Transparent
        Me.labTripleDoubles.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTripleDoubles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTripleDoubles.Location = New System.Drawing.Point(279, 398)
        Me.labTripleDoubles.Name = "labTripleDoubles"
        Me.labTripleDoubles.Size = New System.Drawing.Size(25, 14)
        Me.labTripleDoubles.TabIndex = 718
        Me.labTripleDoubles.Text = "100"
        'labDoubleDoubles
        Me.labDoubleDoubles.AutoSize = True
        Me.labDoubleDoubles.BackColor = System.Drawing.Color.Transparent
        Me.labDoubleDoubles.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDoubleDoubles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDoubleDoubles.Location = New System.Drawing.Point(279, 383)
        Me.labDoubleDoubles.Name = "labDoubleDoubles"
        Me.labDoubleDoubles.Size = New System.Drawing.Size(25, 14)
        Me.labDoubleDoubles.TabIndex = 717
        Me.labDoubleDoubles.Text = "100"
        'labHighStls
        Me.labHighStls.AutoSize = True
        Me.labHighStls.BackColor = System.Drawing.Color.Transparent
        Me.labHighStls.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighStls.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighStls.Location = New System.Drawing.Point(91, 441)
        Me.labHighStls.Name = "labHighStls"
        Me.labHighStls.Size = New System.Drawing.Size(25, 14)
        Me.labHighStls.TabIndex = 716
        Me.labHighStls.Text = "100"
        'labHighBlks
        Me.labHighBlks.AutoSize = True
        Me.labHighBlks.BackColor = System.Drawing.Color.Transparent
        Me.labHighBlks.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighBlks.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighBlks.Location = New System.Drawing.Point(91, 427)
        Me.labHighBlks.Name = "labHighBlks"
        Me.labHighBlks.Size = New System.Drawing.Size(25, 14)
        Me.labHighBlks.TabIndex = 715
        Me.labHighBlks.Text = "100"
        'labHighRebs
        Me.labHighRebs.AutoSize = True
        Me.labHighRebs.BackColor = System.Drawing.Color.Transparent
        Me.labHighRebs.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighRebs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighRebs.Location = New System.Drawing.Point(91, 413)
        Me.labHighRebs.Name = "labHighRebs"
        Me.labHighRebs.Size = New System.Drawing.Size(25, 14)
        Me.labHighRebs.TabIndex = 714
        Me.labHighRebs.Text = "100"
        'labHighAsts
        Me.labHighAsts.AutoSize = True
        Me.labHighAsts.BackColor = System.Drawing.Color.Transparent
        Me.labHighAsts.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighAsts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighAsts.Location = New System.Drawing.Point(91, 398)
        Me.labHighAsts.Name = "labHighAsts"
        Me.labHighAsts.Size = New System.Drawing.Size(25, 14)
        Me.labHighAsts.TabIndex = 713
        Me.labHighAsts.Text = "100"
        'labHighPts
        Me.labHighPts.AutoSize = True
        Me.labHighPts.BackColor = System.Drawing.Color.Transparent
        Me.labHighPts.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighPts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighPts.Location = New System.Drawing.Point(91, 383)
        Me.labHighPts.Name = "labHighPts"
        Me.labHighPts.Size = New System.Drawing.Size(25, 14)
        Me.labHighPts.TabIndex = 712
        Me.labHighPts.Text = "100"
        'labPotentialRating14
        Me.labPotentialRating14.AutoSize = True
        Me.labPotentialRating14.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating14.Location = New System.Drawing.Point(440, 319)
        Me.labPotentialRating14.Name = "labPotentialRating14"
        Me.labPotentialRating14.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating14.TabIndex = 711
        Me.labPotentialRating14.Text = "100"
        'labCurrentRating14
        Me.labCurrentRating14.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating14.Location = New System.Drawing.Point(411, 319)
        Me.labCurrentRating14.Name = "labCurrentRating14"
        Me.labCurrentRating14.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating14.TabIndex = 710
        Me.labCurrentRating14.Text = "10"
        Me.labCurrentRating14.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating7
        Me.labPotentialRating7.AutoSize = True
        Me.labPotentialRating7.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating7.Location = New System.Drawing.Point(227, 333)
        Me.labPotentialRating7.Name = "labPotentialRating7"
        Me.labPotentialRating7.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating7.TabIndex = 709
        Me.labPotentialRating7.Text = "100"
        'labCurrentRating7
        Me.labCurrentRating7.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating7.Location = New System.Drawing.Point(200, 333)
        Me.labCurrentRating7.Name = "labCurrentRating7"
        Me.labCurrentRating7.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating7.TabIndex = 708
        Me.labCurrentRating7.Text = "10"
        Me.labCurrentRating7.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating13
        Me.labPotentialRating13.AutoSize = True
        Me.labPotentialRating13.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating13.Location = New System.Drawing.Point(440, 304)
        Me.labPotentialRating13.Name = "labPotentialRating13"
        Me.labPotentialRating13.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating13.TabIndex = 707
        Me.labPotentialRating13.Text = "100"
        'labCurrentRating13
        Me.labCurrentRating13.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating13.Location = New System.Drawing.Point(411, 304)
        Me.labCurrentRating13.Name = "labCurrentRating13"
        Me.labCurrentRating13.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating13.TabIndex = 706
        Me.labCurrentRating13.Text = "10"
        Me.labCurrentRating13.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating12
        Me.labPotentialRating12.AutoSize = True
        Me.labPotentialRating12.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating12.Location = New System.Drawing.Point(440, 290)
        Me.labPotentialRating12.Name = "labPotentialRating12"
        Me.labPotentialRating12.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating12.TabIndex = 705
        Me.labPotentialRating12.Text = "100"
        'labCurrentRating12
        Me.labCurrentRating12.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating12.Location = New System.Drawing.Point(411, 290)
        Me.labCurrentRating12.Name = "labCurrentRating12"
        Me.labCurrentRating12.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating12.TabIndex = 704
        Me.labCurrentRating12.Text = "10"
        Me.labCurrentRating12.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating11
        Me.labPotentialRating11.AutoSize = True
        Me.labPotentialRating11.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating11.Location = New System.Drawing.Point(440, 275)
        Me.labPotentialRating11.Name = "labPotentialRating11"
        Me.labPotentialRating11.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating11.TabIndex = 703
        Me.labPotentialRating11.Text = "100"
        'labCurrentRating11
        Me.labCurrentRating11.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating11.Location = New System.Drawing.Point(411, 275)
        Me.labCurrentRating11.Name = "labCurrentRating11"
        Me.labCurrentRating11.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating11.TabIndex = 702
        Me.labCurrentRating11.Text = "10"
        Me.labCurrentRating11.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating10
        Me.labPotentialRating10.AutoSize = True
        Me.labPotentialRating10.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating10.Location = New System.Drawing.Point(440, 261)
        Me.labPotentialRating10.Name = "labPotentialRating10"
        Me.labPotentialRating10.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating10.TabIndex = 701
        Me.labPotentialRating10.Text = "100"
        'labPotentialRating9
        Me.labPotentialRating9.AutoSize = True
        Me.labPotentialRating9.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating9.Location = New System.Drawing.Point(440, 246)
        Me.labPotentialRating9.Name = "labPotentialRating9"
        Me.labPotentialRating9.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating9.TabIndex = 699
        Me.labPotentialRating9.Text = "100"
        'labCurrentRating9
        Me.labCurrentRating9.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating9.Location = New System.Drawing.Point(411, 246)
        Me.labCurrentRating9.Name = "labCurrentRating9"
        Me.labCurrentRating9.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating9.TabIndex = 698
        Me.labCurrentRating9.Text = "10"
        Me.labCurrentRating9.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labCurrentRating10
        Me.labCurrentRating10.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating10.Location = New System.Drawing.Point(411, 261)
        Me.labCurrentRating10.Name = "labCurrentRating10"
        Me.labCurrentRating10.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating10.TabIndex = 700
        Me.labCurrentRating10.Text = "10"
        Me.labCurrentRating10.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating8
        Me.labPotentialRating8.AutoSize = True
        Me.labPotentialRating8.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating8.Location = New System.Drawing.Point(440, 231)
        Me.labPotentialRating8.Name = "labPotentialRating8"
        Me.labPotentialRating8.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating8.TabIndex = 697
        Me.labPotentialRating8.Text = "100"
        'labCurrentRating8
        Me.labCurrentRating8.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating8.Location = New System.Drawing.Point(411, 231)
        Me.labCurrentRating8.Name = "labCurrentRating8"
        Me.labCurrentRating8.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating8.TabIndex = 696
        Me.labCurrentRating8.Text = "10"
        Me.labCurrentRating8.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating6
        Me.labPotentialRating6.AutoSize = True
        Me.labPotentialRating6.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating6.Location = New System.Drawing.Point(227, 318)
        Me.labPotentialRating6.Name = "labPotentialRating6"
        Me.labPotentialRating6.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating6.TabIndex = 695
        Me.labPotentialRating6.Text = "100"
        'labCurrentRating6
        Me.labCurrentRating6.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating6.Location = New System.Drawing.Point(200, 318)
        Me.labCurrentRating6.Name = "labCurrentRating6"
        Me.labCurrentRating6.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating6.TabIndex = 694
        Me.labCurrentRating6.Text = "10"
        Me.labCurrentRating6.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating5
        Me.labPotentialRating5.AutoSize = True
        Me.labPotentialRating5.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating5.Location = New System.Drawing.Point(227, 303)
        Me.labPotentialRating5.Name = "labPotentialRating5"
        Me.labPotentialRating5.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating5.TabIndex = 693
        Me.labPotentialRating5.Text = "100"
        'labCurrentRating5
        Me.labCurrentRating5.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating5.Location = New System.Drawing.Point(200, 303)
        Me.labCurrentRating5.Name = "labCurrentRating5"
        Me.labCurrentRating5.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating5.TabIndex = 692
        Me.labCurrentRating5.Text = "10"
        Me.labCurrentRating5.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating4
        Me.labPotentialRating4.AutoSize = True
        Me.labPotentialRating4.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating4.Location = New System.Drawing.Point(227, 289)
        Me.labPotentialRating4.Name = "labPotentialRating4"
        Me.labPotentialRating4.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating4.TabIndex = 691
        Me.labPotentialRating4.Text = "100"
        'labCurrentRating4
        Me.labCurrentRating4.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating4.Location = New System.Drawing.Point(200, 289)
        Me.labCurrentRating4.Name = "labCurrentRating4"
        Me.labCurrentRating4.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating4.TabIndex = 690
        Me.labCurrentRating4.Text = "10"
        Me.labCurrentRating4.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating3
        Me.labPotentialRating3.AutoSize = True
        Me.labPotentialRating3.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating3.Location = New System.Drawing.Point(227, 275)
        Me.labPotentialRating3.Name = "labPotentialRating3"
        Me.labPotentialRating3.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating3.TabIndex = 689
        Me.labPotentialRating3.Text = "100"
        'AnswerTimer
        Me.AnswerTimer.Interval = 1000
        'labCurrentRating3
        Me.labCurrentRating3.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating3.Location = New System.Drawing.Point(200, 275)
        Me.labCurrentRating3.Name = "labCurrentRating3"
        Me.labCurrentRating3.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating3.TabIndex = 688
        Me.labCurrentRating3.Text = "10"
        Me.labCurrentRating3.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating2
        Me.labPotentialRating2.AutoSize = True
        Me.labPotentialRating2.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating2.Location = New System.Drawing.Point(227, 260)
        Me.labPotentialRating2.Name = "labPotentialRating2"
        Me.labPotentialRating2.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating2.TabIndex = 687
        Me.labPotentialRating2.Text = "100"
        'labCurrentRating2
        Me.labCurrentRating2.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating2.Location = New System.Drawing.Point(200, 260)
        Me.labCurrentRating2.Name = "labCurrentRating2"
        Me.labCurrentRating2.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating2.TabIndex = 686
        Me.labCurrentRating2.Text = "10"
        Me.labCurrentRating2.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating1
        Me.labPotentialRating1.AutoSize = True
        Me.labPotentialRating1.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating1.Location = New System.Drawing.Point(227, 246)
        Me.labPotentialRating1.Name = "labPotentialRating1"
        Me.labPotentialRating1.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating1.TabIndex = 685
        Me.labPotentialRating1.Text = "100"
        'labCurrentRating1
        Me.labCurrentRating1.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating1.Location = New System.Drawing.Point(200, 246)
        Me.labCurrentRating1.Name = "labCurrentRating1"
        Me.labCurrentRating1.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating1.TabIndex = 684
        Me.labCurrentRating1.Text = "10"
        Me.labCurrentRating1.TextAlign = System.Drawing.ContentAlignment.TopRight
        'labPotentialRating0
        Me.labPotentialRating0.AutoSize = True
        Me.labPotentialRating0.BackColor = System.Drawing.Color.Transparent
        Me.labPotentialRating0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotentialRating0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labPotentialRating0.Location = New System.Drawing.Point(227, 232)
        Me.labPotentialRating0.Name = "labPotentialRating0"
        Me.labPotentialRating0.Size = New System.Drawing.Size(25, 14)
        Me.labPotentialRating0.TabIndex = 683
        Me.labPotentialRating0.Text = "100"
        'labCurrentRating0
        Me.labCurrentRating0.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating0.Location = New System.Drawing.Point(200, 232)
        Me.labCurrentRating0.Name = "labCurrentRating0"
        Me.labCurrentRating0.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating0.TabIndex = 682
        Me.labCurrentRating0.Text = "10"
        Me.labCurrentRating0.TextAlign = System.Drawing.ContentAlignment.TopRight
        'imgShot3
        Me.imgShot3.BackColor = System.Drawing.Color.Transparent
        Me.imgShot3.BackgroundImage = CType(resources.GetObject("imgShot3.BackgroundImage"), System.Drawing.Image)
        Me.imgShot3.Location = New System.Drawing.Point(907, 287)
        Me.imgShot3.Name = "imgShot3"
        Me.imgShot3.Size = New System.Drawing.Size(75, 7)
        Me.imgShot3.TabIndex = 666
        Me.imgShot3.TabStop = False
        'imgShot2
        Me.imgShot2.BackColor = System.Drawing.Color.Transparent
        Me.imgShot2.BackgroundImage = CType(resources.GetObject("imgShot2.BackgroundImage"), System.Drawing.Image)
        Me.imgShot2.Location = New System.Drawing.Point(907, 273)
        Me.imgShot2.Name = "imgShot2"
        Me.imgShot2.Size = New System.Drawing.Size(75, 7)
        Me.imgShot2.TabIndex = 665
        Me.imgShot2.TabStop = False
        'imgShot1
        Me.imgShot1.BackColor = System.Drawing.Color.Transparent
        Me.imgShot1.BackgroundImage = CType(resources.GetObject("imgShot1.BackgroundImage"), System.Drawing.Image)
        Me.imgShot1.Location = New System.Drawing.Point(907, 259)
        Me.imgShot1.Name = "imgShot1"
        Me.imgShot1.Size = New System.Drawing.Size(75, 7)
        Me.imgShot1.TabIndex = 664
        Me.imgShot1.TabStop = False
        'imgShot0
        Me.imgShot0.BackColor = System.Drawing.Color.Transparent
        Me.imgShot0.BackgroundImage = CType(resources.GetObject("imgShot0.BackgroundImage"), System.Drawing.Image)
        Me.imgShot0.Location = New System.Drawing.Point(907, 244)
        Me.imgShot0.Name = "imgShot0"
        Me.imgShot0.Size = New System.Drawing.Size(75, 7)
        Me.imgShot0.TabIndex = 663
        Me.imgShot0.TabStop = False
        'imgProfile5
        Me.imgProfile5.BackColor = System.Drawing.Color.Transparent
        Me.imgProfile5.BackgroundImage = CType(resources.GetObject("imgProfile5.BackgroundImage"), System.Drawing.Image)
        Me.imgProfile5.Location = New System.Drawing.Point(642, 287)
        Me.imgProfile5.Name = "imgProfile5"
        Me.imgProfile5.Size = New System.Drawing.Size(75, 7)
        Me.imgProfile5.TabIndex = 662
        Me.imgProfile5.TabStop = False
        'imgProfile4
        Me.imgProfile4.BackColor = System.Drawing.Color.Transparent
        Me.imgProfile4.BackgroundImage = CType(resources.GetObject("imgProfile4.BackgroundImage"), System.Drawing.Image)
        Me.imgProfile4.Location = New System.Drawing.Point(642, 273)
        Me.imgProfile4.Name = "imgProfile4"
        Me.imgProfile4.Size = New System.Drawing.Size(75, 7)
        Me.imgProfile4.TabIndex = 661
        Me.imgProfile4.TabStop = False
        'imgProfile3
        Me.imgProfile3.BackColor = System.Drawing.Color.Transparent
        Me.imgProfile3.BackgroundImage = CType(resources.GetObject("imgProfile3.BackgroundImage"), System.Drawing.Image)
        Me.imgProfile3.Location = New System.Drawing.Point(642, 259)
        Me.imgProfile3.Name = "imgProfile3"
        Me.imgProfile3.Size = New System.Drawing.Size(75, 7)
        Me.imgProfile3.TabIndex = 660
        Me.imgProfile3.TabStop = False
        'imgProfile2
        Me.imgProfile2.BackColor = System.Drawing.Color.Transparent
        Me.imgProfile2.BackgroundImage = CType(resources.GetObject("imgProfile2.BackgroundImage"), System.Drawing.Image)
        Me.imgProfile2.Location = New System.Drawing.Point(642, 244)
        Me.imgProfile2.Name = "imgProfile2"
        Me.imgProfile2.Size = New System.Drawing.Size(75, 7)
        Me.imgProfile2.TabIndex = 659
        Me.imgProfile2.TabStop = False
        'imgProfile1
        Me.imgProfile1.BackColor = System.Drawing.Color.Transparent
        Me.imgProfile1.BackgroundImage = CType(resources.GetObject("imgProfile1.BackgroundImage"), System.Drawing.Image)
        Me.imgProfile1.Location = New System.Drawing.Point(642, 230)
        Me.imgProfile1.Name = "imgProfile1"
        Me.imgProfile1.Size = New System.Drawing.Size(75, 7)
        Me.imgProfile1.TabIndex = 658
        Me.imgProfile1.TabStop = False
        'imgPotential
        Me.imgPotential.BackColor = System.Drawing.Color.Transparent
        Me.imgPotential.Image = CType(resources.GetObject("imgPotential.Image"), System.Drawing.Image)
        Me.imgPotential.Location = New System.Drawing.Point(492, 121)
        Me.imgPotential.Name = "imgPotential"
        Me.imgPotential.Size = New System.Drawing.Size(69, 13)
        Me.imgPotential.TabIndex = 657
        Me.imgPotential.TabStop = False
        'imgCurrent
        Me.imgCurrent.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrent.Image = CType(resources.GetObject("imgCurrent.Image"), System.Drawing.Image)
        Me.imgCurrent.Location = New System.Drawing.Point(492, 101)
        Me.imgCurrent.Name = "imgCurrent"
        Me.imgCurrent.Size = New System.Drawing.Size(69, 13)
        Me.imgCurrent.TabIndex = 656
        Me.imgCurrent.TabStop = False
        'imgRelationship0
        Me.imgRelationship0.BackColor = System.Drawing.Color.Transparent
        Me.imgRelationship0.BackgroundImage = CType(resources.GetObject("imgRelationship0.BackgroundImage"), System.Drawing.Image)
        Me.imgRelationship0.Location = New System.Drawing.Point(517, 151)
        Me.imgRelationship0.Name = "imgRelationship0"
        Me.imgRelationship0.Size = New System.Drawing.Size(75, 7)
        Me.imgRelationship0.TabIndex = 655
        Me.imgRelationship0.TabStop = False
        'imgRelationship1
        Me.imgRelationship1.BackColor = System.Drawing.Color.Transparent
        Me.imgRelationship1.BackgroundImage = CType(resources.GetObject("imgRelationship1.BackgroundImage"), System.Drawing.Image)
        Me.imgRelationship1.Location = New System.Drawing.Point(517, 175)
        Me.imgRelationship1.Name = "imgRelationship1"
        Me.imgRelationship1.Size = New System.Drawing.Size(75, 7)
        Me.imgRelationship1.TabIndex = 654
        Me.imgRelationship1.TabStop = False
        'labBPG
        Me.labBPG.BackColor = System.Drawing.Color.Transparent
        Me.labBPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG.Location = New System.Drawing.Point(951, 145)
        Me.labBPG.Name = "labBPG"
        Me.labBPG.Size = New System.Drawing.Size(52, 24)
        Me.labBPG.TabIndex = 653
        Me.labBPG.Text = "2.0"
        Me.labBPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labSPG
        Me.labSPG.BackColor = System.Drawing.Color.Transparent
        Me.labSPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG.Location = New System.Drawing.Point(878, 145)
        Me.labSPG.Name = "labSPG"
        Me.labSPG.Size = New System.Drawing.Size(52, 24)
        Me.labSPG.TabIndex = 652
        Me.labSPG.Text = "25.0"
        Me.labSPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labRPG
        Me.labRPG.BackColor = System.Drawing.Color.Transparent
        Me.labRPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG.Location = New System.Drawing.Point(803, 145)
        Me.labRPG.Name = "labRPG"
        Me.labRPG.Size = New System.Drawing.Size(52, 24)
        Me.labRPG.TabIndex = 651
        Me.labRPG.Text = "25.0"
        Me.labRPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labAPG
        Me.labAPG.BackColor = System.Drawing.Color.Transparent
        Me.labAPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG.Location = New System.Drawing.Point(730, 145)
        Me.labAPG.Name = "labAPG"
        Me.labAPG.Size = New System.Drawing.Size(52, 24)
        Me.labAPG.TabIndex = 650
        Me.labAPG.Text = "25.0"
        Me.labAPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labPPG
        Me.labPPG.BackColor = System.Drawing.Color.Transparent
        Me.labPPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG.Location = New System.Drawing.Point(655, 145)
        Me.labPPG.Name = "labPPG"
        Me.labPPG.Size = New System.Drawing.Size(52, 24)
        Me.labPPG.TabIndex = 649
        Me.labPPG.Text = "25.0"
        Me.labPPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'labStatus
        Me.labStatus.AutoSize = True
        Me.labStatus.BackColor = System.Drawing.Color.Transparent
        Me.labStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatus.ForeColor = System.Drawing.Color.White
        Me.labStatus.Location = New System.Drawing.Point(248, 164)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(22, 14)
        Me.labStatus.TabIndex = 648
        Me.labStatus.Text = "OK"
        'labGPA
        Me.labGPA.AutoSize = True
        Me.labGPA.BackColor = System.Drawing.Color.Transparent
        Me.labGPA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGPA.ForeColor = System.Drawing.Color.White
        Me.labGPA.Location = New System.Drawing.Point(233, 143)
        Me.labGPA.Name = "labGPA"
        Me.labGPA.Size = New System.Drawing.Size(13, 14)
        Me.labGPA.TabIndex = 647
        Me.labGPA.Text = "5"
        'labHighSchool
        Me.labHighSchool.AutoSize = True
        Me.labHighSchool.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool.ForeColor = System.Drawing.Color.White
        Me.labHighSchool.Location = New System.Drawing.Point(277, 122)
        Me.labHighSchool.Name = "labHighSchool"
        Me.labHighSchool.Size = New System.Drawing.Size(13, 14)
        Me.labHighSchool.TabIndex = 646
        Me.labHighSchool.Text = "1"
        'labHometown
        Me.labHometown.AutoSize = True
        Me.labHometown.BackColor = System.Drawing.Color.Transparent
        Me.labHometown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown.ForeColor = System.Drawing.Color.White
        Me.labHometown.Location = New System.Drawing.Point(270, 100)
        Me.labHometown.Name = "labHometown"
        Me.labHometown.Size = New System.Drawing.Size(49, 14)
        Me.labHometown.TabIndex = 645
        Me.labHometown.Text = "College"
        'labExp
        Me.labExp.AutoSize = True
        Me.labExp.BackColor = System.Drawing.Color.Transparent
        Me.labExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExp.ForeColor = System.Drawing.Color.White
        Me.labExp.Location = New System.Drawing.Point(140, 164)
        Me.labExp.Name = "labExp"
        Me.labExp.Size = New System.Drawing.Size(14, 14)
        Me.labExp.TabIndex = 644
        Me.labExp.Text = "R"
        'labAge
        Me.labAge.AutoSize = True
        Me.labAge.BackColor = System.Drawing.Color.Transparent
        Me.labAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge.ForeColor = System.Drawing.Color.White
        Me.labAge.Location = New System.Drawing.Point(138, 143)
        Me.labAge.Name = "labAge"
        Me.labAge.Size = New System.Drawing.Size(19, 14)
        Me.labAge.TabIndex = 643
        Me.labAge.Text = "27"
        'labWeight
        Me.labWeight.AutoSize = True
        Me.labWeight.BackColor = System.Drawing.Color.Transparent
        Me.labWeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight.ForeColor = System.Drawing.Color.White
        Me.labWeight.Location = New System.Drawing.Point(155, 122)
        Me.labWeight.Name = "labWeight"
        Me.labWeight.Size = New System.Drawing.Size(45, 14)
        Me.labWeight.TabIndex = 642
        Me.labWeight.Text = "275 lbs"
        'labHeight
        Me.labHeight.AutoSize = True
        Me.labHeight.BackColor = System.Drawing.Color.Transparent
        Me.labHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight.ForeColor = System.Drawing.Color.White
        Me.labHeight.Location = New System.Drawing.Point(154, 100)
        Me.labHeight.Name = "labHeight"
        Me.labHeight.Size = New System.Drawing.Size(33, 14)
        Me.labHeight.TabIndex = 641
        Me.labHeight.Text = "6'11"""
        'imgLogo0
        Me.imgLogo0.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo0.Location = New System.Drawing.Point(7, 163)
        Me.imgLogo0.Name = "imgLogo0"
        Me.imgLogo0.Size = New System.Drawing.Size(31, 31)
        Me.imgLogo0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo0.TabIndex = 640
        Me.imgLogo0.TabStop = False
        'imgPlayer
        Me.imgPlayer.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer.Location = New System.Drawing.Point(23, 81)
        Me.imgPlayer.Name = "imgPlayer"
        Me.imgPlayer.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer.TabIndex = 639
        Me.imgPlayer.TabStop = False
        'labTeamName
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.DarkGray
        Me.labTeamName.Location = New System.Drawing.Point(495, 66)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(205, 22)
        Me.labTeamName.TabIndex = 638
        Me.labTeamName.Text = "Cityname Teamname"
        Me.labTeamName.UseMnemonic = False
        'labPlayerName
        Me.labPlayerName.AutoSize = True
        Me.labPlayerName.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName.ForeColor = System.Drawing.Color.White
        Me.labPlayerName.Location = New System.Drawing.Point(218, 66)
        Me.labPlayerName.Name = "labPlayerName"
        Me.labPlayerName.Size = New System.Drawing.Size(199, 22)
        Me.labPlayerName.TabIndex = 637
        Me.labPlayerName.Text = "Firstname Lastname"
        'labPosNum
        Me.labPosNum.AutoSize = True
        Me.labPosNum.BackColor = System.Drawing.Color.Transparent
        Me.labPosNum.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosNum.ForeColor = System.Drawing.Color.DarkGray
        Me.labPosNum.Location = New System.Drawing.Point(418, 66)
        Me.labPosNum.Name = "labPosNum"
        Me.labPosNum.Size = New System.Drawing.Size(76, 22)
        Me.labPosNum.TabIndex = 636
        Me.labPosNum.Text = "#00 SG"
        'butDial
        Me.butDial.BackColor = System.Drawing.Color.Transparent
        Me.butDial.Image = CType(resources.GetObject("butDial.Image"), System.Drawing.Image)
        Me.butDial.Location = New System.Drawing.Point(935, 21)
        Me.butDial.Name = "butDial"
        Me.butDial.Size = New System.Drawing.Size(76, 20)
        Me.butDial.TabIndex = 635
        Me.butDial.TabStop = False
        'butGameLogs
        Me.butGameLogs.BackColor = System.Drawing.Color.Transparent
        Me.butGameLogs.Image = CType(resources.GetObject("butGameLogs.Image"), System.Drawing.Image)
        Me.butGameLogs.Location = New System.Drawing.Point(841, 21)
        Me.butGameLogs.Name = "butGameLogs"
        Me.butGameLogs.Size = New System.Drawing.Size(76, 20)
        Me.butGameLogs.TabIndex = 634
        Me.butGameLogs.TabStop = False
        'CallImages
        Me.CallImages.ImageStream = CType(resources.GetObject("CallImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.CallImages.TransparentColor = System.Drawing.Color.Transparent
        Me.CallImages.Images.SetKeyName(0, "callplayer-normal.jpg")
        Me.CallImages.Images.SetKeyName(1, "callplayer-click.jpg")
        Me.CallImages.Images.SetKeyName(2, "callplayer-disabled.jpg")
        'LogImages
        Me.LogImages.ImageStream = CType(resources.GetObject("LogImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.LogImages.TransparentColor = System.Drawing.Color.Transparent
        Me.LogImages.Images.SetKeyName(0, "gamelogs-normal.jpg")
        Me.LogImages.Images.SetKeyName(1, "gamelogs-click.jpg")
        'txtPID
        Me.txtPID.Location = New System.Drawing.Point(17, 12)
        Me.txtPID.Name = "txtPID"
        Me.txtPID.Size = New System.Drawing.Size(18, 20)
        Me.txtPID.TabIndex = 630
        Me.txtPID.Visible = False
        'txtTransactions
        Me.txtTransactions.BackColor = System.Drawing.Color.Black
        Me.txtTransactions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtTransactions.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTransactions.ForeColor = System.Drawing.Color.White
        Me.txtTransactions.Location = New System.Drawing.Point(28, 465)
        Me.txtTransactions.Multiline = True
        Me.txtTransactions.Name = "txtTransactions"
        Me.txtTransactions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTransactions.Size = New System.Drawing.Size(430, 85)
        Me.txtTransactions.TabIndex = 767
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
        Me.butPrev.TabIndex = 770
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
        Me.butNext.TabIndex = 769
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
        Me.butClose.TabIndex = 768
        Me.butClose.UseVisualStyleBackColor = False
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
        Me.Button1.TabIndex = 773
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
        Me.Button2.TabIndex = 772
        Me.Button2.UseVisualStyleBackColor = False
        'imgHeaderT
        Me.imgHeaderT.BackColor = System.Drawing.Color.Transparent
        Me.imgHeaderT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeaderT.Image = CType(resources.GetObject("imgHeaderT.Image"), System.Drawing.Image)
        Me.imgHeaderT.Location = New System.Drawing.Point(0, 0)
        Me.imgHeaderT.Name = "imgHeaderT"
        Me.imgHeaderT.Size = New System.Drawing.Size(1018, 54)
        Me.imgHeaderT.TabIndex = 771
        Me.imgHeaderT.TabStop = False
        'imgHeaderL
        Me.imgHeaderL.BackColor = System.Drawing.Color.Teal
        Me.imgHeaderL.BackgroundImage = CType(resources.GetObject("imgHeaderL.BackgroundImage"), System.Drawing.Image)
        Me.imgHeaderL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeaderL.Image = CType(resources.GetObject("imgHeaderL.Image"), System.Drawing.Image)
        Me.imgHeaderL.Location = New System.Drawing.Point(0, 56)
        Me.imgHeaderL.Name = "imgHeaderL"
        Me.imgHeaderL.Size = New System.Drawing.Size(1018, 140)
        Me.imgHeaderL.TabIndex = 774
        Me.imgHeaderL.TabStop = False
        'butStats
        Me.butStats.BackColor = System.Drawing.Color.Transparent
        Me.butStats.Image = CType(resources.GetObject("butStats.Image"), System.Drawing.Image)
        Me.butStats.Location = New System.Drawing.Point(746, 23)
        Me.butStats.Name = "butStats"
        Me.butStats.Size = New System.Drawing.Size(74, 16)
        Me.butStats.TabIndex = 776
        Me.butStats.TabStop = False
        'butCloseStats
        Me.butCloseStats.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseStats.BackgroundImage = CType(resources.GetObject("butCloseStats.BackgroundImage"), System.Drawing.Image)
        Me.butCloseStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butCloseStats.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseStats.FlatAppearance.BorderSize = 0
        Me.butCloseStats.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCloseStats.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCloseStats.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCloseStats.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCloseStats.ForeColor = System.Drawing.Color.White
        Me.butCloseStats.Location = New System.Drawing.Point(905, 16)
        Me.butCloseStats.Name = "butCloseStats"
        Me.butCloseStats.Size = New System.Drawing.Size(24, 24)
        Me.butCloseStats.TabIndex = 362
        Me.butCloseStats.UseVisualStyleBackColor = False
        'fraStats
        Me.fraStats.BackColor = System.Drawing.Color.Silver
        Me.fraStats.BackgroundImage = CType(resources.GetObject("fraStats.BackgroundImage"), System.Drawing.Image)
        Me.fraStats.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraStats.Controls.Add(Me.butCloseStats)
        Me.fraStats.Controls.Add(Me.StatsGrid)
        Me.fraStats.Controls.Add(Me.butRegSeason)
        Me.fraStats.Controls.Add(Me.butPostSeason)
        Me.fraStats.Location = New System.Drawing.Point(473, 547)
        Me.fraStats.Name = "fraStats"
        Me.fraStats.Size = New System.Drawing.Size(948, 530)
        Me.fraStats.TabIndex = 777
        Me.fraStats.Visible = False
        'imgBase
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 197)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 365)
        Me.imgBase.TabIndex = 778
        Me.imgBase.TabStop = False
        'labTeam
        Me.labTeam.AutoSize = True
        Me.labTeam.BackColor = System.Drawing.Color.Transparent
        Me.labTeam.Font = New System.Drawing.Font("Arial", 50.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.labTeam.ForeColor = System.Drawing.Color.White
        Me.labTeam.Location = New System.Drawing.Point(986, 88)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(222, 76)
        Me.labTeam.TabIndex = 779
        Me.labTeam.Text = "TEAM"
        Me.labTeam.UseMnemonic = False
        Me.labTeam.Visible = False
        'butOfferScholarship
        Me.butOfferScholarship.FlatAppearance.BorderSize = 0
        Me.butOfferScholarship.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOfferScholarship.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butOfferScholarship.Location = New System.Drawing.Point(276, 140)
        Me.butOfferScholarship.Name = "butOfferScholarship"
        Me.butOfferScholarship.Size = New System.Drawing.Size(101, 21)
        Me.butOfferScholarship.TabIndex = 780
        Me.butOfferScholarship.Text = "Offer Scholarship"
        Me.butOfferScholarship.UseVisualStyleBackColor = True
        Me.butOfferScholarship.Visible = False
        'frmPlayerCard
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butOfferScholarship)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.fraCall)
        Me.Controls.Add(Me.fraStats)
        Me.Controls.Add(Me.butStats)
        Me.Controls.Add(Me.fraGameLogs)
        Me.Controls.Add(Me.butDial)
        Me.Controls.Add(Me.butGameLogs)
        Me.Controls.Add(Me.butPrev)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.labStrengths)
        Me.Controls.Add(Me.labProficiency19)
        Me.Controls.Add(Me.labProficiency18)
        Me.Controls.Add(Me.labProficiency17)
        Me.Controls.Add(Me.labProficiency16)
        Me.Controls.Add(Me.labProficiency15)
        Me.Controls.Add(Me.labProficiency14)
        Me.Controls.Add(Me.labProficiency13)
        Me.Controls.Add(Me.labProficiency12)
        Me.Controls.Add(Me.labProficiency11)
        Me.Controls.Add(Me.labProficiency10)
        Me.Controls.Add(Me.labProficiency9)
        Me.Controls.Add(Me.labProficiency8)
        Me.Controls.Add(Me.labProficiency7)
        Me.Controls.Add(Me.labProficiency6)
        Me.Controls.Add(Me.labProficiency5)
        Me.Controls.Add(Me.labProficiency4)
        Me.Controls.Add(Me.labProficiency3)
        Me.Controls.Add(Me.labProficiency2)
        Me.Controls.Add(Me.labProficiency1)
        Me.Controls.Add(Me.labProficiency0)
        Me.Controls.Add(Me.imgNoRatings)
        Me.Controls.Add(Me.butHistory)
        Me.Controls.Add(Me.butAwards)
        Me.Controls.Add(Me.imgCurrentRating14)
        Me.Controls.Add(Me.imgCurrentRating13)
        Me.Controls.Add(Me.imgCurrentRating12)
        Me.Controls.Add(Me.imgCurrentRating11)
        Me.Controls.Add(Me.imgCurrentRating10)
        Me.Controls.Add(Me.imgCurrentRating9)
        Me.Controls.Add(Me.imgCurrentRating8)
        Me.Controls.Add(Me.imgCurrentRating7)
        Me.Controls.Add(Me.imgCurrentRating6)
        Me.Controls.Add(Me.imgCurrentRating5)
        Me.Controls.Add(Me.imgCurrentRating4)
        Me.Controls.Add(Me.imgCurrentRating3)
        Me.Controls.Add(Me.imgCurrentRating2)
        Me.Controls.Add(Me.imgPotentialRating10)
        Me.Controls.Add(Me.imgPotentialRating9)
        Me.Controls.Add(Me.imgPotentialRating8)
        Me.Controls.Add(Me.imgPotentialRating7)
        Me.Controls.Add(Me.imgPotentialRating6)
        Me.Controls.Add(Me.imgPotentialRating5)
        Me.Controls.Add(Me.imgCurrentRating1)
        Me.Controls.Add(Me.imgCurrentRating0)
        Me.Controls.Add(Me.imgPotentialRating14)
        Me.Controls.Add(Me.imgPotentialRating13)
        Me.Controls.Add(Me.imgPotentialRating12)
        Me.Controls.Add(Me.imgPotentialRating11)
        Me.Controls.Add(Me.imgPotentialRating4)
        Me.Controls.Add(Me.imgPotentialRating3)
        Me.Controls.Add(Me.imgPotentialRating2)
        Me.Controls.Add(Me.imgPotentialRating1)
        Me.Controls.Add(Me.imgPotentialRating0)
        Me.Controls.Add(Me.txtAwards)
        Me.Controls.Add(Me.labPlayerofMonth)
        Me.Controls.Add(Me.labPlayerofWeek)
        Me.Controls.Add(Me.labPlayerofGame)
        Me.Controls.Add(Me.labTripleDoubles)
        Me.Controls.Add(Me.labDoubleDoubles)
        Me.Controls.Add(Me.labHighStls)
        Me.Controls.Add(Me.labHighBlks)
        Me.Controls.Add(Me.labHighRebs)
        Me.Controls.Add(Me.labHighAsts)
        Me.Controls.Add(Me.labHighPts)
        Me.Controls.Add(Me.labPotentialRating14)
        Me.Controls.Add(Me.labCurrentRating14)
        Me.Controls.Add(Me.labPotentialRating7)
        Me.Controls.Add(Me.labCurrentRating7)
        Me.Controls.Add(Me.labPotentialRating13)
        Me.Controls.Add(Me.labCurrentRating13)
        Me.Controls.Add(Me.labPotentialRating12)
        Me.Controls.Add(Me.labCurrentRating12)
        Me.Controls.Add(Me.labPotentialRating11)
        Me.Controls.Add(Me.labCurrentRating11)
        Me.Controls.Add(Me.labPotentialRating10)
        Me.Controls.Add(Me.labPotentialRating9)
        Me.Controls.Add(Me.labCurrentRating9)
        Me.Controls.Add(Me.labCurrentRating10)
        Me.Controls.Add(Me.labPotentialRating8)
        Me.Controls.Add(Me.labCurrentRating8)
        Me.Controls.Add(Me.labPotentialRating6)
        Me.Controls.Add(Me.labCurrentRating6)
        Me.Controls.Add(Me.labPotentialRating5)
        Me.Controls.Add(Me.labCurrentRating5)
        Me.Controls.Add(Me.labPotentialRating4)
        Me.Controls.Add(Me.labCurrentRating4)
        Me.Controls.Add(Me.labPotentialRating3)
        Me.Controls.Add(Me.labCurrentRating3)
        Me.Controls.Add(Me.labPotentialRating2)
        Me.Controls.Add(Me.labCurrentRating2)
        Me.Controls.Add(Me.labPotentialRating1)
        Me.Controls.Add(Me.labCurrentRating1)
        Me.Controls.Add(Me.labPotentialRating0)
        Me.Controls.Add(Me.labCurrentRating0)
        Me.Controls.Add(Me.imgShot3)
        Me.Controls.Add(Me.imgShot2)
        Me.Controls.Add(Me.imgShot1)
        Me.Controls.Add(Me.imgShot0)
        Me.Controls.Add(Me.imgProfile5)
        Me.Controls.Add(Me.imgProfile4)
        Me.Controls.Add(Me.imgProfile3)
        Me.Controls.Add(Me.imgProfile2)
        Me.Controls.Add(Me.imgProfile1)
        Me.Controls.Add(Me.imgPotential)
        Me.Controls.Add(Me.imgCurrent)
        Me.Controls.Add(Me.imgRelationship0)
        Me.Controls.Add(Me.imgRelationship1)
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
        Me.Controls.Add(Me.imgLogo0)
        Me.Controls.Add(Me.imgPlayer)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.labPlayerName)
        Me.Controls.Add(Me.labPosNum)
        Me.Controls.Add(Me.txtPID)
        Me.Controls.Add(Me.txtTransactions)
        Me.Controls.Add(Me.imgHeaderT)
        Me.Controls.Add(Me.imgHeaderL)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmPlayerCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraCall.ResumeLayout(False)
        Me.fraCall.PerformLayout()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCaller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTimeLeft1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraGameLogs.ResumeLayout(False)
        CType(Me.GameLogGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNoRatings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotentialRating0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShot3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShot2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShot1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgShot0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProfile5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProfile4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProfile3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProfile2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgProfile1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPotential, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRelationship0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRelationship1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butDial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butGameLogs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GameLogGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeaderT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeaderL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStats.ResumeLayout(False)
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
