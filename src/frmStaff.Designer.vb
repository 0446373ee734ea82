Partial Class frmStaff
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStaff))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fraAvailable = New System.Windows.Forms.Panel()
        Me.butClose = New System.Windows.Forms.Button()
        Me.CoachGrid = New System.Windows.Forms.DataGridView()
        Me.cmbPosition = New System.Windows.Forms.ComboBox()
        Me.chkPosition4 = New System.Windows.Forms.CheckBox()
        Me.chkPosition3 = New System.Windows.Forms.CheckBox()
        Me.chkPosition2 = New System.Windows.Forms.CheckBox()
        Me.labReqSalary = New System.Windows.Forms.Label()
        Me.butHire = New System.Windows.Forms.Button()
        Me.fraExtend = New System.Windows.Forms.Panel()
        Me.labExtend = New System.Windows.Forms.Label()
        Me.butNoExtend = New System.Windows.Forms.Button()
        Me.butExtendOK = New System.Windows.Forms.Button()
        Me.fraPromote = New System.Windows.Forms.Panel()
        Me.butNoPromote = New System.Windows.Forms.Button()
        Me.butPromoteOK = New System.Windows.Forms.Button()
        Me.labPromote = New System.Windows.Forms.Label()
        Me.fraDemote = New System.Windows.Forms.Panel()
        Me.butNoDemote = New System.Windows.Forms.Button()
        Me.butDemoteOK = New System.Windows.Forms.Button()
        Me.labDemote = New System.Windows.Forms.Label()
        Me.fraFire = New System.Windows.Forms.Panel()
        Me.butNoFire = New System.Windows.Forms.Button()
        Me.butFireOK = New System.Windows.Forms.Button()
        Me.labFire = New System.Windows.Forms.Label()
        Me.imgPlayerDev3 = New System.Windows.Forms.PictureBox()
        Me.imgScouting3 = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting3 = New System.Windows.Forms.PictureBox()
        Me.imgDefense3 = New System.Windows.Forms.PictureBox()
        Me.imgOffense3 = New System.Windows.Forms.PictureBox()
        Me.butFire3 = New System.Windows.Forms.Button()
        Me.butDemote3 = New System.Windows.Forms.Button()
        Me.butPromote3 = New System.Windows.Forms.Button()
        Me.butNegotiate3 = New System.Windows.Forms.Button()
        Me.labPlayerDev3 = New System.Windows.Forms.Label()
        Me.labScouting3 = New System.Windows.Forms.Label()
        Me.labRecruiting3 = New System.Windows.Forms.Label()
        Me.labDefense3 = New System.Windows.Forms.Label()
        Me.labTemper3 = New System.Windows.Forms.Label()
        Me.labDiscipline3 = New System.Windows.Forms.Label()
        Me.labAcademics3 = New System.Windows.Forms.Label()
        Me.labAmbition3 = New System.Windows.Forms.Label()
        Me.labContractYears3 = New System.Windows.Forms.Label()
        Me.labCareerEarnings3 = New System.Windows.Forms.Label()
        Me.labContract3 = New System.Windows.Forms.Label()
        Me.labCoachExperience3 = New System.Windows.Forms.Label()
        Me.labOffense3 = New System.Windows.Forms.Label()
        Me.labReputation3 = New System.Windows.Forms.Label()
        Me.labCoachAge3 = New System.Windows.Forms.Label()
        Me.labCoachName3 = New System.Windows.Forms.Label()
        Me.imgCoach3 = New System.Windows.Forms.PictureBox()
        Me.imgPlayerDev2 = New System.Windows.Forms.PictureBox()
        Me.imgScouting2 = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting2 = New System.Windows.Forms.PictureBox()
        Me.imgDefense2 = New System.Windows.Forms.PictureBox()
        Me.imgOffense2 = New System.Windows.Forms.PictureBox()
        Me.butFire2 = New System.Windows.Forms.Button()
        Me.butDemote2 = New System.Windows.Forms.Button()
        Me.butPromote2 = New System.Windows.Forms.Button()
        Me.labPlayerDev2 = New System.Windows.Forms.Label()
        Me.butNegotiate2 = New System.Windows.Forms.Button()
        Me.labScouting2 = New System.Windows.Forms.Label()
        Me.labRecruiting2 = New System.Windows.Forms.Label()
        Me.labDefense2 = New System.Windows.Forms.Label()
        Me.labTemper2 = New System.Windows.Forms.Label()
        Me.labDiscipline2 = New System.Windows.Forms.Label()
        Me.labAcademics2 = New System.Windows.Forms.Label()
        Me.labAmbition2 = New System.Windows.Forms.Label()
        Me.labContractYears2 = New System.Windows.Forms.Label()
        Me.labCareerEarnings2 = New System.Windows.Forms.Label()
        Me.labContract2 = New System.Windows.Forms.Label()
        Me.labCoachExperience2 = New System.Windows.Forms.Label()
        Me.labOffense2 = New System.Windows.Forms.Label()
        Me.labReputation2 = New System.Windows.Forms.Label()
        Me.labCoachAge2 = New System.Windows.Forms.Label()
        Me.labCoachName2 = New System.Windows.Forms.Label()
        Me.imgCoach2 = New System.Windows.Forms.PictureBox()
        Me.imgPlayerDev1 = New System.Windows.Forms.PictureBox()
        Me.imgScouting1 = New System.Windows.Forms.PictureBox()
        Me.CoachGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgRecruiting1 = New System.Windows.Forms.PictureBox()
        Me.imgDefense1 = New System.Windows.Forms.PictureBox()
        Me.imgOffense1 = New System.Windows.Forms.PictureBox()
        Me.butFire1 = New System.Windows.Forms.Button()
        Me.butDemote1 = New System.Windows.Forms.Button()
        Me.butPromote1 = New System.Windows.Forms.Button()
        Me.butNegotiate1 = New System.Windows.Forms.Button()
        Me.labPlayerDev1 = New System.Windows.Forms.Label()
        Me.labScouting1 = New System.Windows.Forms.Label()
        Me.labRecruiting1 = New System.Windows.Forms.Label()
        Me.labDefense1 = New System.Windows.Forms.Label()
        Me.labTemper1 = New System.Windows.Forms.Label()
        Me.labDiscipline1 = New System.Windows.Forms.Label()
        Me.labAcademics1 = New System.Windows.Forms.Label()
        Me.labAmbition1 = New System.Windows.Forms.Label()
        Me.labContractYears1 = New System.Windows.Forms.Label()
        Me.labCareerEarnings1 = New System.Windows.Forms.Label()
        Me.labContract1 = New System.Windows.Forms.Label()
        Me.labCoachExperience1 = New System.Windows.Forms.Label()
        Me.labOffense1 = New System.Windows.Forms.Label()
        Me.labReputation1 = New System.Windows.Forms.Label()
        Me.labCoachAge1 = New System.Windows.Forms.Label()
        Me.labCoachName1 = New System.Windows.Forms.Label()
        Me.imgCoach1 = New System.Windows.Forms.PictureBox()
        Me.imgPlayerDev0 = New System.Windows.Forms.PictureBox()
        Me.imgScouting0 = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting0 = New System.Windows.Forms.PictureBox()
        Me.imgDefense0 = New System.Windows.Forms.PictureBox()
        Me.imgOffense0 = New System.Windows.Forms.PictureBox()
        Me.butFire0 = New System.Windows.Forms.Button()
        Me.butDemote0 = New System.Windows.Forms.Button()
        Me.butPromote0 = New System.Windows.Forms.Button()
        Me.butNegotiate0 = New System.Windows.Forms.Button()
        Me.labPlayerDev0 = New System.Windows.Forms.Label()
        Me.labScouting0 = New System.Windows.Forms.Label()
        Me.labRecruiting0 = New System.Windows.Forms.Label()
        Me.labDefense0 = New System.Windows.Forms.Label()
        Me.labTemper0 = New System.Windows.Forms.Label()
        Me.labDiscipline0 = New System.Windows.Forms.Label()
        Me.labAcademics0 = New System.Windows.Forms.Label()
        Me.labAmbition0 = New System.Windows.Forms.Label()
        Me.labContractYears0 = New System.Windows.Forms.Label()
        Me.labCareerEarnings0 = New System.Windows.Forms.Label()
        Me.labContract0 = New System.Windows.Forms.Label()
        Me.labCoachExperience0 = New System.Windows.Forms.Label()
        Me.labOffense0 = New System.Windows.Forms.Label()
        Me.labReputation0 = New System.Windows.Forms.Label()
        Me.labCoachAge0 = New System.Windows.Forms.Label()
        Me.labCoachName0 = New System.Windows.Forms.Label()
        Me.imgCoach0 = New System.Windows.Forms.PictureBox()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.butViewCoaches = New System.Windows.Forms.Button()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.fraAvailable.SuspendLayout()
        CType(Me.CoachGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraExtend.SuspendLayout()
        Me.fraPromote.SuspendLayout()
        Me.fraDemote.SuspendLayout()
        Me.fraFire.SuspendLayout()
        CType(Me.imgPlayerDev3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerDev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerDev1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoachGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerDev0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraAvailable
        '
        Me.fraAvailable.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.fraAvailable.BackgroundImage = CType(resources.GetObject("fraAvailable.BackgroundImage"), System.Drawing.Image)
        Me.fraAvailable.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fraAvailable.Controls.Add(Me.butClose)
        Me.fraAvailable.Controls.Add(Me.CoachGrid)
        Me.fraAvailable.Controls.Add(Me.cmbPosition)
        Me.fraAvailable.Controls.Add(Me.chkPosition4)
        Me.fraAvailable.Controls.Add(Me.chkPosition3)
        Me.fraAvailable.Controls.Add(Me.chkPosition2)
        Me.fraAvailable.Controls.Add(Me.labReqSalary)
        Me.fraAvailable.Controls.Add(Me.butHire)
        Me.fraAvailable.Location = New System.Drawing.Point(1109, 45)
        Me.fraAvailable.Name = "fraAvailable"
        Me.fraAvailable.Size = New System.Drawing.Size(894, 519)
        Me.fraAvailable.TabIndex = 579
        Me.fraAvailable.Visible = False
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Red
        Me.butClose.Location = New System.Drawing.Point(850, 12)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 235
        Me.butClose.UseVisualStyleBackColor = False
        '
        'CoachGrid
        '
        Me.CoachGrid.AllowUserToAddRows = False
        Me.CoachGrid.AllowUserToDeleteRows = False
        Me.CoachGrid.AllowUserToResizeColumns = False
        Me.CoachGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CoachGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.CoachGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.CoachGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CoachGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.CoachGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.CoachGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CoachGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.CoachGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CoachGrid.EnableHeadersVisualStyles = False
        Me.CoachGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.CoachGrid.Location = New System.Drawing.Point(34, 112)
        Me.CoachGrid.MultiSelect = False
        Me.CoachGrid.Name = "CoachGrid"
        Me.CoachGrid.ReadOnly = True
        Me.CoachGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.CoachGrid.RowHeadersVisible = False
        Me.CoachGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CoachGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CoachGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CoachGrid.Size = New System.Drawing.Size(827, 329)
        Me.CoachGrid.TabIndex = 234
        '
        'cmbPosition
        '
        Me.cmbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPosition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Location = New System.Drawing.Point(429, 469)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(141, 22)
        Me.cmbPosition.TabIndex = 119
        '
        'chkPosition4
        '
        Me.chkPosition4.AutoSize = True
        Me.chkPosition4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition4.Checked = True
        Me.chkPosition4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition4.Location = New System.Drawing.Point(753, 32)
        Me.chkPosition4.Name = "chkPosition4"
        Me.chkPosition4.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition4.TabIndex = 116
        Me.chkPosition4.UseVisualStyleBackColor = False
        '
        'chkPosition3
        '
        Me.chkPosition3.AutoSize = True
        Me.chkPosition3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition3.Checked = True
        Me.chkPosition3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition3.Location = New System.Drawing.Point(678, 32)
        Me.chkPosition3.Name = "chkPosition3"
        Me.chkPosition3.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition3.TabIndex = 115
        Me.chkPosition3.UseVisualStyleBackColor = False
        '
        'chkPosition2
        '
        Me.chkPosition2.AutoSize = True
        Me.chkPosition2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition2.Checked = True
        Me.chkPosition2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition2.Location = New System.Drawing.Point(610, 32)
        Me.chkPosition2.Name = "chkPosition2"
        Me.chkPosition2.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition2.TabIndex = 114
        Me.chkPosition2.UseVisualStyleBackColor = False
        '
        'labReqSalary
        '
        Me.labReqSalary.AutoSize = True
        Me.labReqSalary.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(26, Byte), Integer), CType(CType(26, Byte), Integer))
        Me.labReqSalary.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReqSalary.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labReqSalary.Location = New System.Drawing.Point(674, 472)
        Me.labReqSalary.Name = "labReqSalary"
        Me.labReqSalary.Size = New System.Drawing.Size(22, 16)
        Me.labReqSalary.TabIndex = 111
        Me.labReqSalary.Text = "$0"
        '
        'butHire
        '
        Me.butHire.FlatAppearance.BorderSize = 0
        Me.butHire.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butHire.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butHire.Location = New System.Drawing.Point(766, 469)
        Me.butHire.Name = "butHire"
        Me.butHire.Size = New System.Drawing.Size(101, 21)
        Me.butHire.TabIndex = 109
        Me.butHire.Text = "Hire Coach"
        Me.butHire.UseVisualStyleBackColor = True
        '
        'fraExtend
        '
        Me.fraExtend.BackColor = System.Drawing.Color.Gray
        Me.fraExtend.BackgroundImage = CType(resources.GetObject("fraExtend.BackgroundImage"), System.Drawing.Image)
        Me.fraExtend.Controls.Add(Me.labExtend)
        Me.fraExtend.Controls.Add(Me.butNoExtend)
        Me.fraExtend.Controls.Add(Me.butExtendOK)
        Me.fraExtend.Location = New System.Drawing.Point(1096, 51)
        Me.fraExtend.Name = "fraExtend"
        Me.fraExtend.Size = New System.Drawing.Size(553, 339)
        Me.fraExtend.TabIndex = 578
        Me.fraExtend.Visible = False
        '
        'labExtend
        '
        Me.labExtend.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.labExtend.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExtend.ForeColor = System.Drawing.Color.White
        Me.labExtend.Location = New System.Drawing.Point(49, 96)
        Me.labExtend.Name = "labExtend"
        Me.labExtend.Size = New System.Drawing.Size(454, 147)
        Me.labExtend.TabIndex = 110
        Me.labExtend.Text = "Comments"
        '
        'butNoExtend
        '
        Me.butNoExtend.FlatAppearance.BorderSize = 0
        Me.butNoExtend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNoExtend.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNoExtend.Location = New System.Drawing.Point(417, 291)
        Me.butNoExtend.Name = "butNoExtend"
        Me.butNoExtend.Size = New System.Drawing.Size(101, 21)
        Me.butNoExtend.TabIndex = 109
        Me.butNoExtend.Text = "Cancel"
        Me.butNoExtend.UseVisualStyleBackColor = True
        '
        'butExtendOK
        '
        Me.butExtendOK.FlatAppearance.BorderSize = 0
        Me.butExtendOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExtendOK.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butExtendOK.Location = New System.Drawing.Point(302, 291)
        Me.butExtendOK.Name = "butExtendOK"
        Me.butExtendOK.Size = New System.Drawing.Size(101, 21)
        Me.butExtendOK.TabIndex = 108
        Me.butExtendOK.Text = "Offer Extension"
        Me.butExtendOK.UseVisualStyleBackColor = True
        '
        'fraPromote
        '
        Me.fraPromote.BackColor = System.Drawing.Color.Gray
        Me.fraPromote.BackgroundImage = CType(resources.GetObject("fraPromote.BackgroundImage"), System.Drawing.Image)
        Me.fraPromote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraPromote.Controls.Add(Me.butNoPromote)
        Me.fraPromote.Controls.Add(Me.butPromoteOK)
        Me.fraPromote.Controls.Add(Me.labPromote)
        Me.fraPromote.Location = New System.Drawing.Point(1082, 58)
        Me.fraPromote.Name = "fraPromote"
        Me.fraPromote.Size = New System.Drawing.Size(553, 339)
        Me.fraPromote.TabIndex = 577
        Me.fraPromote.Visible = False
        '
        'butNoPromote
        '
        Me.butNoPromote.FlatAppearance.BorderSize = 0
        Me.butNoPromote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNoPromote.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNoPromote.Location = New System.Drawing.Point(409, 291)
        Me.butNoPromote.Name = "butNoPromote"
        Me.butNoPromote.Size = New System.Drawing.Size(101, 21)
        Me.butNoPromote.TabIndex = 109
        Me.butNoPromote.Text = "Cancel"
        Me.butNoPromote.UseVisualStyleBackColor = True
        '
        'butPromoteOK
        '
        Me.butPromoteOK.FlatAppearance.BorderSize = 0
        Me.butPromoteOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPromoteOK.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butPromoteOK.Location = New System.Drawing.Point(291, 291)
        Me.butPromoteOK.Name = "butPromoteOK"
        Me.butPromoteOK.Size = New System.Drawing.Size(101, 21)
        Me.butPromoteOK.TabIndex = 108
        Me.butPromoteOK.Text = "Promote"
        Me.butPromoteOK.UseVisualStyleBackColor = True
        '
        'labPromote
        '
        Me.labPromote.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.labPromote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPromote.ForeColor = System.Drawing.Color.White
        Me.labPromote.Location = New System.Drawing.Point(42, 90)
        Me.labPromote.Name = "labPromote"
        Me.labPromote.Size = New System.Drawing.Size(454, 147)
        Me.labPromote.TabIndex = 4
        Me.labPromote.Text = "Comments"
        '
        'fraDemote
        '
        Me.fraDemote.BackColor = System.Drawing.Color.Gray
        Me.fraDemote.BackgroundImage = CType(resources.GetObject("fraDemote.BackgroundImage"), System.Drawing.Image)
        Me.fraDemote.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraDemote.Controls.Add(Me.butNoDemote)
        Me.fraDemote.Controls.Add(Me.butDemoteOK)
        Me.fraDemote.Controls.Add(Me.labDemote)
        Me.fraDemote.Location = New System.Drawing.Point(1068, 72)
        Me.fraDemote.Name = "fraDemote"
        Me.fraDemote.Size = New System.Drawing.Size(553, 339)
        Me.fraDemote.TabIndex = 576
        Me.fraDemote.Visible = False
        '
        'butNoDemote
        '
        Me.butNoDemote.FlatAppearance.BorderSize = 0
        Me.butNoDemote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNoDemote.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNoDemote.Location = New System.Drawing.Point(416, 291)
        Me.butNoDemote.Name = "butNoDemote"
        Me.butNoDemote.Size = New System.Drawing.Size(101, 21)
        Me.butNoDemote.TabIndex = 109
        Me.butNoDemote.Text = "Cancel"
        Me.butNoDemote.UseVisualStyleBackColor = True
        '
        'butDemoteOK
        '
        Me.butDemoteOK.FlatAppearance.BorderSize = 0
        Me.butDemoteOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDemoteOK.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butDemoteOK.Location = New System.Drawing.Point(304, 292)
        Me.butDemoteOK.Name = "butDemoteOK"
        Me.butDemoteOK.Size = New System.Drawing.Size(101, 21)
        Me.butDemoteOK.TabIndex = 108
        Me.butDemoteOK.Text = "Demote"
        Me.butDemoteOK.UseVisualStyleBackColor = True
        '
        'labDemote
        '
        Me.labDemote.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.labDemote.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDemote.ForeColor = System.Drawing.Color.White
        Me.labDemote.Location = New System.Drawing.Point(40, 95)
        Me.labDemote.Name = "labDemote"
        Me.labDemote.Size = New System.Drawing.Size(462, 166)
        Me.labDemote.TabIndex = 4
        Me.labDemote.Text = "Comments"
        '
        'fraFire
        '
        Me.fraFire.BackColor = System.Drawing.Color.Gray
        Me.fraFire.BackgroundImage = CType(resources.GetObject("fraFire.BackgroundImage"), System.Drawing.Image)
        Me.fraFire.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraFire.Controls.Add(Me.butNoFire)
        Me.fraFire.Controls.Add(Me.butFireOK)
        Me.fraFire.Controls.Add(Me.labFire)
        Me.fraFire.Location = New System.Drawing.Point(1054, 89)
        Me.fraFire.Name = "fraFire"
        Me.fraFire.Size = New System.Drawing.Size(553, 339)
        Me.fraFire.TabIndex = 575
        Me.fraFire.Visible = False
        '
        'butNoFire
        '
        Me.butNoFire.FlatAppearance.BorderSize = 0
        Me.butNoFire.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNoFire.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNoFire.Location = New System.Drawing.Point(408, 291)
        Me.butNoFire.Name = "butNoFire"
        Me.butNoFire.Size = New System.Drawing.Size(101, 21)
        Me.butNoFire.TabIndex = 109
        Me.butNoFire.Text = "Cancel"
        Me.butNoFire.UseVisualStyleBackColor = True
        '
        'butFireOK
        '
        Me.butFireOK.FlatAppearance.BorderSize = 0
        Me.butFireOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFireOK.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butFireOK.Location = New System.Drawing.Point(290, 291)
        Me.butFireOK.Name = "butFireOK"
        Me.butFireOK.Size = New System.Drawing.Size(101, 21)
        Me.butFireOK.TabIndex = 108
        Me.butFireOK.Text = "Fire Coach"
        Me.butFireOK.UseVisualStyleBackColor = True
        '
        'labFire
        '
        Me.labFire.BackColor = System.Drawing.Color.FromArgb(CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer), CType(CType(53, Byte), Integer))
        Me.labFire.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFire.ForeColor = System.Drawing.Color.White
        Me.labFire.Location = New System.Drawing.Point(55, 90)
        Me.labFire.Name = "labFire"
        Me.labFire.Size = New System.Drawing.Size(468, 167)
        Me.labFire.TabIndex = 4
        Me.labFire.Text = "Comments"
        '
        'imgPlayerDev3
        '
        Me.imgPlayerDev3.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev3.BackgroundImage = CType(resources.GetObject("imgPlayerDev3.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev3.Location = New System.Drawing.Point(712, 546)
        Me.imgPlayerDev3.Name = "imgPlayerDev3"
        Me.imgPlayerDev3.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev3.TabIndex = 574
        Me.imgPlayerDev3.TabStop = False
        '
        'imgScouting3
        '
        Me.imgScouting3.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting3.BackgroundImage = CType(resources.GetObject("imgScouting3.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting3.Location = New System.Drawing.Point(712, 529)
        Me.imgScouting3.Name = "imgScouting3"
        Me.imgScouting3.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting3.TabIndex = 573
        Me.imgScouting3.TabStop = False
        '
        'imgRecruiting3
        '
        Me.imgRecruiting3.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting3.BackgroundImage = CType(resources.GetObject("imgRecruiting3.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting3.Location = New System.Drawing.Point(712, 513)
        Me.imgRecruiting3.Name = "imgRecruiting3"
        Me.imgRecruiting3.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting3.TabIndex = 572
        Me.imgRecruiting3.TabStop = False
        '
        'imgDefense3
        '
        Me.imgDefense3.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense3.BackgroundImage = CType(resources.GetObject("imgDefense3.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense3.Location = New System.Drawing.Point(712, 496)
        Me.imgDefense3.Name = "imgDefense3"
        Me.imgDefense3.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense3.TabIndex = 571
        Me.imgDefense3.TabStop = False
        '
        'imgOffense3
        '
        Me.imgOffense3.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense3.BackgroundImage = CType(resources.GetObject("imgOffense3.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense3.Location = New System.Drawing.Point(712, 479)
        Me.imgOffense3.Name = "imgOffense3"
        Me.imgOffense3.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense3.TabIndex = 570
        Me.imgOffense3.TabStop = False
        '
        'butFire3
        '
        Me.butFire3.BackColor = System.Drawing.Color.DimGray
        Me.butFire3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butFire3.FlatAppearance.BorderSize = 0
        Me.butFire3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFire3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFire3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFire3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFire3.ForeColor = System.Drawing.Color.White
        Me.butFire3.Location = New System.Drawing.Point(975, 495)
        Me.butFire3.Name = "butFire3"
        Me.butFire3.Size = New System.Drawing.Size(20, 20)
        Me.butFire3.TabIndex = 569
        Me.butFire3.Text = "x"
        Me.butFire3.UseVisualStyleBackColor = False
        '
        'butDemote3
        '
        Me.butDemote3.BackColor = System.Drawing.Color.DimGray
        Me.butDemote3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butDemote3.FlatAppearance.BorderSize = 0
        Me.butDemote3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butDemote3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butDemote3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDemote3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDemote3.ForeColor = System.Drawing.Color.White
        Me.butDemote3.Location = New System.Drawing.Point(881, 495)
        Me.butDemote3.Name = "butDemote3"
        Me.butDemote3.Size = New System.Drawing.Size(20, 20)
        Me.butDemote3.TabIndex = 568
        Me.butDemote3.Text = "D"
        Me.butDemote3.UseVisualStyleBackColor = False
        '
        'butPromote3
        '
        Me.butPromote3.BackColor = System.Drawing.Color.DimGray
        Me.butPromote3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPromote3.FlatAppearance.BorderSize = 0
        Me.butPromote3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPromote3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPromote3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPromote3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPromote3.ForeColor = System.Drawing.Color.White
        Me.butPromote3.Location = New System.Drawing.Point(829, 495)
        Me.butPromote3.Name = "butPromote3"
        Me.butPromote3.Size = New System.Drawing.Size(20, 20)
        Me.butPromote3.TabIndex = 567
        Me.butPromote3.Text = "P"
        Me.butPromote3.UseVisualStyleBackColor = False
        '
        'butNegotiate3
        '
        Me.butNegotiate3.BackColor = System.Drawing.Color.DimGray
        Me.butNegotiate3.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNegotiate3.FlatAppearance.BorderSize = 0
        Me.butNegotiate3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNegotiate3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNegotiate3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNegotiate3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNegotiate3.ForeColor = System.Drawing.Color.White
        Me.butNegotiate3.Location = New System.Drawing.Point(933, 495)
        Me.butNegotiate3.Name = "butNegotiate3"
        Me.butNegotiate3.Size = New System.Drawing.Size(20, 20)
        Me.butNegotiate3.TabIndex = 566
        Me.butNegotiate3.Text = "$"
        Me.butNegotiate3.UseVisualStyleBackColor = False
        '
        'labPlayerDev3
        '
        Me.labPlayerDev3.AutoSize = True
        Me.labPlayerDev3.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerDev3.Location = New System.Drawing.Point(789, 543)
        Me.labPlayerDev3.Name = "labPlayerDev3"
        Me.labPlayerDev3.Size = New System.Drawing.Size(19, 14)
        Me.labPlayerDev3.TabIndex = 565
        Me.labPlayerDev3.Text = "25"
        '
        'labScouting3
        '
        Me.labScouting3.AutoSize = True
        Me.labScouting3.BackColor = System.Drawing.Color.Transparent
        Me.labScouting3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScouting3.Location = New System.Drawing.Point(789, 527)
        Me.labScouting3.Name = "labScouting3"
        Me.labScouting3.Size = New System.Drawing.Size(19, 14)
        Me.labScouting3.TabIndex = 564
        Me.labScouting3.Text = "25"
        '
        'labRecruiting3
        '
        Me.labRecruiting3.AutoSize = True
        Me.labRecruiting3.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecruiting3.Location = New System.Drawing.Point(789, 510)
        Me.labRecruiting3.Name = "labRecruiting3"
        Me.labRecruiting3.Size = New System.Drawing.Size(19, 14)
        Me.labRecruiting3.TabIndex = 563
        Me.labRecruiting3.Text = "25"
        '
        'labDefense3
        '
        Me.labDefense3.AutoSize = True
        Me.labDefense3.BackColor = System.Drawing.Color.Transparent
        Me.labDefense3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDefense3.Location = New System.Drawing.Point(789, 493)
        Me.labDefense3.Name = "labDefense3"
        Me.labDefense3.Size = New System.Drawing.Size(19, 14)
        Me.labDefense3.TabIndex = 562
        Me.labDefense3.Text = "25"
        '
        'labTemper3
        '
        Me.labTemper3.AutoSize = True
        Me.labTemper3.BackColor = System.Drawing.Color.Transparent
        Me.labTemper3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemper3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTemper3.Location = New System.Drawing.Point(551, 543)
        Me.labTemper3.Name = "labTemper3"
        Me.labTemper3.Size = New System.Drawing.Size(53, 14)
        Me.labTemper3.TabIndex = 561
        Me.labTemper3.Text = "Average"
        '
        'labDiscipline3
        '
        Me.labDiscipline3.AutoSize = True
        Me.labDiscipline3.BackColor = System.Drawing.Color.Transparent
        Me.labDiscipline3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiscipline3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDiscipline3.Location = New System.Drawing.Point(551, 526)
        Me.labDiscipline3.Name = "labDiscipline3"
        Me.labDiscipline3.Size = New System.Drawing.Size(53, 14)
        Me.labDiscipline3.TabIndex = 560
        Me.labDiscipline3.Text = "Average"
        '
        'labAcademics3
        '
        Me.labAcademics3.AutoSize = True
        Me.labAcademics3.BackColor = System.Drawing.Color.Transparent
        Me.labAcademics3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcademics3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAcademics3.Location = New System.Drawing.Point(551, 509)
        Me.labAcademics3.Name = "labAcademics3"
        Me.labAcademics3.Size = New System.Drawing.Size(53, 14)
        Me.labAcademics3.TabIndex = 559
        Me.labAcademics3.Text = "Average"
        '
        'labAmbition3
        '
        Me.labAmbition3.AutoSize = True
        Me.labAmbition3.BackColor = System.Drawing.Color.Transparent
        Me.labAmbition3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmbition3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAmbition3.Location = New System.Drawing.Point(551, 493)
        Me.labAmbition3.Name = "labAmbition3"
        Me.labAmbition3.Size = New System.Drawing.Size(53, 14)
        Me.labAmbition3.TabIndex = 558
        Me.labAmbition3.Text = "Average"
        '
        'labContractYears3
        '
        Me.labContractYears3.AutoSize = True
        Me.labContractYears3.BackColor = System.Drawing.Color.Transparent
        Me.labContractYears3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContractYears3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContractYears3.Location = New System.Drawing.Point(339, 523)
        Me.labContractYears3.Name = "labContractYears3"
        Me.labContractYears3.Size = New System.Drawing.Size(34, 14)
        Me.labContractYears3.TabIndex = 557
        Me.labContractYears3.Text = "5 yrs"
        '
        'labCareerEarnings3
        '
        Me.labCareerEarnings3.AutoSize = True
        Me.labCareerEarnings3.BackColor = System.Drawing.Color.Transparent
        Me.labCareerEarnings3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCareerEarnings3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCareerEarnings3.Location = New System.Drawing.Point(372, 543)
        Me.labCareerEarnings3.Name = "labCareerEarnings3"
        Me.labCareerEarnings3.Size = New System.Drawing.Size(19, 14)
        Me.labCareerEarnings3.TabIndex = 556
        Me.labCareerEarnings3.Text = "25"
        '
        'labContract3
        '
        Me.labContract3.AutoSize = True
        Me.labContract3.BackColor = System.Drawing.Color.Transparent
        Me.labContract3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContract3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContract3.Location = New System.Drawing.Point(363, 503)
        Me.labContract3.Name = "labContract3"
        Me.labContract3.Size = New System.Drawing.Size(34, 14)
        Me.labContract3.TabIndex = 555
        Me.labContract3.Text = "5 yrs"
        '
        'labCoachExperience3
        '
        Me.labCoachExperience3.AutoSize = True
        Me.labCoachExperience3.BackColor = System.Drawing.Color.Transparent
        Me.labCoachExperience3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachExperience3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachExperience3.Location = New System.Drawing.Point(148, 543)
        Me.labCoachExperience3.Name = "labCoachExperience3"
        Me.labCoachExperience3.Size = New System.Drawing.Size(34, 14)
        Me.labCoachExperience3.TabIndex = 554
        Me.labCoachExperience3.Text = "5 yrs"
        '
        'labOffense3
        '
        Me.labOffense3.AutoSize = True
        Me.labOffense3.BackColor = System.Drawing.Color.Transparent
        Me.labOffense3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labOffense3.Location = New System.Drawing.Point(789, 477)
        Me.labOffense3.Name = "labOffense3"
        Me.labOffense3.Size = New System.Drawing.Size(19, 14)
        Me.labOffense3.TabIndex = 553
        Me.labOffense3.Text = "25"
        '
        'labReputation3
        '
        Me.labReputation3.AutoSize = True
        Me.labReputation3.BackColor = System.Drawing.Color.Transparent
        Me.labReputation3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReputation3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labReputation3.Location = New System.Drawing.Point(551, 476)
        Me.labReputation3.Name = "labReputation3"
        Me.labReputation3.Size = New System.Drawing.Size(53, 14)
        Me.labReputation3.TabIndex = 552
        Me.labReputation3.Text = "Average"
        '
        'labCoachAge3
        '
        Me.labCoachAge3.AutoSize = True
        Me.labCoachAge3.BackColor = System.Drawing.Color.Transparent
        Me.labCoachAge3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachAge3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachAge3.Location = New System.Drawing.Point(109, 523)
        Me.labCoachAge3.Name = "labCoachAge3"
        Me.labCoachAge3.Size = New System.Drawing.Size(19, 14)
        Me.labCoachAge3.TabIndex = 551
        Me.labCoachAge3.Text = "25"
        '
        'labCoachName3
        '
        Me.labCoachName3.AutoSize = True
        Me.labCoachName3.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachName3.Location = New System.Drawing.Point(120, 503)
        Me.labCoachName3.Name = "labCoachName3"
        Me.labCoachName3.Size = New System.Drawing.Size(75, 14)
        Me.labCoachName3.TabIndex = 550
        Me.labCoachName3.Text = "Player Name"
        '
        'imgCoach3
        '
        Me.imgCoach3.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach3.Location = New System.Drawing.Point(9, 478)
        Me.imgCoach3.Name = "imgCoach3"
        Me.imgCoach3.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach3.TabIndex = 549
        Me.imgCoach3.TabStop = False
        '
        'imgPlayerDev2
        '
        Me.imgPlayerDev2.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev2.BackgroundImage = CType(resources.GetObject("imgPlayerDev2.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev2.Location = New System.Drawing.Point(712, 453)
        Me.imgPlayerDev2.Name = "imgPlayerDev2"
        Me.imgPlayerDev2.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev2.TabIndex = 548
        Me.imgPlayerDev2.TabStop = False
        '
        'imgScouting2
        '
        Me.imgScouting2.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting2.BackgroundImage = CType(resources.GetObject("imgScouting2.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting2.Location = New System.Drawing.Point(712, 436)
        Me.imgScouting2.Name = "imgScouting2"
        Me.imgScouting2.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting2.TabIndex = 547
        Me.imgScouting2.TabStop = False
        '
        'imgRecruiting2
        '
        Me.imgRecruiting2.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting2.BackgroundImage = CType(resources.GetObject("imgRecruiting2.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting2.Location = New System.Drawing.Point(712, 420)
        Me.imgRecruiting2.Name = "imgRecruiting2"
        Me.imgRecruiting2.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting2.TabIndex = 546
        Me.imgRecruiting2.TabStop = False
        '
        'imgDefense2
        '
        Me.imgDefense2.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense2.BackgroundImage = CType(resources.GetObject("imgDefense2.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense2.Location = New System.Drawing.Point(712, 403)
        Me.imgDefense2.Name = "imgDefense2"
        Me.imgDefense2.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense2.TabIndex = 545
        Me.imgDefense2.TabStop = False
        '
        'imgOffense2
        '
        Me.imgOffense2.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense2.BackgroundImage = CType(resources.GetObject("imgOffense2.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense2.Location = New System.Drawing.Point(712, 385)
        Me.imgOffense2.Name = "imgOffense2"
        Me.imgOffense2.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense2.TabIndex = 544
        Me.imgOffense2.TabStop = False
        '
        'butFire2
        '
        Me.butFire2.BackColor = System.Drawing.Color.DimGray
        Me.butFire2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butFire2.FlatAppearance.BorderSize = 0
        Me.butFire2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFire2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFire2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFire2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFire2.ForeColor = System.Drawing.Color.White
        Me.butFire2.Location = New System.Drawing.Point(975, 400)
        Me.butFire2.Name = "butFire2"
        Me.butFire2.Size = New System.Drawing.Size(20, 20)
        Me.butFire2.TabIndex = 543
        Me.butFire2.Text = "x"
        Me.butFire2.UseVisualStyleBackColor = False
        '
        'butDemote2
        '
        Me.butDemote2.BackColor = System.Drawing.Color.DimGray
        Me.butDemote2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butDemote2.FlatAppearance.BorderSize = 0
        Me.butDemote2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butDemote2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butDemote2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDemote2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDemote2.ForeColor = System.Drawing.Color.White
        Me.butDemote2.Location = New System.Drawing.Point(881, 400)
        Me.butDemote2.Name = "butDemote2"
        Me.butDemote2.Size = New System.Drawing.Size(20, 20)
        Me.butDemote2.TabIndex = 542
        Me.butDemote2.Text = "D"
        Me.butDemote2.UseVisualStyleBackColor = False
        '
        'butPromote2
        '
        Me.butPromote2.BackColor = System.Drawing.Color.DimGray
        Me.butPromote2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPromote2.FlatAppearance.BorderSize = 0
        Me.butPromote2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPromote2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPromote2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPromote2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPromote2.ForeColor = System.Drawing.Color.White
        Me.butPromote2.Location = New System.Drawing.Point(829, 400)
        Me.butPromote2.Name = "butPromote2"
        Me.butPromote2.Size = New System.Drawing.Size(20, 20)
        Me.butPromote2.TabIndex = 541
        Me.butPromote2.Text = "P"
        Me.butPromote2.UseVisualStyleBackColor = False
        '
        'labPlayerDev2
        '
        Me.labPlayerDev2.AutoSize = True
        Me.labPlayerDev2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerDev2.Location = New System.Drawing.Point(789, 450)
        Me.labPlayerDev2.Name = "labPlayerDev2"
        Me.labPlayerDev2.Size = New System.Drawing.Size(19, 14)
        Me.labPlayerDev2.TabIndex = 539
        Me.labPlayerDev2.Text = "25"
        '
        'butNegotiate2
        '
        Me.butNegotiate2.BackColor = System.Drawing.Color.DimGray
        Me.butNegotiate2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNegotiate2.FlatAppearance.BorderSize = 0
        Me.butNegotiate2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNegotiate2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNegotiate2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNegotiate2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNegotiate2.ForeColor = System.Drawing.Color.White
        Me.butNegotiate2.Location = New System.Drawing.Point(933, 400)
        Me.butNegotiate2.Name = "butNegotiate2"
        Me.butNegotiate2.Size = New System.Drawing.Size(20, 20)
        Me.butNegotiate2.TabIndex = 540
        Me.butNegotiate2.Text = "$"
        Me.butNegotiate2.UseVisualStyleBackColor = False
        '
        'labScouting2
        '
        Me.labScouting2.AutoSize = True
        Me.labScouting2.BackColor = System.Drawing.Color.Transparent
        Me.labScouting2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScouting2.Location = New System.Drawing.Point(789, 434)
        Me.labScouting2.Name = "labScouting2"
        Me.labScouting2.Size = New System.Drawing.Size(19, 14)
        Me.labScouting2.TabIndex = 538
        Me.labScouting2.Text = "25"
        '
        'labRecruiting2
        '
        Me.labRecruiting2.AutoSize = True
        Me.labRecruiting2.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecruiting2.Location = New System.Drawing.Point(789, 417)
        Me.labRecruiting2.Name = "labRecruiting2"
        Me.labRecruiting2.Size = New System.Drawing.Size(19, 14)
        Me.labRecruiting2.TabIndex = 537
        Me.labRecruiting2.Text = "25"
        '
        'labDefense2
        '
        Me.labDefense2.AutoSize = True
        Me.labDefense2.BackColor = System.Drawing.Color.Transparent
        Me.labDefense2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDefense2.Location = New System.Drawing.Point(789, 400)
        Me.labDefense2.Name = "labDefense2"
        Me.labDefense2.Size = New System.Drawing.Size(19, 14)
        Me.labDefense2.TabIndex = 536
        Me.labDefense2.Text = "25"
        '
        'labTemper2
        '
        Me.labTemper2.AutoSize = True
        Me.labTemper2.BackColor = System.Drawing.Color.Transparent
        Me.labTemper2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemper2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTemper2.Location = New System.Drawing.Point(551, 450)
        Me.labTemper2.Name = "labTemper2"
        Me.labTemper2.Size = New System.Drawing.Size(53, 14)
        Me.labTemper2.TabIndex = 535
        Me.labTemper2.Text = "Average"
        '
        'labDiscipline2
        '
        Me.labDiscipline2.AutoSize = True
        Me.labDiscipline2.BackColor = System.Drawing.Color.Transparent
        Me.labDiscipline2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiscipline2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDiscipline2.Location = New System.Drawing.Point(551, 433)
        Me.labDiscipline2.Name = "labDiscipline2"
        Me.labDiscipline2.Size = New System.Drawing.Size(53, 14)
        Me.labDiscipline2.TabIndex = 534
        Me.labDiscipline2.Text = "Average"
        '
        'labAcademics2
        '
        Me.labAcademics2.AutoSize = True
        Me.labAcademics2.BackColor = System.Drawing.Color.Transparent
        Me.labAcademics2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcademics2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAcademics2.Location = New System.Drawing.Point(551, 416)
        Me.labAcademics2.Name = "labAcademics2"
        Me.labAcademics2.Size = New System.Drawing.Size(53, 14)
        Me.labAcademics2.TabIndex = 533
        Me.labAcademics2.Text = "Average"
        '
        'labAmbition2
        '
        Me.labAmbition2.AutoSize = True
        Me.labAmbition2.BackColor = System.Drawing.Color.Transparent
        Me.labAmbition2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmbition2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAmbition2.Location = New System.Drawing.Point(551, 400)
        Me.labAmbition2.Name = "labAmbition2"
        Me.labAmbition2.Size = New System.Drawing.Size(53, 14)
        Me.labAmbition2.TabIndex = 532
        Me.labAmbition2.Text = "Average"
        '
        'labContractYears2
        '
        Me.labContractYears2.AutoSize = True
        Me.labContractYears2.BackColor = System.Drawing.Color.Transparent
        Me.labContractYears2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContractYears2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContractYears2.Location = New System.Drawing.Point(339, 430)
        Me.labContractYears2.Name = "labContractYears2"
        Me.labContractYears2.Size = New System.Drawing.Size(34, 14)
        Me.labContractYears2.TabIndex = 531
        Me.labContractYears2.Text = "5 yrs"
        '
        'labCareerEarnings2
        '
        Me.labCareerEarnings2.AutoSize = True
        Me.labCareerEarnings2.BackColor = System.Drawing.Color.Transparent
        Me.labCareerEarnings2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCareerEarnings2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCareerEarnings2.Location = New System.Drawing.Point(372, 450)
        Me.labCareerEarnings2.Name = "labCareerEarnings2"
        Me.labCareerEarnings2.Size = New System.Drawing.Size(19, 14)
        Me.labCareerEarnings2.TabIndex = 530
        Me.labCareerEarnings2.Text = "25"
        '
        'labContract2
        '
        Me.labContract2.AutoSize = True
        Me.labContract2.BackColor = System.Drawing.Color.Transparent
        Me.labContract2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContract2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContract2.Location = New System.Drawing.Point(362, 410)
        Me.labContract2.Name = "labContract2"
        Me.labContract2.Size = New System.Drawing.Size(34, 14)
        Me.labContract2.TabIndex = 529
        Me.labContract2.Text = "5 yrs"
        '
        'labCoachExperience2
        '
        Me.labCoachExperience2.AutoSize = True
        Me.labCoachExperience2.BackColor = System.Drawing.Color.Transparent
        Me.labCoachExperience2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachExperience2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachExperience2.Location = New System.Drawing.Point(148, 450)
        Me.labCoachExperience2.Name = "labCoachExperience2"
        Me.labCoachExperience2.Size = New System.Drawing.Size(34, 14)
        Me.labCoachExperience2.TabIndex = 528
        Me.labCoachExperience2.Text = "5 yrs"
        '
        'labOffense2
        '
        Me.labOffense2.AutoSize = True
        Me.labOffense2.BackColor = System.Drawing.Color.Transparent
        Me.labOffense2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labOffense2.Location = New System.Drawing.Point(789, 384)
        Me.labOffense2.Name = "labOffense2"
        Me.labOffense2.Size = New System.Drawing.Size(19, 14)
        Me.labOffense2.TabIndex = 527
        Me.labOffense2.Text = "25"
        '
        'labReputation2
        '
        Me.labReputation2.AutoSize = True
        Me.labReputation2.BackColor = System.Drawing.Color.Transparent
        Me.labReputation2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReputation2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labReputation2.Location = New System.Drawing.Point(551, 383)
        Me.labReputation2.Name = "labReputation2"
        Me.labReputation2.Size = New System.Drawing.Size(53, 14)
        Me.labReputation2.TabIndex = 526
        Me.labReputation2.Text = "Average"
        '
        'labCoachAge2
        '
        Me.labCoachAge2.AutoSize = True
        Me.labCoachAge2.BackColor = System.Drawing.Color.Transparent
        Me.labCoachAge2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachAge2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachAge2.Location = New System.Drawing.Point(109, 430)
        Me.labCoachAge2.Name = "labCoachAge2"
        Me.labCoachAge2.Size = New System.Drawing.Size(19, 14)
        Me.labCoachAge2.TabIndex = 525
        Me.labCoachAge2.Text = "25"
        '
        'labCoachName2
        '
        Me.labCoachName2.AutoSize = True
        Me.labCoachName2.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachName2.Location = New System.Drawing.Point(120, 410)
        Me.labCoachName2.Name = "labCoachName2"
        Me.labCoachName2.Size = New System.Drawing.Size(75, 14)
        Me.labCoachName2.TabIndex = 524
        Me.labCoachName2.Text = "Player Name"
        '
        'imgCoach2
        '
        Me.imgCoach2.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach2.Location = New System.Drawing.Point(9, 387)
        Me.imgCoach2.Name = "imgCoach2"
        Me.imgCoach2.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach2.TabIndex = 523
        Me.imgCoach2.TabStop = False
        '
        'imgPlayerDev1
        '
        Me.imgPlayerDev1.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev1.BackgroundImage = CType(resources.GetObject("imgPlayerDev1.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev1.Location = New System.Drawing.Point(712, 359)
        Me.imgPlayerDev1.Name = "imgPlayerDev1"
        Me.imgPlayerDev1.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev1.TabIndex = 522
        Me.imgPlayerDev1.TabStop = False
        '
        'imgScouting1
        '
        Me.imgScouting1.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting1.BackgroundImage = CType(resources.GetObject("imgScouting1.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting1.Location = New System.Drawing.Point(712, 342)
        Me.imgScouting1.Name = "imgScouting1"
        Me.imgScouting1.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting1.TabIndex = 521
        Me.imgScouting1.TabStop = False
        '
        'imgRecruiting1
        '
        Me.imgRecruiting1.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting1.BackgroundImage = CType(resources.GetObject("imgRecruiting1.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting1.Location = New System.Drawing.Point(712, 326)
        Me.imgRecruiting1.Name = "imgRecruiting1"
        Me.imgRecruiting1.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting1.TabIndex = 520
        Me.imgRecruiting1.TabStop = False
        '
        'imgDefense1
        '
        Me.imgDefense1.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense1.BackgroundImage = CType(resources.GetObject("imgDefense1.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense1.Location = New System.Drawing.Point(712, 309)
        Me.imgDefense1.Name = "imgDefense1"
        Me.imgDefense1.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense1.TabIndex = 519
        Me.imgDefense1.TabStop = False
        '
        'imgOffense1
        '
        Me.imgOffense1.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense1.BackgroundImage = CType(resources.GetObject("imgOffense1.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense1.Location = New System.Drawing.Point(712, 292)
        Me.imgOffense1.Name = "imgOffense1"
        Me.imgOffense1.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense1.TabIndex = 518
        Me.imgOffense1.TabStop = False
        '
        'butFire1
        '
        Me.butFire1.BackColor = System.Drawing.Color.DimGray
        Me.butFire1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butFire1.FlatAppearance.BorderSize = 0
        Me.butFire1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFire1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFire1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFire1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFire1.ForeColor = System.Drawing.Color.White
        Me.butFire1.Location = New System.Drawing.Point(975, 309)
        Me.butFire1.Name = "butFire1"
        Me.butFire1.Size = New System.Drawing.Size(20, 20)
        Me.butFire1.TabIndex = 517
        Me.butFire1.Text = "x"
        Me.butFire1.UseVisualStyleBackColor = False
        '
        'butDemote1
        '
        Me.butDemote1.BackColor = System.Drawing.Color.DimGray
        Me.butDemote1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butDemote1.FlatAppearance.BorderSize = 0
        Me.butDemote1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butDemote1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butDemote1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDemote1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDemote1.ForeColor = System.Drawing.Color.White
        Me.butDemote1.Location = New System.Drawing.Point(881, 309)
        Me.butDemote1.Name = "butDemote1"
        Me.butDemote1.Size = New System.Drawing.Size(20, 20)
        Me.butDemote1.TabIndex = 516
        Me.butDemote1.Text = "D"
        Me.butDemote1.UseVisualStyleBackColor = False
        '
        'butPromote1
        '
        Me.butPromote1.BackColor = System.Drawing.Color.DimGray
        Me.butPromote1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPromote1.FlatAppearance.BorderSize = 0
        Me.butPromote1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPromote1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPromote1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPromote1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPromote1.ForeColor = System.Drawing.Color.White
        Me.butPromote1.Location = New System.Drawing.Point(829, 309)
        Me.butPromote1.Name = "butPromote1"
        Me.butPromote1.Size = New System.Drawing.Size(20, 20)
        Me.butPromote1.TabIndex = 515
        Me.butPromote1.Text = "P"
        Me.butPromote1.UseVisualStyleBackColor = False
        '
        'butNegotiate1
        '
        Me.butNegotiate1.BackColor = System.Drawing.Color.DimGray
        Me.butNegotiate1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNegotiate1.FlatAppearance.BorderSize = 0
        Me.butNegotiate1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNegotiate1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNegotiate1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNegotiate1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNegotiate1.ForeColor = System.Drawing.Color.White
        Me.butNegotiate1.Location = New System.Drawing.Point(933, 309)
        Me.butNegotiate1.Name = "butNegotiate1"
        Me.butNegotiate1.Size = New System.Drawing.Size(20, 20)
        Me.butNegotiate1.TabIndex = 514
        Me.butNegotiate1.Text = "$"
        Me.butNegotiate1.UseVisualStyleBackColor = False
        '
        'labPlayerDev1
        '
        Me.labPlayerDev1.AutoSize = True
        Me.labPlayerDev1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerDev1.Location = New System.Drawing.Point(789, 356)
        Me.labPlayerDev1.Name = "labPlayerDev1"
        Me.labPlayerDev1.Size = New System.Drawing.Size(19, 14)
        Me.labPlayerDev1.TabIndex = 513
        Me.labPlayerDev1.Text = "25"
        '
        'labScouting1
        '
        Me.labScouting1.AutoSize = True
        Me.labScouting1.BackColor = System.Drawing.Color.Transparent
        Me.labScouting1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScouting1.Location = New System.Drawing.Point(789, 340)
        Me.labScouting1.Name = "labScouting1"
        Me.labScouting1.Size = New System.Drawing.Size(19, 14)
        Me.labScouting1.TabIndex = 512
        Me.labScouting1.Text = "25"
        '
        'labRecruiting1
        '
        Me.labRecruiting1.AutoSize = True
        Me.labRecruiting1.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecruiting1.Location = New System.Drawing.Point(789, 323)
        Me.labRecruiting1.Name = "labRecruiting1"
        Me.labRecruiting1.Size = New System.Drawing.Size(19, 14)
        Me.labRecruiting1.TabIndex = 511
        Me.labRecruiting1.Text = "25"
        '
        'labDefense1
        '
        Me.labDefense1.AutoSize = True
        Me.labDefense1.BackColor = System.Drawing.Color.Transparent
        Me.labDefense1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDefense1.Location = New System.Drawing.Point(789, 306)
        Me.labDefense1.Name = "labDefense1"
        Me.labDefense1.Size = New System.Drawing.Size(19, 14)
        Me.labDefense1.TabIndex = 510
        Me.labDefense1.Text = "25"
        '
        'labTemper1
        '
        Me.labTemper1.AutoSize = True
        Me.labTemper1.BackColor = System.Drawing.Color.Transparent
        Me.labTemper1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemper1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTemper1.Location = New System.Drawing.Point(551, 356)
        Me.labTemper1.Name = "labTemper1"
        Me.labTemper1.Size = New System.Drawing.Size(53, 14)
        Me.labTemper1.TabIndex = 509
        Me.labTemper1.Text = "Average"
        '
        'labDiscipline1
        '
        Me.labDiscipline1.AutoSize = True
        Me.labDiscipline1.BackColor = System.Drawing.Color.Transparent
        Me.labDiscipline1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiscipline1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDiscipline1.Location = New System.Drawing.Point(551, 339)
        Me.labDiscipline1.Name = "labDiscipline1"
        Me.labDiscipline1.Size = New System.Drawing.Size(53, 14)
        Me.labDiscipline1.TabIndex = 508
        Me.labDiscipline1.Text = "Average"
        '
        'labAcademics1
        '
        Me.labAcademics1.AutoSize = True
        Me.labAcademics1.BackColor = System.Drawing.Color.Transparent
        Me.labAcademics1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcademics1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAcademics1.Location = New System.Drawing.Point(551, 322)
        Me.labAcademics1.Name = "labAcademics1"
        Me.labAcademics1.Size = New System.Drawing.Size(53, 14)
        Me.labAcademics1.TabIndex = 507
        Me.labAcademics1.Text = "Average"
        '
        'labAmbition1
        '
        Me.labAmbition1.AutoSize = True
        Me.labAmbition1.BackColor = System.Drawing.Color.Transparent
        Me.labAmbition1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmbition1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAmbition1.Location = New System.Drawing.Point(551, 306)
        Me.labAmbition1.Name = "labAmbition1"
        Me.labAmbition1.Size = New System.Drawing.Size(53, 14)
        Me.labAmbition1.TabIndex = 506
        Me.labAmbition1.Text = "Average"
        '
        'labContractYears1
        '
        Me.labContractYears1.AutoSize = True
        Me.labContractYears1.BackColor = System.Drawing.Color.Transparent
        Me.labContractYears1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContractYears1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContractYears1.Location = New System.Drawing.Point(339, 337)
        Me.labContractYears1.Name = "labContractYears1"
        Me.labContractYears1.Size = New System.Drawing.Size(34, 14)
        Me.labContractYears1.TabIndex = 505
        Me.labContractYears1.Text = "5 yrs"
        '
        'labCareerEarnings1
        '
        Me.labCareerEarnings1.AutoSize = True
        Me.labCareerEarnings1.BackColor = System.Drawing.Color.Transparent
        Me.labCareerEarnings1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCareerEarnings1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCareerEarnings1.Location = New System.Drawing.Point(372, 356)
        Me.labCareerEarnings1.Name = "labCareerEarnings1"
        Me.labCareerEarnings1.Size = New System.Drawing.Size(19, 14)
        Me.labCareerEarnings1.TabIndex = 504
        Me.labCareerEarnings1.Text = "25"
        '
        'labContract1
        '
        Me.labContract1.AutoSize = True
        Me.labContract1.BackColor = System.Drawing.Color.Transparent
        Me.labContract1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContract1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContract1.Location = New System.Drawing.Point(362, 317)
        Me.labContract1.Name = "labContract1"
        Me.labContract1.Size = New System.Drawing.Size(34, 14)
        Me.labContract1.TabIndex = 503
        Me.labContract1.Text = "5 yrs"
        '
        'labCoachExperience1
        '
        Me.labCoachExperience1.AutoSize = True
        Me.labCoachExperience1.BackColor = System.Drawing.Color.Transparent
        Me.labCoachExperience1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachExperience1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachExperience1.Location = New System.Drawing.Point(147, 356)
        Me.labCoachExperience1.Name = "labCoachExperience1"
        Me.labCoachExperience1.Size = New System.Drawing.Size(34, 14)
        Me.labCoachExperience1.TabIndex = 502
        Me.labCoachExperience1.Text = "5 yrs"
        '
        'labOffense1
        '
        Me.labOffense1.AutoSize = True
        Me.labOffense1.BackColor = System.Drawing.Color.Transparent
        Me.labOffense1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labOffense1.Location = New System.Drawing.Point(789, 290)
        Me.labOffense1.Name = "labOffense1"
        Me.labOffense1.Size = New System.Drawing.Size(19, 14)
        Me.labOffense1.TabIndex = 501
        Me.labOffense1.Text = "25"
        '
        'labReputation1
        '
        Me.labReputation1.AutoSize = True
        Me.labReputation1.BackColor = System.Drawing.Color.Transparent
        Me.labReputation1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReputation1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labReputation1.Location = New System.Drawing.Point(551, 289)
        Me.labReputation1.Name = "labReputation1"
        Me.labReputation1.Size = New System.Drawing.Size(53, 14)
        Me.labReputation1.TabIndex = 500
        Me.labReputation1.Text = "Average"
        '
        'labCoachAge1
        '
        Me.labCoachAge1.AutoSize = True
        Me.labCoachAge1.BackColor = System.Drawing.Color.Transparent
        Me.labCoachAge1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachAge1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachAge1.Location = New System.Drawing.Point(109, 337)
        Me.labCoachAge1.Name = "labCoachAge1"
        Me.labCoachAge1.Size = New System.Drawing.Size(19, 14)
        Me.labCoachAge1.TabIndex = 499
        Me.labCoachAge1.Text = "25"
        '
        'labCoachName1
        '
        Me.labCoachName1.AutoSize = True
        Me.labCoachName1.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachName1.Location = New System.Drawing.Point(120, 317)
        Me.labCoachName1.Name = "labCoachName1"
        Me.labCoachName1.Size = New System.Drawing.Size(75, 14)
        Me.labCoachName1.TabIndex = 498
        Me.labCoachName1.Text = "Player Name"
        '
        'imgCoach1
        '
        Me.imgCoach1.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach1.Location = New System.Drawing.Point(9, 294)
        Me.imgCoach1.Name = "imgCoach1"
        Me.imgCoach1.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach1.TabIndex = 497
        Me.imgCoach1.TabStop = False
        '
        'imgPlayerDev0
        '
        Me.imgPlayerDev0.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev0.BackgroundImage = CType(resources.GetObject("imgPlayerDev0.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev0.Location = New System.Drawing.Point(712, 267)
        Me.imgPlayerDev0.Name = "imgPlayerDev0"
        Me.imgPlayerDev0.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev0.TabIndex = 496
        Me.imgPlayerDev0.TabStop = False
        '
        'imgScouting0
        '
        Me.imgScouting0.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting0.BackgroundImage = CType(resources.GetObject("imgScouting0.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting0.Location = New System.Drawing.Point(712, 249)
        Me.imgScouting0.Name = "imgScouting0"
        Me.imgScouting0.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting0.TabIndex = 495
        Me.imgScouting0.TabStop = False
        '
        'imgRecruiting0
        '
        Me.imgRecruiting0.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting0.BackgroundImage = CType(resources.GetObject("imgRecruiting0.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting0.Location = New System.Drawing.Point(712, 233)
        Me.imgRecruiting0.Name = "imgRecruiting0"
        Me.imgRecruiting0.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting0.TabIndex = 494
        Me.imgRecruiting0.TabStop = False
        '
        'imgDefense0
        '
        Me.imgDefense0.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense0.BackgroundImage = CType(resources.GetObject("imgDefense0.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense0.Location = New System.Drawing.Point(712, 216)
        Me.imgDefense0.Name = "imgDefense0"
        Me.imgDefense0.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense0.TabIndex = 493
        Me.imgDefense0.TabStop = False
        '
        'imgOffense0
        '
        Me.imgOffense0.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense0.BackgroundImage = CType(resources.GetObject("imgOffense0.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense0.Location = New System.Drawing.Point(712, 199)
        Me.imgOffense0.Name = "imgOffense0"
        Me.imgOffense0.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense0.TabIndex = 492
        Me.imgOffense0.TabStop = False
        '
        'butFire0
        '
        Me.butFire0.BackColor = System.Drawing.Color.DimGray
        Me.butFire0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butFire0.FlatAppearance.BorderSize = 0
        Me.butFire0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butFire0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butFire0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butFire0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butFire0.ForeColor = System.Drawing.Color.White
        Me.butFire0.Location = New System.Drawing.Point(975, 215)
        Me.butFire0.Name = "butFire0"
        Me.butFire0.Size = New System.Drawing.Size(20, 20)
        Me.butFire0.TabIndex = 491
        Me.butFire0.Text = "x"
        Me.butFire0.UseVisualStyleBackColor = False
        '
        'butDemote0
        '
        Me.butDemote0.BackColor = System.Drawing.Color.DimGray
        Me.butDemote0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butDemote0.FlatAppearance.BorderSize = 0
        Me.butDemote0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butDemote0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butDemote0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDemote0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDemote0.ForeColor = System.Drawing.Color.White
        Me.butDemote0.Location = New System.Drawing.Point(881, 215)
        Me.butDemote0.Name = "butDemote0"
        Me.butDemote0.Size = New System.Drawing.Size(20, 20)
        Me.butDemote0.TabIndex = 490
        Me.butDemote0.Text = "D"
        Me.butDemote0.UseVisualStyleBackColor = False
        '
        'butPromote0
        '
        Me.butPromote0.BackColor = System.Drawing.Color.DimGray
        Me.butPromote0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPromote0.FlatAppearance.BorderSize = 0
        Me.butPromote0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butPromote0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butPromote0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butPromote0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPromote0.ForeColor = System.Drawing.Color.White
        Me.butPromote0.Location = New System.Drawing.Point(829, 215)
        Me.butPromote0.Name = "butPromote0"
        Me.butPromote0.Size = New System.Drawing.Size(20, 20)
        Me.butPromote0.TabIndex = 489
        Me.butPromote0.Text = "P"
        Me.butPromote0.UseVisualStyleBackColor = False
        '
        'butNegotiate0
        '
        Me.butNegotiate0.BackColor = System.Drawing.Color.DimGray
        Me.butNegotiate0.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNegotiate0.FlatAppearance.BorderSize = 0
        Me.butNegotiate0.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butNegotiate0.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNegotiate0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNegotiate0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNegotiate0.ForeColor = System.Drawing.Color.White
        Me.butNegotiate0.Location = New System.Drawing.Point(933, 215)
        Me.butNegotiate0.Name = "butNegotiate0"
        Me.butNegotiate0.Size = New System.Drawing.Size(20, 20)
        Me.butNegotiate0.TabIndex = 488
        Me.butNegotiate0.Text = "$"
        Me.butNegotiate0.UseVisualStyleBackColor = False
        '
        'labPlayerDev0
        '
        Me.labPlayerDev0.AutoSize = True
        Me.labPlayerDev0.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerDev0.Location = New System.Drawing.Point(789, 265)
        Me.labPlayerDev0.Name = "labPlayerDev0"
        Me.labPlayerDev0.Size = New System.Drawing.Size(19, 14)
        Me.labPlayerDev0.TabIndex = 487
        Me.labPlayerDev0.Text = "25"
        '
        'labScouting0
        '
        Me.labScouting0.AutoSize = True
        Me.labScouting0.BackColor = System.Drawing.Color.Transparent
        Me.labScouting0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScouting0.Location = New System.Drawing.Point(789, 247)
        Me.labScouting0.Name = "labScouting0"
        Me.labScouting0.Size = New System.Drawing.Size(19, 14)
        Me.labScouting0.TabIndex = 486
        Me.labScouting0.Text = "25"
        '
        'labRecruiting0
        '
        Me.labRecruiting0.AutoSize = True
        Me.labRecruiting0.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecruiting0.Location = New System.Drawing.Point(789, 231)
        Me.labRecruiting0.Name = "labRecruiting0"
        Me.labRecruiting0.Size = New System.Drawing.Size(19, 14)
        Me.labRecruiting0.TabIndex = 485
        Me.labRecruiting0.Text = "25"
        '
        'labDefense0
        '
        Me.labDefense0.AutoSize = True
        Me.labDefense0.BackColor = System.Drawing.Color.Transparent
        Me.labDefense0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDefense0.Location = New System.Drawing.Point(789, 214)
        Me.labDefense0.Name = "labDefense0"
        Me.labDefense0.Size = New System.Drawing.Size(19, 14)
        Me.labDefense0.TabIndex = 484
        Me.labDefense0.Text = "25"
        '
        'labTemper0
        '
        Me.labTemper0.AutoSize = True
        Me.labTemper0.BackColor = System.Drawing.Color.Transparent
        Me.labTemper0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemper0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTemper0.Location = New System.Drawing.Point(551, 264)
        Me.labTemper0.Name = "labTemper0"
        Me.labTemper0.Size = New System.Drawing.Size(53, 14)
        Me.labTemper0.TabIndex = 483
        Me.labTemper0.Text = "Average"
        '
        'labDiscipline0
        '
        Me.labDiscipline0.AutoSize = True
        Me.labDiscipline0.BackColor = System.Drawing.Color.Transparent
        Me.labDiscipline0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiscipline0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDiscipline0.Location = New System.Drawing.Point(551, 247)
        Me.labDiscipline0.Name = "labDiscipline0"
        Me.labDiscipline0.Size = New System.Drawing.Size(53, 14)
        Me.labDiscipline0.TabIndex = 482
        Me.labDiscipline0.Text = "Average"
        '
        'labAcademics0
        '
        Me.labAcademics0.AutoSize = True
        Me.labAcademics0.BackColor = System.Drawing.Color.Transparent
        Me.labAcademics0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcademics0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAcademics0.Location = New System.Drawing.Point(551, 230)
        Me.labAcademics0.Name = "labAcademics0"
        Me.labAcademics0.Size = New System.Drawing.Size(53, 14)
        Me.labAcademics0.TabIndex = 481
        Me.labAcademics0.Text = "Average"
        '
        'labAmbition0
        '
        Me.labAmbition0.AutoSize = True
        Me.labAmbition0.BackColor = System.Drawing.Color.Transparent
        Me.labAmbition0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmbition0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAmbition0.Location = New System.Drawing.Point(551, 214)
        Me.labAmbition0.Name = "labAmbition0"
        Me.labAmbition0.Size = New System.Drawing.Size(53, 14)
        Me.labAmbition0.TabIndex = 480
        Me.labAmbition0.Text = "Average"
        '
        'labContractYears0
        '
        Me.labContractYears0.AutoSize = True
        Me.labContractYears0.BackColor = System.Drawing.Color.Transparent
        Me.labContractYears0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContractYears0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContractYears0.Location = New System.Drawing.Point(339, 244)
        Me.labContractYears0.Name = "labContractYears0"
        Me.labContractYears0.Size = New System.Drawing.Size(34, 14)
        Me.labContractYears0.TabIndex = 479
        Me.labContractYears0.Text = "5 yrs"
        '
        'labCareerEarnings0
        '
        Me.labCareerEarnings0.AutoSize = True
        Me.labCareerEarnings0.BackColor = System.Drawing.Color.Transparent
        Me.labCareerEarnings0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCareerEarnings0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCareerEarnings0.Location = New System.Drawing.Point(372, 264)
        Me.labCareerEarnings0.Name = "labCareerEarnings0"
        Me.labCareerEarnings0.Size = New System.Drawing.Size(19, 14)
        Me.labCareerEarnings0.TabIndex = 478
        Me.labCareerEarnings0.Text = "25"
        '
        'labContract0
        '
        Me.labContract0.AutoSize = True
        Me.labContract0.BackColor = System.Drawing.Color.Transparent
        Me.labContract0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContract0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContract0.Location = New System.Drawing.Point(362, 224)
        Me.labContract0.Name = "labContract0"
        Me.labContract0.Size = New System.Drawing.Size(34, 14)
        Me.labContract0.TabIndex = 477
        Me.labContract0.Text = "5 yrs"
        '
        'labCoachExperience0
        '
        Me.labCoachExperience0.AutoSize = True
        Me.labCoachExperience0.BackColor = System.Drawing.Color.Transparent
        Me.labCoachExperience0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachExperience0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachExperience0.Location = New System.Drawing.Point(146, 264)
        Me.labCoachExperience0.Name = "labCoachExperience0"
        Me.labCoachExperience0.Size = New System.Drawing.Size(34, 14)
        Me.labCoachExperience0.TabIndex = 476
        Me.labCoachExperience0.Text = "5 yrs"
        '
        'labOffense0
        '
        Me.labOffense0.AutoSize = True
        Me.labOffense0.BackColor = System.Drawing.Color.Transparent
        Me.labOffense0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labOffense0.Location = New System.Drawing.Point(789, 197)
        Me.labOffense0.Name = "labOffense0"
        Me.labOffense0.Size = New System.Drawing.Size(19, 14)
        Me.labOffense0.TabIndex = 475
        Me.labOffense0.Text = "25"
        '
        'labReputation0
        '
        Me.labReputation0.AutoSize = True
        Me.labReputation0.BackColor = System.Drawing.Color.Transparent
        Me.labReputation0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReputation0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labReputation0.Location = New System.Drawing.Point(551, 197)
        Me.labReputation0.Name = "labReputation0"
        Me.labReputation0.Size = New System.Drawing.Size(53, 14)
        Me.labReputation0.TabIndex = 474
        Me.labReputation0.Text = "Average"
        '
        'labCoachAge0
        '
        Me.labCoachAge0.AutoSize = True
        Me.labCoachAge0.BackColor = System.Drawing.Color.Transparent
        Me.labCoachAge0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachAge0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachAge0.Location = New System.Drawing.Point(109, 244)
        Me.labCoachAge0.Name = "labCoachAge0"
        Me.labCoachAge0.Size = New System.Drawing.Size(19, 14)
        Me.labCoachAge0.TabIndex = 473
        Me.labCoachAge0.Text = "25"
        '
        'labCoachName0
        '
        Me.labCoachName0.AutoSize = True
        Me.labCoachName0.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCoachName0.Location = New System.Drawing.Point(120, 224)
        Me.labCoachName0.Name = "labCoachName0"
        Me.labCoachName0.Size = New System.Drawing.Size(75, 14)
        Me.labCoachName0.TabIndex = 472
        Me.labCoachName0.Text = "Player Name"
        '
        'imgCoach0
        '
        Me.imgCoach0.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach0.Location = New System.Drawing.Point(9, 204)
        Me.imgCoach0.Name = "imgCoach0"
        Me.imgCoach0.Size = New System.Drawing.Size(60, 81)
        Me.imgCoach0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach0.TabIndex = 471
        Me.imgCoach0.TabStop = False
        '
        'cmbTeams
        '
        Me.cmbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeams.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeams.FormattingEnabled = True
        Me.cmbTeams.Location = New System.Drawing.Point(342, 69)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(208, 22)
        Me.cmbTeams.TabIndex = 470
        '
        'butViewCoaches
        '
        Me.butViewCoaches.FlatAppearance.BorderSize = 0
        Me.butViewCoaches.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butViewCoaches.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butViewCoaches.Location = New System.Drawing.Point(229, 139)
        Me.butViewCoaches.Name = "butViewCoaches"
        Me.butViewCoaches.Size = New System.Drawing.Size(130, 21)
        Me.butViewCoaches.TabIndex = 469
        Me.butViewCoaches.Text = "View Coaches"
        Me.butViewCoaches.UseVisualStyleBackColor = True
        '
        'cmbConferences
        '
        Me.cmbConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConferences.FormattingEnabled = True
        Me.cmbConferences.Location = New System.Drawing.Point(104, 69)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(183, 22)
        Me.cmbConferences.TabIndex = 468
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(728, 100)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(107, 34)
        Me.labTeamName.TabIndex = 582
        Me.labTeamName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 580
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
        Me.imgHeader.TabIndex = 581
        Me.imgHeader.TabStop = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 181)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 381)
        Me.imgBase.TabIndex = 583
        Me.imgBase.TabStop = False
        '
        'frmStaff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraAvailable)
        Me.Controls.Add(Me.fraExtend)
        Me.Controls.Add(Me.fraPromote)
        Me.Controls.Add(Me.fraDemote)
        Me.Controls.Add(Me.fraFire)
        Me.Controls.Add(Me.imgPlayerDev3)
        Me.Controls.Add(Me.imgScouting3)
        Me.Controls.Add(Me.imgRecruiting3)
        Me.Controls.Add(Me.imgDefense3)
        Me.Controls.Add(Me.imgOffense3)
        Me.Controls.Add(Me.butFire3)
        Me.Controls.Add(Me.butDemote3)
        Me.Controls.Add(Me.butPromote3)
        Me.Controls.Add(Me.butNegotiate3)
        Me.Controls.Add(Me.labPlayerDev3)
        Me.Controls.Add(Me.labScouting3)
        Me.Controls.Add(Me.labRecruiting3)
        Me.Controls.Add(Me.labDefense3)
        Me.Controls.Add(Me.labTemper3)
        Me.Controls.Add(Me.labDiscipline3)
        Me.Controls.Add(Me.labAcademics3)
        Me.Controls.Add(Me.labAmbition3)
        Me.Controls.Add(Me.labContractYears3)
        Me.Controls.Add(Me.labCareerEarnings3)
        Me.Controls.Add(Me.labContract3)
        Me.Controls.Add(Me.labCoachExperience3)
        Me.Controls.Add(Me.labOffense3)
        Me.Controls.Add(Me.labReputation3)
        Me.Controls.Add(Me.labCoachAge3)
        Me.Controls.Add(Me.labCoachName3)
        Me.Controls.Add(Me.imgCoach3)
        Me.Controls.Add(Me.imgPlayerDev2)
        Me.Controls.Add(Me.imgScouting2)
        Me.Controls.Add(Me.imgRecruiting2)
        Me.Controls.Add(Me.imgDefense2)
        Me.Controls.Add(Me.imgOffense2)
        Me.Controls.Add(Me.butFire2)
        Me.Controls.Add(Me.butDemote2)
        Me.Controls.Add(Me.butPromote2)
        Me.Controls.Add(Me.labPlayerDev2)
        Me.Controls.Add(Me.butNegotiate2)
        Me.Controls.Add(Me.labScouting2)
        Me.Controls.Add(Me.labRecruiting2)
        Me.Controls.Add(Me.labDefense2)
        Me.Controls.Add(Me.labTemper2)
        Me.Controls.Add(Me.labDiscipline2)
        Me.Controls.Add(Me.labAcademics2)
        Me.Controls.Add(Me.labAmbition2)
        Me.Controls.Add(Me.labContractYears2)
        Me.Controls.Add(Me.labCareerEarnings2)
        Me.Controls.Add(Me.labContract2)
        Me.Controls.Add(Me.labCoachExperience2)
        Me.Controls.Add(Me.labOffense2)
        Me.Controls.Add(Me.labReputation2)
        Me.Controls.Add(Me.labCoachAge2)
        Me.Controls.Add(Me.labCoachName2)
        Me.Controls.Add(Me.imgCoach2)
        Me.Controls.Add(Me.imgPlayerDev1)
        Me.Controls.Add(Me.imgScouting1)
        Me.Controls.Add(Me.imgRecruiting1)
        Me.Controls.Add(Me.imgDefense1)
        Me.Controls.Add(Me.imgOffense1)
        Me.Controls.Add(Me.butFire1)
        Me.Controls.Add(Me.butDemote1)
        Me.Controls.Add(Me.butPromote1)
        Me.Controls.Add(Me.butNegotiate1)
        Me.Controls.Add(Me.labPlayerDev1)
        Me.Controls.Add(Me.labScouting1)
        Me.Controls.Add(Me.labRecruiting1)
        Me.Controls.Add(Me.labDefense1)
        Me.Controls.Add(Me.labTemper1)
        Me.Controls.Add(Me.labDiscipline1)
        Me.Controls.Add(Me.labAcademics1)
        Me.Controls.Add(Me.labAmbition1)
        Me.Controls.Add(Me.labContractYears1)
        Me.Controls.Add(Me.labCareerEarnings1)
        Me.Controls.Add(Me.labContract1)
        Me.Controls.Add(Me.labCoachExperience1)
        Me.Controls.Add(Me.labOffense1)
        Me.Controls.Add(Me.labReputation1)
        Me.Controls.Add(Me.labCoachAge1)
        Me.Controls.Add(Me.labCoachName1)
        Me.Controls.Add(Me.imgCoach1)
        Me.Controls.Add(Me.imgPlayerDev0)
        Me.Controls.Add(Me.imgScouting0)
        Me.Controls.Add(Me.imgRecruiting0)
        Me.Controls.Add(Me.imgDefense0)
        Me.Controls.Add(Me.imgOffense0)
        Me.Controls.Add(Me.butFire0)
        Me.Controls.Add(Me.butDemote0)
        Me.Controls.Add(Me.butPromote0)
        Me.Controls.Add(Me.butNegotiate0)
        Me.Controls.Add(Me.labPlayerDev0)
        Me.Controls.Add(Me.labScouting0)
        Me.Controls.Add(Me.labRecruiting0)
        Me.Controls.Add(Me.labDefense0)
        Me.Controls.Add(Me.labTemper0)
        Me.Controls.Add(Me.labDiscipline0)
        Me.Controls.Add(Me.labAcademics0)
        Me.Controls.Add(Me.labAmbition0)
        Me.Controls.Add(Me.labContractYears0)
        Me.Controls.Add(Me.labCareerEarnings0)
        Me.Controls.Add(Me.labContract0)
        Me.Controls.Add(Me.labCoachExperience0)
        Me.Controls.Add(Me.labOffense0)
        Me.Controls.Add(Me.labReputation0)
        Me.Controls.Add(Me.labCoachAge0)
        Me.Controls.Add(Me.labCoachName0)
        Me.Controls.Add(Me.imgCoach0)
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.butViewCoaches)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmStaff"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraAvailable.ResumeLayout(False)
        Me.fraAvailable.PerformLayout()
        CType(Me.CoachGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraExtend.ResumeLayout(False)
        Me.fraPromote.ResumeLayout(False)
        Me.fraDemote.ResumeLayout(False)
        Me.fraFire.ResumeLayout(False)
        CType(Me.imgPlayerDev3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerDev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerDev1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoachGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerDev0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
