Partial Class frmAlmanac
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle75 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle76 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle77 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle78 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlmanac))
        Dim DataGridViewCellStyle80 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle81 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle82 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle83 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle85 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle86 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle87 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle88 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle90 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle91 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle92 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle93 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle94 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle95 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle96 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle97 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle100 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle101 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle102 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle103 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.fraChampions = New System.Windows.Forms.Panel
        Me.imgChampLogo = New System.Windows.Forms.PictureBox
        Me.cmbTournamentYear = New System.Windows.Forms.ComboBox
        Me.labRunnerUp = New System.Windows.Forms.Label
        Me.labChampMascot = New System.Windows.Forms.Label
        Me.labChampSchool = New System.Windows.Forms.Label
        Me.ChampsGrid = New System.Windows.Forms.DataGridView
        Me.imgTrophy = New System.Windows.Forms.PictureBox
        Me.cmbTournaments = New System.Windows.Forms.ComboBox
        Me.imgChampsBase = New System.Windows.Forms.PictureBox
        Me.imgChampsHead = New System.Windows.Forms.PictureBox
        Me.ChampsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraStandings = New System.Windows.Forms.Panel
        Me.StandingsGrid = New System.Windows.Forms.DataGridView
        Me.imgStandingsConf = New System.Windows.Forms.PictureBox
        Me.cmbStandingsYear = New System.Windows.Forms.ComboBox
        Me.cmbStandingsConferences = New System.Windows.Forms.ComboBox
        Me.imgStandingsBase = New System.Windows.Forms.PictureBox
        Me.imgStandingsHead = New System.Windows.Forms.PictureBox
        Me.StandingsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraRecords = New System.Windows.Forms.Panel
        Me.PlayerRecordsGrid = New System.Windows.Forms.DataGridView
        Me.imgConfLogo = New System.Windows.Forms.PictureBox
        Me.cmbPlayerRecordsCategory = New System.Windows.Forms.ComboBox
        Me.cmbPlayerRecordsType = New System.Windows.Forms.ComboBox
        Me.cmbPlayerRecordsConferences = New System.Windows.Forms.ComboBox
        Me.imgPlayerRecBase = New System.Windows.Forms.PictureBox
        Me.imgPlayerRecHead = New System.Windows.Forms.PictureBox
        Me.PlayerRecordsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraCoachRecords = New System.Windows.Forms.Panel
        Me.CoachRecordsGrid = New System.Windows.Forms.DataGridView
        Me.imgConfLogo2 = New System.Windows.Forms.PictureBox
        Me.cmbCoachRecordsCategory = New System.Windows.Forms.ComboBox
        Me.cmbCoachRecordsConferences = New System.Windows.Forms.ComboBox
        Me.imgCoachRecBase = New System.Windows.Forms.PictureBox
        Me.imgCoachRecHead = New System.Windows.Forms.PictureBox
        Me.CoachRecordsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraAwards = New System.Windows.Forms.Panel
        Me.cmbAwardsYear = New System.Windows.Forms.ComboBox
        Me.labAwardSchool = New System.Windows.Forms.Label
        Me.labAwardPlayer = New System.Windows.Forms.Label
        Me.imgAwardTeamLogo = New System.Windows.Forms.PictureBox
        Me.AwardsGrid = New System.Windows.Forms.DataGridView
        Me.cmbAwardsConferences = New System.Windows.Forms.ComboBox
        Me.imgAward = New System.Windows.Forms.PictureBox
        Me.imgAwardsBase = New System.Windows.Forms.PictureBox
        Me.imgAwardsHead = New System.Windows.Forms.PictureBox
        Me.AwardsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraTeamRecords = New System.Windows.Forms.Panel
        Me.TeamRecordsGrid = New System.Windows.Forms.DataGridView
        Me.imgConfLogo3 = New System.Windows.Forms.PictureBox
        Me.cmbTeamRecordsCategory = New System.Windows.Forms.ComboBox
        Me.cmbTeamRecordsConferences = New System.Windows.Forms.ComboBox
        Me.imgTeamRecBase = New System.Windows.Forms.PictureBox
        Me.imgTeamRecHead = New System.Windows.Forms.PictureBox
        Me.TeamRecordsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butAwards = New System.Windows.Forms.PictureBox
        Me.butHistStand = New System.Windows.Forms.PictureBox
        Me.butChamp = New System.Windows.Forms.PictureBox
        Me.butTeamRec = New System.Windows.Forms.PictureBox
        Me.butCoachRec = New System.Windows.Forms.PictureBox
        Me.butPlayerRec = New System.Windows.Forms.PictureBox
        Me.labAssnName = New System.Windows.Forms.Label
        Me.imgLogo = New System.Windows.Forms.PictureBox
        Me.imgHeader = New System.Windows.Forms.PictureBox
        Me.imgBase = New System.Windows.Forms.PictureBox
        Me.fraChampions.SuspendLayout()
        CType(Me.imgChampLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChampsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTrophy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgChampsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgChampsHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChampsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStandings.SuspendLayout()
        CType(Me.StandingsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStandingsConf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStandingsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStandingsHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandingsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRecords.SuspendLayout()
        CType(Me.PlayerRecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgConfLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerRecBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerRecHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerRecordsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCoachRecords.SuspendLayout()
        CType(Me.CoachRecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgConfLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoachRecBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoachRecHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoachRecordsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAwards.SuspendLayout()
        CType(Me.imgAwardTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwardsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwardsHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTeamRecords.SuspendLayout()
        CType(Me.TeamRecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgConfLogo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamRecBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamRecHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TeamRecordsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butAwards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butHistStand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butChamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butTeamRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCoachRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butPlayerRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraChampions
        '
        Me.fraChampions.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraChampions.Controls.Add(Me.imgChampLogo)
        Me.fraChampions.Controls.Add(Me.cmbTournamentYear)
        Me.fraChampions.Controls.Add(Me.labRunnerUp)
        Me.fraChampions.Controls.Add(Me.labChampMascot)
        Me.fraChampions.Controls.Add(Me.labChampSchool)
        Me.fraChampions.Controls.Add(Me.ChampsGrid)
        Me.fraChampions.Controls.Add(Me.imgTrophy)
        Me.fraChampions.Controls.Add(Me.cmbTournaments)
        Me.fraChampions.Controls.Add(Me.imgChampsBase)
        Me.fraChampions.Controls.Add(Me.imgChampsHead)
        Me.fraChampions.Location = New System.Drawing.Point(1039, 99)
        Me.fraChampions.Name = "fraChampions"
        Me.fraChampions.Size = New System.Drawing.Size(1014, 381)
        Me.fraChampions.TabIndex = 605
        Me.fraChampions.Visible = False
        '
        'imgChampLogo
        '
        Me.imgChampLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgChampLogo.Location = New System.Drawing.Point(892, 73)
        Me.imgChampLogo.Name = "imgChampLogo"
        Me.imgChampLogo.Size = New System.Drawing.Size(93, 93)
        Me.imgChampLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgChampLogo.TabIndex = 290
        Me.imgChampLogo.TabStop = False
        '
        'cmbTournamentYear
        '
        Me.cmbTournamentYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTournamentYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTournamentYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTournamentYear.FormattingEnabled = True
        Me.cmbTournamentYear.Location = New System.Drawing.Point(716, 17)
        Me.cmbTournamentYear.Name = "cmbTournamentYear"
        Me.cmbTournamentYear.Size = New System.Drawing.Size(111, 22)
        Me.cmbTournamentYear.TabIndex = 289
        '
        'labRunnerUp
        '
        Me.labRunnerUp.BackColor = System.Drawing.Color.Transparent
        Me.labRunnerUp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRunnerUp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.labRunnerUp.Location = New System.Drawing.Point(533, 351)
        Me.labRunnerUp.Name = "labRunnerUp"
        Me.labRunnerUp.Size = New System.Drawing.Size(453, 22)
        Me.labRunnerUp.TabIndex = 288
        Me.labRunnerUp.Text = "Runnerup"
        Me.labRunnerUp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labChampMascot
        '
        Me.labChampMascot.BackColor = System.Drawing.Color.Transparent
        Me.labChampMascot.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labChampMascot.ForeColor = System.Drawing.Color.White
        Me.labChampMascot.Location = New System.Drawing.Point(532, 322)
        Me.labChampMascot.Name = "labChampMascot"
        Me.labChampMascot.Size = New System.Drawing.Size(453, 32)
        Me.labChampMascot.TabIndex = 287
        Me.labChampMascot.Text = "Teamname"
        Me.labChampMascot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labChampSchool
        '
        Me.labChampSchool.BackColor = System.Drawing.Color.Transparent
        Me.labChampSchool.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labChampSchool.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labChampSchool.Location = New System.Drawing.Point(532, 290)
        Me.labChampSchool.Name = "labChampSchool"
        Me.labChampSchool.Size = New System.Drawing.Size(453, 32)
        Me.labChampSchool.TabIndex = 286
        Me.labChampSchool.Text = "Cityname"
        Me.labChampSchool.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChampsGrid
        '
        Me.ChampsGrid.AllowUserToAddRows = False
        Me.ChampsGrid.AllowUserToDeleteRows = False
        Me.ChampsGrid.AllowUserToResizeColumns = False
        Me.ChampsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle75.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle75.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle75.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle75.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle75.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.ChampsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle75
        Me.ChampsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.ChampsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ChampsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.ChampsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle76.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle76.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle76.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle76.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle76.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle76.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle76.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ChampsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle76
        Me.ChampsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle77.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle77.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle77.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle77.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle77.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle77.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle77.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ChampsGrid.DefaultCellStyle = DataGridViewCellStyle77
        Me.ChampsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ChampsGrid.EnableHeadersVisualStyles = False
        Me.ChampsGrid.Location = New System.Drawing.Point(16, 66)
        Me.ChampsGrid.MultiSelect = False
        Me.ChampsGrid.Name = "ChampsGrid"
        Me.ChampsGrid.ReadOnly = True
        Me.ChampsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle78.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle78.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle78.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle78.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle78.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle78.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle78.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ChampsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle78
        Me.ChampsGrid.RowHeadersVisible = False
        Me.ChampsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ChampsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ChampsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ChampsGrid.Size = New System.Drawing.Size(502, 310)
        Me.ChampsGrid.TabIndex = 285
        '
        'imgTrophy
        '
        Me.imgTrophy.BackColor = System.Drawing.Color.Transparent
        Me.imgTrophy.Location = New System.Drawing.Point(646, 73)
        Me.imgTrophy.Name = "imgTrophy"
        Me.imgTrophy.Size = New System.Drawing.Size(224, 214)
        Me.imgTrophy.TabIndex = 284
        Me.imgTrophy.TabStop = False
        '
        'cmbTournaments
        '
        Me.cmbTournaments.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTournaments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTournaments.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTournaments.FormattingEnabled = True
        Me.cmbTournaments.Location = New System.Drawing.Point(196, 17)
        Me.cmbTournaments.Name = "cmbTournaments"
        Me.cmbTournaments.Size = New System.Drawing.Size(271, 22)
        Me.cmbTournaments.TabIndex = 283
        '
        'imgChampsBase
        '
        Me.imgChampsBase.BackColor = System.Drawing.Color.Transparent
        Me.imgChampsBase.Image = CType(resources.GetObject("imgChampsBase.Image"), System.Drawing.Image)
        Me.imgChampsBase.Location = New System.Drawing.Point(0, 52)
        Me.imgChampsBase.Name = "imgChampsBase"
        Me.imgChampsBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgChampsBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgChampsBase.TabIndex = 293
        Me.imgChampsBase.TabStop = False
        '
        'imgChampsHead
        '
        Me.imgChampsHead.BackColor = System.Drawing.Color.Transparent
        Me.imgChampsHead.Image = CType(resources.GetObject("imgChampsHead.Image"), System.Drawing.Image)
        Me.imgChampsHead.Location = New System.Drawing.Point(0, 0)
        Me.imgChampsHead.Name = "imgChampsHead"
        Me.imgChampsHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgChampsHead.TabIndex = 292
        Me.imgChampsHead.TabStop = False
        '
        'fraStandings
        '
        Me.fraStandings.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraStandings.Controls.Add(Me.StandingsGrid)
        Me.fraStandings.Controls.Add(Me.imgStandingsConf)
        Me.fraStandings.Controls.Add(Me.cmbStandingsYear)
        Me.fraStandings.Controls.Add(Me.cmbStandingsConferences)
        Me.fraStandings.Controls.Add(Me.imgStandingsBase)
        Me.fraStandings.Controls.Add(Me.imgStandingsHead)
        Me.fraStandings.Location = New System.Drawing.Point(1076, 86)
        Me.fraStandings.Name = "fraStandings"
        Me.fraStandings.Size = New System.Drawing.Size(1014, 381)
        Me.fraStandings.TabIndex = 606
        Me.fraStandings.Visible = False
        '
        'StandingsGrid
        '
        Me.StandingsGrid.AllowUserToAddRows = False
        Me.StandingsGrid.AllowUserToDeleteRows = False
        Me.StandingsGrid.AllowUserToResizeColumns = False
        Me.StandingsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle80.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle80.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle80.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle80.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle80.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.StandingsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle80
        Me.StandingsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.StandingsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StandingsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.StandingsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle81.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle81.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle81.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle81.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle81.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle81.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle81.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StandingsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle81
        Me.StandingsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StandingsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle82.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle82.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle82.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle82.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle82.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle82.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle82.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StandingsGrid.DefaultCellStyle = DataGridViewCellStyle82
        Me.StandingsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.StandingsGrid.EnableHeadersVisualStyles = False
        Me.StandingsGrid.Location = New System.Drawing.Point(38, 75)
        Me.StandingsGrid.MultiSelect = False
        Me.StandingsGrid.Name = "StandingsGrid"
        Me.StandingsGrid.ReadOnly = True
        Me.StandingsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle83.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle83.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle83.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle83.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle83.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle83.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle83.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StandingsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle83
        Me.StandingsGrid.RowHeadersVisible = False
        Me.StandingsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.StandingsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.StandingsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StandingsGrid.Size = New System.Drawing.Size(685, 291)
        Me.StandingsGrid.TabIndex = 283
        '
        'imgStandingsConf
        '
        Me.imgStandingsConf.BackColor = System.Drawing.Color.Transparent
        Me.imgStandingsConf.Location = New System.Drawing.Point(870, 76)
        Me.imgStandingsConf.Name = "imgStandingsConf"
        Me.imgStandingsConf.Size = New System.Drawing.Size(125, 125)
        Me.imgStandingsConf.TabIndex = 282
        Me.imgStandingsConf.TabStop = False
        '
        'cmbStandingsYear
        '
        Me.cmbStandingsYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStandingsYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbStandingsYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStandingsYear.FormattingEnabled = True
        Me.cmbStandingsYear.Location = New System.Drawing.Point(716, 17)
        Me.cmbStandingsYear.Name = "cmbStandingsYear"
        Me.cmbStandingsYear.Size = New System.Drawing.Size(125, 22)
        Me.cmbStandingsYear.TabIndex = 281
        '
        'cmbStandingsConferences
        '
        Me.cmbStandingsConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStandingsConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbStandingsConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStandingsConferences.FormattingEnabled = True
        Me.cmbStandingsConferences.Location = New System.Drawing.Point(186, 17)
        Me.cmbStandingsConferences.Name = "cmbStandingsConferences"
        Me.cmbStandingsConferences.Size = New System.Drawing.Size(300, 22)
        Me.cmbStandingsConferences.TabIndex = 280
        '
        'imgStandingsBase
        '
        Me.imgStandingsBase.BackColor = System.Drawing.Color.Transparent
        Me.imgStandingsBase.Image = CType(resources.GetObject("imgStandingsBase.Image"), System.Drawing.Image)
        Me.imgStandingsBase.Location = New System.Drawing.Point(0, 52)
        Me.imgStandingsBase.Name = "imgStandingsBase"
        Me.imgStandingsBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgStandingsBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgStandingsBase.TabIndex = 291
        Me.imgStandingsBase.TabStop = False
        '
        'imgStandingsHead
        '
        Me.imgStandingsHead.BackColor = System.Drawing.Color.Transparent
        Me.imgStandingsHead.Image = CType(resources.GetObject("imgStandingsHead.Image"), System.Drawing.Image)
        Me.imgStandingsHead.Location = New System.Drawing.Point(0, 0)
        Me.imgStandingsHead.Name = "imgStandingsHead"
        Me.imgStandingsHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgStandingsHead.TabIndex = 290
        Me.imgStandingsHead.TabStop = False
        '
        'fraRecords
        '
        Me.fraRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraRecords.Controls.Add(Me.PlayerRecordsGrid)
        Me.fraRecords.Controls.Add(Me.imgConfLogo)
        Me.fraRecords.Controls.Add(Me.cmbPlayerRecordsCategory)
        Me.fraRecords.Controls.Add(Me.cmbPlayerRecordsType)
        Me.fraRecords.Controls.Add(Me.cmbPlayerRecordsConferences)
        Me.fraRecords.Controls.Add(Me.imgPlayerRecBase)
        Me.fraRecords.Controls.Add(Me.imgPlayerRecHead)
        Me.fraRecords.Location = New System.Drawing.Point(1095, 69)
        Me.fraRecords.Name = "fraRecords"
        Me.fraRecords.Size = New System.Drawing.Size(1014, 381)
        Me.fraRecords.TabIndex = 607
        Me.fraRecords.Visible = False
        '
        'PlayerRecordsGrid
        '
        Me.PlayerRecordsGrid.AllowUserToAddRows = False
        Me.PlayerRecordsGrid.AllowUserToDeleteRows = False
        Me.PlayerRecordsGrid.AllowUserToResizeColumns = False
        Me.PlayerRecordsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle85.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle85.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle85.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle85.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle85.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.PlayerRecordsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle85
        Me.PlayerRecordsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.PlayerRecordsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayerRecordsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.PlayerRecordsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle86.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle86.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle86.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle86.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle86.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle86.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle86.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlayerRecordsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle86
        Me.PlayerRecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle87.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle87.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle87.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle87.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle87.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle87.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle87.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PlayerRecordsGrid.DefaultCellStyle = DataGridViewCellStyle87
        Me.PlayerRecordsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PlayerRecordsGrid.EnableHeadersVisualStyles = False
        Me.PlayerRecordsGrid.Location = New System.Drawing.Point(33, 82)
        Me.PlayerRecordsGrid.MultiSelect = False
        Me.PlayerRecordsGrid.Name = "PlayerRecordsGrid"
        Me.PlayerRecordsGrid.ReadOnly = True
        Me.PlayerRecordsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle88.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle88.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle88.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle88.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle88.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle88.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle88.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlayerRecordsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle88
        Me.PlayerRecordsGrid.RowHeadersVisible = False
        Me.PlayerRecordsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.PlayerRecordsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PlayerRecordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PlayerRecordsGrid.Size = New System.Drawing.Size(821, 284)
        Me.PlayerRecordsGrid.TabIndex = 284
        '
        'imgConfLogo
        '
        Me.imgConfLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgConfLogo.Location = New System.Drawing.Point(870, 76)
        Me.imgConfLogo.Name = "imgConfLogo"
        Me.imgConfLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgConfLogo.TabIndex = 283
        Me.imgConfLogo.TabStop = False
        '
        'cmbPlayerRecordsCategory
        '
        Me.cmbPlayerRecordsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayerRecordsCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPlayerRecordsCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayerRecordsCategory.FormattingEnabled = True
        Me.cmbPlayerRecordsCategory.Location = New System.Drawing.Point(582, 17)
        Me.cmbPlayerRecordsCategory.Name = "cmbPlayerRecordsCategory"
        Me.cmbPlayerRecordsCategory.Size = New System.Drawing.Size(154, 22)
        Me.cmbPlayerRecordsCategory.TabIndex = 281
        '
        'cmbPlayerRecordsType
        '
        Me.cmbPlayerRecordsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayerRecordsType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPlayerRecordsType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayerRecordsType.FormattingEnabled = True
        Me.cmbPlayerRecordsType.Location = New System.Drawing.Point(877, 17)
        Me.cmbPlayerRecordsType.Name = "cmbPlayerRecordsType"
        Me.cmbPlayerRecordsType.Size = New System.Drawing.Size(124, 22)
        Me.cmbPlayerRecordsType.TabIndex = 282
        '
        'cmbPlayerRecordsConferences
        '
        Me.cmbPlayerRecordsConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayerRecordsConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPlayerRecordsConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayerRecordsConferences.FormattingEnabled = True
        Me.cmbPlayerRecordsConferences.Location = New System.Drawing.Point(187, 17)
        Me.cmbPlayerRecordsConferences.Name = "cmbPlayerRecordsConferences"
        Me.cmbPlayerRecordsConferences.Size = New System.Drawing.Size(279, 22)
        Me.cmbPlayerRecordsConferences.TabIndex = 280
        '
        'imgPlayerRecBase
        '
        Me.imgPlayerRecBase.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerRecBase.Image = CType(resources.GetObject("imgPlayerRecBase.Image"), System.Drawing.Image)
        Me.imgPlayerRecBase.Location = New System.Drawing.Point(0, 52)
        Me.imgPlayerRecBase.Name = "imgPlayerRecBase"
        Me.imgPlayerRecBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgPlayerRecBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayerRecBase.TabIndex = 289
        Me.imgPlayerRecBase.TabStop = False
        '
        'imgPlayerRecHead
        '
        Me.imgPlayerRecHead.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerRecHead.Image = CType(resources.GetObject("imgPlayerRecHead.Image"), System.Drawing.Image)
        Me.imgPlayerRecHead.Location = New System.Drawing.Point(0, 0)
        Me.imgPlayerRecHead.Name = "imgPlayerRecHead"
        Me.imgPlayerRecHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgPlayerRecHead.TabIndex = 288
        Me.imgPlayerRecHead.TabStop = False
        '
        'fraCoachRecords
        '
        Me.fraCoachRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraCoachRecords.Controls.Add(Me.CoachRecordsGrid)
        Me.fraCoachRecords.Controls.Add(Me.imgConfLogo2)
        Me.fraCoachRecords.Controls.Add(Me.cmbCoachRecordsCategory)
        Me.fraCoachRecords.Controls.Add(Me.cmbCoachRecordsConferences)
        Me.fraCoachRecords.Controls.Add(Me.imgCoachRecBase)
        Me.fraCoachRecords.Controls.Add(Me.imgCoachRecHead)
        Me.fraCoachRecords.Location = New System.Drawing.Point(1114, 54)
        Me.fraCoachRecords.Name = "fraCoachRecords"
        Me.fraCoachRecords.Size = New System.Drawing.Size(1014, 381)
        Me.fraCoachRecords.TabIndex = 608
        Me.fraCoachRecords.Visible = False
        '
        'CoachRecordsGrid
        '
        Me.CoachRecordsGrid.AllowUserToAddRows = False
        Me.CoachRecordsGrid.AllowUserToDeleteRows = False
        Me.CoachRecordsGrid.AllowUserToResizeColumns = False
        Me.CoachRecordsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle90.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle90.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle90.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle90.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle90.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.CoachRecordsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle90
        Me.CoachRecordsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CoachRecordsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CoachRecordsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.CoachRecordsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle91.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle91.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle91.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle91.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle91.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle91.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle91.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachRecordsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle91
        Me.CoachRecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle92.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle92.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle92.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle92.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle92.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle92.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle92.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CoachRecordsGrid.DefaultCellStyle = DataGridViewCellStyle92
        Me.CoachRecordsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CoachRecordsGrid.EnableHeadersVisualStyles = False
        Me.CoachRecordsGrid.Location = New System.Drawing.Point(33, 82)
        Me.CoachRecordsGrid.MultiSelect = False
        Me.CoachRecordsGrid.Name = "CoachRecordsGrid"
        Me.CoachRecordsGrid.ReadOnly = True
        Me.CoachRecordsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle93.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle93.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle93.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle93.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle93.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle93.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle93.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachRecordsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle93
        Me.CoachRecordsGrid.RowHeadersVisible = False
        Me.CoachRecordsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CoachRecordsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CoachRecordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CoachRecordsGrid.Size = New System.Drawing.Size(821, 284)
        Me.CoachRecordsGrid.TabIndex = 283
        '
        'imgConfLogo2
        '
        Me.imgConfLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgConfLogo2.Location = New System.Drawing.Point(870, 76)
        Me.imgConfLogo2.Name = "imgConfLogo2"
        Me.imgConfLogo2.Size = New System.Drawing.Size(125, 125)
        Me.imgConfLogo2.TabIndex = 282
        Me.imgConfLogo2.TabStop = False
        '
        'cmbCoachRecordsCategory
        '
        Me.cmbCoachRecordsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoachRecordsCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCoachRecordsCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoachRecordsCategory.FormattingEnabled = True
        Me.cmbCoachRecordsCategory.Location = New System.Drawing.Point(747, 17)
        Me.cmbCoachRecordsCategory.Name = "cmbCoachRecordsCategory"
        Me.cmbCoachRecordsCategory.Size = New System.Drawing.Size(180, 22)
        Me.cmbCoachRecordsCategory.TabIndex = 281
        '
        'cmbCoachRecordsConferences
        '
        Me.cmbCoachRecordsConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoachRecordsConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCoachRecordsConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoachRecordsConferences.FormattingEnabled = True
        Me.cmbCoachRecordsConferences.Location = New System.Drawing.Point(186, 17)
        Me.cmbCoachRecordsConferences.Name = "cmbCoachRecordsConferences"
        Me.cmbCoachRecordsConferences.Size = New System.Drawing.Size(300, 22)
        Me.cmbCoachRecordsConferences.TabIndex = 280
        '
        'imgCoachRecBase
        '
        Me.imgCoachRecBase.BackColor = System.Drawing.Color.Transparent
        Me.imgCoachRecBase.Image = CType(resources.GetObject("imgCoachRecBase.Image"), System.Drawing.Image)
        Me.imgCoachRecBase.Location = New System.Drawing.Point(0, 52)
        Me.imgCoachRecBase.Name = "imgCoachRecBase"
        Me.imgCoachRecBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgCoachRecBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoachRecBase.TabIndex = 287
        Me.imgCoachRecBase.TabStop = False
        '
        'imgCoachRecHead
        '
        Me.imgCoachRecHead.BackColor = System.Drawing.Color.Transparent
        Me.imgCoachRecHead.Image = CType(resources.GetObject("imgCoachRecHead.Image"), System.Drawing.Image)
        Me.imgCoachRecHead.Location = New System.Drawing.Point(0, 0)
        Me.imgCoachRecHead.Name = "imgCoachRecHead"
        Me.imgCoachRecHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgCoachRecHead.TabIndex = 286
        Me.imgCoachRecHead.TabStop = False
        '
        'fraAwards
        '
        Me.fraAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraAwards.Controls.Add(Me.cmbAwardsYear)
        Me.fraAwards.Controls.Add(Me.labAwardSchool)
        Me.fraAwards.Controls.Add(Me.labAwardPlayer)
        Me.fraAwards.Controls.Add(Me.imgAwardTeamLogo)
        Me.fraAwards.Controls.Add(Me.AwardsGrid)
        Me.fraAwards.Controls.Add(Me.cmbAwardsConferences)
        Me.fraAwards.Controls.Add(Me.imgAward)
        Me.fraAwards.Controls.Add(Me.imgAwardsBase)
        Me.fraAwards.Controls.Add(Me.imgAwardsHead)
        Me.fraAwards.Location = New System.Drawing.Point(1024, 116)
        Me.fraAwards.Name = "fraAwards"
        Me.fraAwards.Size = New System.Drawing.Size(1014, 381)
        Me.fraAwards.TabIndex = 609
        Me.fraAwards.Visible = False
        '
        'cmbAwardsYear
        '
        Me.cmbAwardsYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwardsYear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAwardsYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAwardsYear.FormattingEnabled = True
        Me.cmbAwardsYear.Location = New System.Drawing.Point(727, 17)
        Me.cmbAwardsYear.Name = "cmbAwardsYear"
        Me.cmbAwardsYear.Size = New System.Drawing.Size(125, 22)
        Me.cmbAwardsYear.TabIndex = 290
        '
        'labAwardSchool
        '
        Me.labAwardSchool.BackColor = System.Drawing.Color.Transparent
        Me.labAwardSchool.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwardSchool.ForeColor = System.Drawing.Color.White
        Me.labAwardSchool.Location = New System.Drawing.Point(538, 322)
        Me.labAwardSchool.Name = "labAwardSchool"
        Me.labAwardSchool.Size = New System.Drawing.Size(453, 32)
        Me.labAwardSchool.TabIndex = 288
        Me.labAwardSchool.Text = "Teamname"
        Me.labAwardSchool.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAwardPlayer
        '
        Me.labAwardPlayer.BackColor = System.Drawing.Color.Transparent
        Me.labAwardPlayer.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwardPlayer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwardPlayer.Location = New System.Drawing.Point(538, 290)
        Me.labAwardPlayer.Name = "labAwardPlayer"
        Me.labAwardPlayer.Size = New System.Drawing.Size(453, 32)
        Me.labAwardPlayer.TabIndex = 287
        Me.labAwardPlayer.Text = "PlayerName"
        Me.labAwardPlayer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgAwardTeamLogo
        '
        Me.imgAwardTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwardTeamLogo.Location = New System.Drawing.Point(892, 73)
        Me.imgAwardTeamLogo.Name = "imgAwardTeamLogo"
        Me.imgAwardTeamLogo.Size = New System.Drawing.Size(93, 93)
        Me.imgAwardTeamLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwardTeamLogo.TabIndex = 286
        Me.imgAwardTeamLogo.TabStop = False
        '
        'AwardsGrid
        '
        Me.AwardsGrid.AllowUserToAddRows = False
        Me.AwardsGrid.AllowUserToDeleteRows = False
        Me.AwardsGrid.AllowUserToResizeColumns = False
        Me.AwardsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle94.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle94.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle94.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle94.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle94.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle94.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.AwardsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle94
        Me.AwardsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.AwardsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AwardsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AwardsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle95.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle95.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle95.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle95.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle95.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle95.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle95.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle95
        Me.AwardsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle96.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle96.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle96.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle96.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle96.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle96.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle96.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AwardsGrid.DefaultCellStyle = DataGridViewCellStyle96
        Me.AwardsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AwardsGrid.EnableHeadersVisualStyles = False
        Me.AwardsGrid.Location = New System.Drawing.Point(16, 66)
        Me.AwardsGrid.MultiSelect = False
        Me.AwardsGrid.Name = "AwardsGrid"
        Me.AwardsGrid.ReadOnly = True
        Me.AwardsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle97.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle97.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle97.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle97.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle97.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle97.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle97.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle97
        Me.AwardsGrid.RowHeadersVisible = False
        Me.AwardsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AwardsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AwardsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwardsGrid.Size = New System.Drawing.Size(502, 310)
        Me.AwardsGrid.TabIndex = 285
        '
        'cmbAwardsConferences
        '
        Me.cmbAwardsConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwardsConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAwardsConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAwardsConferences.FormattingEnabled = True
        Me.cmbAwardsConferences.Location = New System.Drawing.Point(186, 17)
        Me.cmbAwardsConferences.Name = "cmbAwardsConferences"
        Me.cmbAwardsConferences.Size = New System.Drawing.Size(300, 22)
        Me.cmbAwardsConferences.TabIndex = 283
        '
        'imgAward
        '
        Me.imgAward.BackColor = System.Drawing.Color.Transparent
        Me.imgAward.Location = New System.Drawing.Point(680, 95)
        Me.imgAward.Name = "imgAward"
        Me.imgAward.Size = New System.Drawing.Size(160, 184)
        Me.imgAward.TabIndex = 284
        Me.imgAward.TabStop = False
        '
        'imgAwardsBase
        '
        Me.imgAwardsBase.BackColor = System.Drawing.Color.Transparent
        Me.imgAwardsBase.Image = CType(resources.GetObject("imgAwardsBase.Image"), System.Drawing.Image)
        Me.imgAwardsBase.Location = New System.Drawing.Point(0, 51)
        Me.imgAwardsBase.Name = "imgAwardsBase"
        Me.imgAwardsBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgAwardsBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwardsBase.TabIndex = 295
        Me.imgAwardsBase.TabStop = False
        '
        'imgAwardsHead
        '
        Me.imgAwardsHead.BackColor = System.Drawing.Color.Transparent
        Me.imgAwardsHead.Image = CType(resources.GetObject("imgAwardsHead.Image"), System.Drawing.Image)
        Me.imgAwardsHead.Location = New System.Drawing.Point(0, 0)
        Me.imgAwardsHead.Name = "imgAwardsHead"
        Me.imgAwardsHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgAwardsHead.TabIndex = 294
        Me.imgAwardsHead.TabStop = False
        '
        'fraTeamRecords
        '
        Me.fraTeamRecords.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraTeamRecords.Controls.Add(Me.TeamRecordsGrid)
        Me.fraTeamRecords.Controls.Add(Me.imgConfLogo3)
        Me.fraTeamRecords.Controls.Add(Me.cmbTeamRecordsCategory)
        Me.fraTeamRecords.Controls.Add(Me.cmbTeamRecordsConferences)
        Me.fraTeamRecords.Controls.Add(Me.imgTeamRecBase)
        Me.fraTeamRecords.Controls.Add(Me.imgTeamRecHead)
        Me.fraTeamRecords.Location = New System.Drawing.Point(1142, 37)
        Me.fraTeamRecords.Name = "fraTeamRecords"
        Me.fraTeamRecords.Size = New System.Drawing.Size(1014, 381)
        Me.fraTeamRecords.TabIndex = 611
        Me.fraTeamRecords.Visible = False
        '
        'TeamRecordsGrid
        '
        Me.TeamRecordsGrid.AllowUserToAddRows = False
        Me.TeamRecordsGrid.AllowUserToDeleteRows = False
        Me.TeamRecordsGrid.AllowUserToResizeColumns = False
        Me.TeamRecordsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle100.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle100.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle100.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle100.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle100.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        Me.TeamRecordsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle100
        Me.TeamRecordsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.TeamRecordsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TeamRecordsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.TeamRecordsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle101.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle101.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle101.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle101.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle101.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle101.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle101.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TeamRecordsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle101
        Me.TeamRecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle102.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle102.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle102.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle102.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle102.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle102.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(2, Byte), Integer))
        DataGridViewCellStyle102.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TeamRecordsGrid.DefaultCellStyle = DataGridViewCellStyle102
        Me.TeamRecordsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TeamRecordsGrid.EnableHeadersVisualStyles = False
        Me.TeamRecordsGrid.Location = New System.Drawing.Point(33, 82)
        Me.TeamRecordsGrid.MultiSelect = False
        Me.TeamRecordsGrid.Name = "TeamRecordsGrid"
        Me.TeamRecordsGrid.ReadOnly = True
        Me.TeamRecordsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle103.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle103.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle103.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle103.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle103.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle103.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle103.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TeamRecordsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle103
        Me.TeamRecordsGrid.RowHeadersVisible = False
        Me.TeamRecordsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.TeamRecordsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TeamRecordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TeamRecordsGrid.Size = New System.Drawing.Size(821, 284)
        Me.TeamRecordsGrid.TabIndex = 283
        '
        'imgConfLogo3
        '
        Me.imgConfLogo3.BackColor = System.Drawing.Color.Transparent
        Me.imgConfLogo3.Location = New System.Drawing.Point(870, 76)
        Me.imgConfLogo3.Name = "imgConfLogo3"
        Me.imgConfLogo3.Size = New System.Drawing.Size(125, 125)
        Me.imgConfLogo3.TabIndex = 282
        Me.imgConfLogo3.TabStop = False
        '
        'cmbTeamRecordsCategory
        '
        Me.cmbTeamRecordsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeamRecordsCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeamRecordsCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeamRecordsCategory.FormattingEnabled = True
        Me.cmbTeamRecordsCategory.Location = New System.Drawing.Point(747, 17)
        Me.cmbTeamRecordsCategory.Name = "cmbTeamRecordsCategory"
        Me.cmbTeamRecordsCategory.Size = New System.Drawing.Size(180, 22)
        Me.cmbTeamRecordsCategory.TabIndex = 281
        '
        'cmbTeamRecordsConferences
        '
        Me.cmbTeamRecordsConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeamRecordsConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeamRecordsConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeamRecordsConferences.FormattingEnabled = True
        Me.cmbTeamRecordsConferences.Location = New System.Drawing.Point(186, 17)
        Me.cmbTeamRecordsConferences.Name = "cmbTeamRecordsConferences"
        Me.cmbTeamRecordsConferences.Size = New System.Drawing.Size(300, 22)
        Me.cmbTeamRecordsConferences.TabIndex = 280
        '
        'imgTeamRecBase
        '
        Me.imgTeamRecBase.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamRecBase.Image = CType(resources.GetObject("imgTeamRecBase.Image"), System.Drawing.Image)
        Me.imgTeamRecBase.Location = New System.Drawing.Point(0, 51)
        Me.imgTeamRecBase.Name = "imgTeamRecBase"
        Me.imgTeamRecBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgTeamRecBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamRecBase.TabIndex = 285
        Me.imgTeamRecBase.TabStop = False
        '
        'imgTeamRecHead
        '
        Me.imgTeamRecHead.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamRecHead.Image = CType(resources.GetObject("imgTeamRecHead.Image"), System.Drawing.Image)
        Me.imgTeamRecHead.Location = New System.Drawing.Point(0, 0)
        Me.imgTeamRecHead.Name = "imgTeamRecHead"
        Me.imgTeamRecHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgTeamRecHead.TabIndex = 284
        Me.imgTeamRecHead.TabStop = False
        '
        'butAwards
        '
        Me.butAwards.BackColor = System.Drawing.Color.Transparent
        Me.butAwards.Image = CType(resources.GetObject("butAwards.Image"), System.Drawing.Image)
        Me.butAwards.Location = New System.Drawing.Point(635, 144)
        Me.butAwards.Name = "butAwards"
        Me.butAwards.Size = New System.Drawing.Size(113, 37)
        Me.butAwards.TabIndex = 620
        Me.butAwards.TabStop = False
        '
        'butHistStand
        '
        Me.butHistStand.BackColor = System.Drawing.Color.Transparent
        Me.butHistStand.Image = CType(resources.GetObject("butHistStand.Image"), System.Drawing.Image)
        Me.butHistStand.Location = New System.Drawing.Point(490, 144)
        Me.butHistStand.Name = "butHistStand"
        Me.butHistStand.Size = New System.Drawing.Size(143, 37)
        Me.butHistStand.TabIndex = 619
        Me.butHistStand.TabStop = False
        '
        'butChamp
        '
        Me.butChamp.BackColor = System.Drawing.Color.Transparent
        Me.butChamp.Image = CType(resources.GetObject("butChamp.Image"), System.Drawing.Image)
        Me.butChamp.Location = New System.Drawing.Point(375, 144)
        Me.butChamp.Name = "butChamp"
        Me.butChamp.Size = New System.Drawing.Size(113, 37)
        Me.butChamp.TabIndex = 618
        Me.butChamp.TabStop = False
        '
        'butTeamRec
        '
        Me.butTeamRec.BackColor = System.Drawing.Color.Transparent
        Me.butTeamRec.Image = CType(resources.GetObject("butTeamRec.Image"), System.Drawing.Image)
        Me.butTeamRec.Location = New System.Drawing.Point(260, 144)
        Me.butTeamRec.Name = "butTeamRec"
        Me.butTeamRec.Size = New System.Drawing.Size(113, 37)
        Me.butTeamRec.TabIndex = 617
        Me.butTeamRec.TabStop = False
        '
        'butCoachRec
        '
        Me.butCoachRec.BackColor = System.Drawing.Color.Transparent
        Me.butCoachRec.Image = CType(resources.GetObject("butCoachRec.Image"), System.Drawing.Image)
        Me.butCoachRec.Location = New System.Drawing.Point(145, 144)
        Me.butCoachRec.Name = "butCoachRec"
        Me.butCoachRec.Size = New System.Drawing.Size(113, 37)
        Me.butCoachRec.TabIndex = 616
        Me.butCoachRec.TabStop = False
        '
        'butPlayerRec
        '
        Me.butPlayerRec.BackColor = System.Drawing.Color.Transparent
        Me.butPlayerRec.Image = CType(resources.GetObject("butPlayerRec.Image"), System.Drawing.Image)
        Me.butPlayerRec.Location = New System.Drawing.Point(30, 144)
        Me.butPlayerRec.Name = "butPlayerRec"
        Me.butPlayerRec.Size = New System.Drawing.Size(113, 37)
        Me.butPlayerRec.TabIndex = 615
        Me.butPlayerRec.TabStop = False
        '
        'labAssnName
        '
        Me.labAssnName.AutoSize = True
        Me.labAssnName.BackColor = System.Drawing.Color.Transparent
        Me.labAssnName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAssnName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAssnName.Location = New System.Drawing.Point(728, 100)
        Me.labAssnName.Name = "labAssnName"
        Me.labAssnName.Size = New System.Drawing.Size(107, 34)
        Me.labAssnName.TabIndex = 614
        Me.labAssnName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 612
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
        Me.imgHeader.TabIndex = 613
        Me.imgHeader.TabStop = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 180)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 381)
        Me.imgBase.TabIndex = 621
        Me.imgBase.TabStop = False
        '
        'frmAlmanac
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraAwards)
        Me.Controls.Add(Me.fraChampions)
        Me.Controls.Add(Me.fraStandings)
        Me.Controls.Add(Me.fraRecords)
        Me.Controls.Add(Me.fraCoachRecords)
        Me.Controls.Add(Me.fraTeamRecords)
        Me.Controls.Add(Me.imgBase)
        Me.Controls.Add(Me.butAwards)
        Me.Controls.Add(Me.butHistStand)
        Me.Controls.Add(Me.butChamp)
        Me.Controls.Add(Me.butTeamRec)
        Me.Controls.Add(Me.butCoachRec)
        Me.Controls.Add(Me.butPlayerRec)
        Me.Controls.Add(Me.labAssnName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmAlmanac"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraChampions.ResumeLayout(False)
        CType(Me.imgChampLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChampsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTrophy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgChampsBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgChampsHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChampsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStandings.ResumeLayout(False)
        CType(Me.StandingsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStandingsConf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStandingsBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStandingsHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandingsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRecords.ResumeLayout(False)
        CType(Me.PlayerRecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgConfLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerRecBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerRecHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerRecordsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCoachRecords.ResumeLayout(False)
        CType(Me.CoachRecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgConfLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoachRecBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoachRecHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoachRecordsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAwards.ResumeLayout(False)
        CType(Me.imgAwardTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwardsBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwardsHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTeamRecords.ResumeLayout(False)
        CType(Me.TeamRecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgConfLogo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamRecBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamRecHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TeamRecordsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butAwards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butHistStand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butChamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butTeamRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCoachRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butPlayerRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
