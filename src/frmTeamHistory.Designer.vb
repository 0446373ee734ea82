<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTeamHistory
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTeamHistory))
        Dim DataGridViewCellStyle107 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle108 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle109 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.fraPlayerRec = New System.Windows.Forms.Panel()
        Me.PlayerRecordsGrid = New System.Windows.Forms.DataGridView()
        Me.imgPlayerRecBase = New System.Windows.Forms.PictureBox()
        Me.cmbPlayerRecordsType = New System.Windows.Forms.ComboBox()
        Me.cmbPlayerRecordsCategory = New System.Windows.Forms.ComboBox()
        Me.imgPlayerRecHead = New System.Windows.Forms.PictureBox()
        Me.butPlayerRec = New System.Windows.Forms.PictureBox()
        Me.butCoachRec = New System.Windows.Forms.PictureBox()
        Me.butPlayerHist = New System.Windows.Forms.PictureBox()
        Me.butWL = New System.Windows.Forms.PictureBox()
        Me.butAwards = New System.Windows.Forms.PictureBox()
        Me.butRecap = New System.Windows.Forms.PictureBox()
        Me.PlayerRecordsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.CoachRecordsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PlayerHistoryGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.WLGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RecapGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AwardGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraCoachRec = New System.Windows.Forms.Panel()
        Me.cmbCoachRecordsCategory = New System.Windows.Forms.ComboBox()
        Me.CoachRecordsGrid = New System.Windows.Forms.DataGridView()
        Me.imgCoachRecBase = New System.Windows.Forms.PictureBox()
        Me.imgCoachRecHead = New System.Windows.Forms.PictureBox()
        Me.fraPlayerHist = New System.Windows.Forms.Panel()
        Me.butGoPH = New System.Windows.Forms.Button()
        Me.cmbPHStart = New System.Windows.Forms.ComboBox()
        Me.cmbPHEnd = New System.Windows.Forms.ComboBox()
        Me.PlayerHistoryGrid = New System.Windows.Forms.DataGridView()
        Me.imgPlayerHistBase = New System.Windows.Forms.PictureBox()
        Me.imgPlayerHistHead = New System.Windows.Forms.PictureBox()
        Me.fraWL = New System.Windows.Forms.Panel()
        Me.cmbConfWL = New System.Windows.Forms.ComboBox()
        Me.WLGrid = New System.Windows.Forms.DataGridView()
        Me.imgWLBase = New System.Windows.Forms.PictureBox()
        Me.imgWLHead = New System.Windows.Forms.PictureBox()
        Me.fraRecap = New System.Windows.Forms.Panel()
        Me.RecapGrid = New System.Windows.Forms.DataGridView()
        Me.imgRecapBase = New System.Windows.Forms.PictureBox()
        Me.fraAwards = New System.Windows.Forms.Panel()
        Me.AwardGrid = New System.Windows.Forms.DataGridView()
        Me.imgAwardBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPlayerRec.SuspendLayout()
        CType(Me.PlayerRecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerRecBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerRecHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butPlayerRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCoachRec, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butPlayerHist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butWL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butAwards, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRecap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerRecordsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoachRecordsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlayerHistoryGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WLGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecapGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCoachRec.SuspendLayout()
        CType(Me.CoachRecordsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoachRecBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoachRecHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPlayerHist.SuspendLayout()
        CType(Me.PlayerHistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerHistBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerHistHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraWL.SuspendLayout()
        CType(Me.WLGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWLBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgWLHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRecap.SuspendLayout()
        CType(Me.RecapGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecapBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAwards.SuspendLayout()
        CType(Me.AwardGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwardBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbTeams
        '
        Me.cmbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeams.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeams.FormattingEnabled = True
        Me.cmbTeams.Location = New System.Drawing.Point(342, 69)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(239, 22)
        Me.cmbTeams.TabIndex = 587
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
        Me.cmbConferences.TabIndex = 586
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
        Me.labTeamName.TabIndex = 590
        Me.labTeamName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 588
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
        Me.imgHeader.Size = New System.Drawing.Size(1018, 180)
        Me.imgHeader.TabIndex = 589
        Me.imgHeader.TabStop = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 181)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 381)
        Me.imgBase.TabIndex = 591
        Me.imgBase.TabStop = False
        '
        'fraPlayerRec
        '
        Me.fraPlayerRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraPlayerRec.Controls.Add(Me.PlayerRecordsGrid)
        Me.fraPlayerRec.Controls.Add(Me.imgPlayerRecBase)
        Me.fraPlayerRec.Controls.Add(Me.cmbPlayerRecordsType)
        Me.fraPlayerRec.Controls.Add(Me.cmbPlayerRecordsCategory)
        Me.fraPlayerRec.Controls.Add(Me.imgPlayerRecHead)
        Me.fraPlayerRec.Location = New System.Drawing.Point(1031, 527)
        Me.fraPlayerRec.Name = "fraPlayerRec"
        Me.fraPlayerRec.Size = New System.Drawing.Size(1014, 381)
        Me.fraPlayerRec.TabIndex = 592
        Me.fraPlayerRec.Visible = False
        '
        'PlayerRecordsGrid
        '
        Me.PlayerRecordsGrid.AllowUserToAddRows = False
        Me.PlayerRecordsGrid.AllowUserToDeleteRows = False
        Me.PlayerRecordsGrid.AllowUserToResizeColumns = False
        Me.PlayerRecordsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle107.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle107.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle107.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle107.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle107.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PlayerRecordsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle107
        Me.PlayerRecordsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.PlayerRecordsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayerRecordsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.PlayerRecordsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle108.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle108.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle108.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle108.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle108.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle108.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle108.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlayerRecordsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle108
        Me.PlayerRecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle109.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle109.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle109.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle109.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle109.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle109.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle109.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PlayerRecordsGrid.DefaultCellStyle = DataGridViewCellStyle109
        Me.PlayerRecordsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PlayerRecordsGrid.EnableHeadersVisualStyles = False
        Me.PlayerRecordsGrid.Location = New System.Drawing.Point(95, 63)
        Me.PlayerRecordsGrid.MultiSelect = False
        Me.PlayerRecordsGrid.Name = "PlayerRecordsGrid"
        Me.PlayerRecordsGrid.ReadOnly = True
        Me.PlayerRecordsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlayerRecordsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.PlayerRecordsGrid.RowHeadersVisible = False
        Me.PlayerRecordsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.PlayerRecordsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PlayerRecordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PlayerRecordsGrid.Size = New System.Drawing.Size(821, 314)
        Me.PlayerRecordsGrid.TabIndex = 279
        '
        'imgPlayerRecBase
        '
        Me.imgPlayerRecBase.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerRecBase.Image = CType(resources.GetObject("imgPlayerRecBase.Image"), System.Drawing.Image)
        Me.imgPlayerRecBase.Location = New System.Drawing.Point(0, 50)
        Me.imgPlayerRecBase.Name = "imgPlayerRecBase"
        Me.imgPlayerRecBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgPlayerRecBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayerRecBase.TabIndex = 278
        Me.imgPlayerRecBase.TabStop = False
        '
        'cmbPlayerRecordsType
        '
        Me.cmbPlayerRecordsType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayerRecordsType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPlayerRecordsType.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayerRecordsType.FormattingEnabled = True
        Me.cmbPlayerRecordsType.Location = New System.Drawing.Point(479, 17)
        Me.cmbPlayerRecordsType.Name = "cmbPlayerRecordsType"
        Me.cmbPlayerRecordsType.Size = New System.Drawing.Size(180, 22)
        Me.cmbPlayerRecordsType.TabIndex = 277
        '
        'cmbPlayerRecordsCategory
        '
        Me.cmbPlayerRecordsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPlayerRecordsCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPlayerRecordsCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPlayerRecordsCategory.FormattingEnabled = True
        Me.cmbPlayerRecordsCategory.Location = New System.Drawing.Point(178, 17)
        Me.cmbPlayerRecordsCategory.Name = "cmbPlayerRecordsCategory"
        Me.cmbPlayerRecordsCategory.Size = New System.Drawing.Size(180, 22)
        Me.cmbPlayerRecordsCategory.TabIndex = 276
        '
        'imgPlayerRecHead
        '
        Me.imgPlayerRecHead.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerRecHead.Image = CType(resources.GetObject("imgPlayerRecHead.Image"), System.Drawing.Image)
        Me.imgPlayerRecHead.Location = New System.Drawing.Point(0, 0)
        Me.imgPlayerRecHead.Name = "imgPlayerRecHead"
        Me.imgPlayerRecHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgPlayerRecHead.TabIndex = 0
        Me.imgPlayerRecHead.TabStop = False
        '
        'butPlayerRec
        '
        Me.butPlayerRec.BackColor = System.Drawing.Color.Transparent
        Me.butPlayerRec.Image = CType(resources.GetObject("butPlayerRec.Image"), System.Drawing.Image)
        Me.butPlayerRec.Location = New System.Drawing.Point(30, 144)
        Me.butPlayerRec.Name = "butPlayerRec"
        Me.butPlayerRec.Size = New System.Drawing.Size(113, 37)
        Me.butPlayerRec.TabIndex = 593
        Me.butPlayerRec.TabStop = False
        '
        'butCoachRec
        '
        Me.butCoachRec.BackColor = System.Drawing.Color.Transparent
        Me.butCoachRec.Image = CType(resources.GetObject("butCoachRec.Image"), System.Drawing.Image)
        Me.butCoachRec.Location = New System.Drawing.Point(145, 144)
        Me.butCoachRec.Name = "butCoachRec"
        Me.butCoachRec.Size = New System.Drawing.Size(113, 37)
        Me.butCoachRec.TabIndex = 594
        Me.butCoachRec.TabStop = False
        '
        'butPlayerHist
        '
        Me.butPlayerHist.BackColor = System.Drawing.Color.Transparent
        Me.butPlayerHist.Image = CType(resources.GetObject("butPlayerHist.Image"), System.Drawing.Image)
        Me.butPlayerHist.Location = New System.Drawing.Point(260, 144)
        Me.butPlayerHist.Name = "butPlayerHist"
        Me.butPlayerHist.Size = New System.Drawing.Size(113, 37)
        Me.butPlayerHist.TabIndex = 595
        Me.butPlayerHist.TabStop = False
        '
        'butWL
        '
        Me.butWL.BackColor = System.Drawing.Color.Transparent
        Me.butWL.Image = CType(resources.GetObject("butWL.Image"), System.Drawing.Image)
        Me.butWL.Location = New System.Drawing.Point(605, 144)
        Me.butWL.Name = "butWL"
        Me.butWL.Size = New System.Drawing.Size(113, 37)
        Me.butWL.TabIndex = 599
        Me.butWL.TabStop = False
        '
        'butAwards
        '
        Me.butAwards.BackColor = System.Drawing.Color.Transparent
        Me.butAwards.Image = CType(resources.GetObject("butAwards.Image"), System.Drawing.Image)
        Me.butAwards.Location = New System.Drawing.Point(490, 144)
        Me.butAwards.Name = "butAwards"
        Me.butAwards.Size = New System.Drawing.Size(113, 37)
        Me.butAwards.TabIndex = 598
        Me.butAwards.TabStop = False
        '
        'butRecap
        '
        Me.butRecap.BackColor = System.Drawing.Color.Transparent
        Me.butRecap.Image = CType(resources.GetObject("butRecap.Image"), System.Drawing.Image)
        Me.butRecap.Location = New System.Drawing.Point(375, 144)
        Me.butRecap.Name = "butRecap"
        Me.butRecap.Size = New System.Drawing.Size(113, 37)
        Me.butRecap.TabIndex = 597
        Me.butRecap.TabStop = False
        '
        'fraCoachRec
        '
        Me.fraCoachRec.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraCoachRec.Controls.Add(Me.cmbCoachRecordsCategory)
        Me.fraCoachRec.Controls.Add(Me.CoachRecordsGrid)
        Me.fraCoachRec.Controls.Add(Me.imgCoachRecBase)
        Me.fraCoachRec.Controls.Add(Me.imgCoachRecHead)
        Me.fraCoachRec.Location = New System.Drawing.Point(1080, 473)
        Me.fraCoachRec.Name = "fraCoachRec"
        Me.fraCoachRec.Size = New System.Drawing.Size(1014, 381)
        Me.fraCoachRec.TabIndex = 600
        Me.fraCoachRec.Visible = False
        '
        'cmbCoachRecordsCategory
        '
        Me.cmbCoachRecordsCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoachRecordsCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCoachRecordsCategory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoachRecordsCategory.FormattingEnabled = True
        Me.cmbCoachRecordsCategory.Location = New System.Drawing.Point(178, 17)
        Me.cmbCoachRecordsCategory.Name = "cmbCoachRecordsCategory"
        Me.cmbCoachRecordsCategory.Size = New System.Drawing.Size(200, 22)
        Me.cmbCoachRecordsCategory.TabIndex = 280
        '
        'CoachRecordsGrid
        '
        Me.CoachRecordsGrid.AllowUserToAddRows = False
        Me.CoachRecordsGrid.AllowUserToDeleteRows = False
        Me.CoachRecordsGrid.AllowUserToResizeColumns = False
        Me.CoachRecordsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CoachRecordsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.CoachRecordsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.CoachRecordsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CoachRecordsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.CoachRecordsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachRecordsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.CoachRecordsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CoachRecordsGrid.DefaultCellStyle = DataGridViewCellStyle12
        Me.CoachRecordsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CoachRecordsGrid.EnableHeadersVisualStyles = False
        Me.CoachRecordsGrid.Location = New System.Drawing.Point(95, 63)
        Me.CoachRecordsGrid.MultiSelect = False
        Me.CoachRecordsGrid.Name = "CoachRecordsGrid"
        Me.CoachRecordsGrid.ReadOnly = True
        Me.CoachRecordsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachRecordsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.CoachRecordsGrid.RowHeadersVisible = False
        Me.CoachRecordsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CoachRecordsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CoachRecordsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CoachRecordsGrid.Size = New System.Drawing.Size(821, 314)
        Me.CoachRecordsGrid.TabIndex = 279
        '
        'imgCoachRecBase
        '
        Me.imgCoachRecBase.BackColor = System.Drawing.Color.Transparent
        Me.imgCoachRecBase.Image = CType(resources.GetObject("imgCoachRecBase.Image"), System.Drawing.Image)
        Me.imgCoachRecBase.Location = New System.Drawing.Point(0, 50)
        Me.imgCoachRecBase.Name = "imgCoachRecBase"
        Me.imgCoachRecBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgCoachRecBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoachRecBase.TabIndex = 278
        Me.imgCoachRecBase.TabStop = False
        '
        'imgCoachRecHead
        '
        Me.imgCoachRecHead.BackColor = System.Drawing.Color.Transparent
        Me.imgCoachRecHead.Image = CType(resources.GetObject("imgCoachRecHead.Image"), System.Drawing.Image)
        Me.imgCoachRecHead.Location = New System.Drawing.Point(0, 0)
        Me.imgCoachRecHead.Name = "imgCoachRecHead"
        Me.imgCoachRecHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgCoachRecHead.TabIndex = 0
        Me.imgCoachRecHead.TabStop = False
        '
        'fraPlayerHist
        '
        Me.fraPlayerHist.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraPlayerHist.Controls.Add(Me.butGoPH)
        Me.fraPlayerHist.Controls.Add(Me.cmbPHStart)
        Me.fraPlayerHist.Controls.Add(Me.cmbPHEnd)
        Me.fraPlayerHist.Controls.Add(Me.PlayerHistoryGrid)
        Me.fraPlayerHist.Controls.Add(Me.imgPlayerHistBase)
        Me.fraPlayerHist.Controls.Add(Me.imgPlayerHistHead)
        Me.fraPlayerHist.Location = New System.Drawing.Point(1126, 416)
        Me.fraPlayerHist.Name = "fraPlayerHist"
        Me.fraPlayerHist.Size = New System.Drawing.Size(1014, 381)
        Me.fraPlayerHist.TabIndex = 601
        Me.fraPlayerHist.Visible = False
        '
        'butGoPH
        '
        Me.butGoPH.FlatAppearance.BorderSize = 0
        Me.butGoPH.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butGoPH.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butGoPH.Location = New System.Drawing.Point(538, 17)
        Me.butGoPH.Name = "butGoPH"
        Me.butGoPH.Size = New System.Drawing.Size(101, 21)
        Me.butGoPH.TabIndex = 285
        Me.butGoPH.Text = "Continue"
        Me.butGoPH.UseVisualStyleBackColor = True
        '
        'cmbPHStart
        '
        Me.cmbPHStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPHStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPHStart.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPHStart.FormattingEnabled = True
        Me.cmbPHStart.Location = New System.Drawing.Point(149, 17)
        Me.cmbPHStart.Name = "cmbPHStart"
        Me.cmbPHStart.Size = New System.Drawing.Size(98, 22)
        Me.cmbPHStart.TabIndex = 284
        '
        'cmbPHEnd
        '
        Me.cmbPHEnd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPHEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPHEnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPHEnd.FormattingEnabled = True
        Me.cmbPHEnd.Location = New System.Drawing.Point(379, 17)
        Me.cmbPHEnd.Name = "cmbPHEnd"
        Me.cmbPHEnd.Size = New System.Drawing.Size(98, 22)
        Me.cmbPHEnd.TabIndex = 283
        '
        'PlayerHistoryGrid
        '
        Me.PlayerHistoryGrid.AllowUserToAddRows = False
        Me.PlayerHistoryGrid.AllowUserToDeleteRows = False
        Me.PlayerHistoryGrid.AllowUserToResizeColumns = False
        Me.PlayerHistoryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PlayerHistoryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.PlayerHistoryGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.PlayerHistoryGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PlayerHistoryGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.PlayerHistoryGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlayerHistoryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.PlayerHistoryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PlayerHistoryGrid.DefaultCellStyle = DataGridViewCellStyle18
        Me.PlayerHistoryGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PlayerHistoryGrid.EnableHeadersVisualStyles = False
        Me.PlayerHistoryGrid.Location = New System.Drawing.Point(95, 63)
        Me.PlayerHistoryGrid.MultiSelect = False
        Me.PlayerHistoryGrid.Name = "PlayerHistoryGrid"
        Me.PlayerHistoryGrid.ReadOnly = True
        Me.PlayerHistoryGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PlayerHistoryGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle19
        Me.PlayerHistoryGrid.RowHeadersVisible = False
        Me.PlayerHistoryGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.PlayerHistoryGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PlayerHistoryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PlayerHistoryGrid.Size = New System.Drawing.Size(821, 314)
        Me.PlayerHistoryGrid.TabIndex = 279
        '
        'imgPlayerHistBase
        '
        Me.imgPlayerHistBase.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerHistBase.Image = CType(resources.GetObject("imgPlayerHistBase.Image"), System.Drawing.Image)
        Me.imgPlayerHistBase.Location = New System.Drawing.Point(0, 50)
        Me.imgPlayerHistBase.Name = "imgPlayerHistBase"
        Me.imgPlayerHistBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgPlayerHistBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayerHistBase.TabIndex = 278
        Me.imgPlayerHistBase.TabStop = False
        '
        'imgPlayerHistHead
        '
        Me.imgPlayerHistHead.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerHistHead.Image = CType(resources.GetObject("imgPlayerHistHead.Image"), System.Drawing.Image)
        Me.imgPlayerHistHead.Location = New System.Drawing.Point(0, 0)
        Me.imgPlayerHistHead.Name = "imgPlayerHistHead"
        Me.imgPlayerHistHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgPlayerHistHead.TabIndex = 0
        Me.imgPlayerHistHead.TabStop = False
        '
        'fraWL
        '
        Me.fraWL.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraWL.Controls.Add(Me.cmbConfWL)
        Me.fraWL.Controls.Add(Me.WLGrid)
        Me.fraWL.Controls.Add(Me.imgWLBase)
        Me.fraWL.Controls.Add(Me.imgWLHead)
        Me.fraWL.Location = New System.Drawing.Point(1175, 361)
        Me.fraWL.Name = "fraWL"
        Me.fraWL.Size = New System.Drawing.Size(1014, 381)
        Me.fraWL.TabIndex = 602
        Me.fraWL.Visible = False
        '
        'cmbConfWL
        '
        Me.cmbConfWL.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConfWL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbConfWL.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConfWL.FormattingEnabled = True
        Me.cmbConfWL.Location = New System.Drawing.Point(194, 17)
        Me.cmbConfWL.Name = "cmbConfWL"
        Me.cmbConfWL.Size = New System.Drawing.Size(200, 22)
        Me.cmbConfWL.TabIndex = 284
        '
        'WLGrid
        '
        Me.WLGrid.AllowUserToAddRows = False
        Me.WLGrid.AllowUserToDeleteRows = False
        Me.WLGrid.AllowUserToResizeColumns = False
        Me.WLGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.WLGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.WLGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.WLGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.WLGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.WLGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WLGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.WLGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.WLGrid.DefaultCellStyle = DataGridViewCellStyle22
        Me.WLGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.WLGrid.EnableHeadersVisualStyles = False
        Me.WLGrid.Location = New System.Drawing.Point(95, 63)
        Me.WLGrid.MultiSelect = False
        Me.WLGrid.Name = "WLGrid"
        Me.WLGrid.ReadOnly = True
        Me.WLGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WLGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.WLGrid.RowHeadersVisible = False
        Me.WLGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.WLGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.WLGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WLGrid.Size = New System.Drawing.Size(821, 314)
        Me.WLGrid.TabIndex = 279
        '
        'imgWLBase
        '
        Me.imgWLBase.BackColor = System.Drawing.Color.Transparent
        Me.imgWLBase.Image = CType(resources.GetObject("imgWLBase.Image"), System.Drawing.Image)
        Me.imgWLBase.Location = New System.Drawing.Point(0, 50)
        Me.imgWLBase.Name = "imgWLBase"
        Me.imgWLBase.Size = New System.Drawing.Size(1014, 328)
        Me.imgWLBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgWLBase.TabIndex = 278
        Me.imgWLBase.TabStop = False
        '
        'imgWLHead
        '
        Me.imgWLHead.BackColor = System.Drawing.Color.Transparent
        Me.imgWLHead.Image = CType(resources.GetObject("imgWLHead.Image"), System.Drawing.Image)
        Me.imgWLHead.Location = New System.Drawing.Point(0, 0)
        Me.imgWLHead.Name = "imgWLHead"
        Me.imgWLHead.Size = New System.Drawing.Size(1014, 49)
        Me.imgWLHead.TabIndex = 0
        Me.imgWLHead.TabStop = False
        '
        'fraRecap
        '
        Me.fraRecap.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraRecap.Controls.Add(Me.RecapGrid)
        Me.fraRecap.Controls.Add(Me.imgRecapBase)
        Me.fraRecap.Location = New System.Drawing.Point(1209, 316)
        Me.fraRecap.Name = "fraRecap"
        Me.fraRecap.Size = New System.Drawing.Size(1014, 381)
        Me.fraRecap.TabIndex = 603
        Me.fraRecap.Visible = False
        '
        'RecapGrid
        '
        Me.RecapGrid.AllowUserToAddRows = False
        Me.RecapGrid.AllowUserToDeleteRows = False
        Me.RecapGrid.AllowUserToResizeColumns = False
        Me.RecapGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RecapGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.RecapGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.RecapGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RecapGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.RecapGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RecapGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.RecapGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RecapGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.RecapGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.RecapGrid.EnableHeadersVisualStyles = False
        Me.RecapGrid.Location = New System.Drawing.Point(95, 16)
        Me.RecapGrid.MultiSelect = False
        Me.RecapGrid.Name = "RecapGrid"
        Me.RecapGrid.ReadOnly = True
        Me.RecapGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RecapGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.RecapGrid.RowHeadersVisible = False
        Me.RecapGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.RecapGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RecapGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RecapGrid.Size = New System.Drawing.Size(821, 360)
        Me.RecapGrid.TabIndex = 279
        '
        'imgRecapBase
        '
        Me.imgRecapBase.BackColor = System.Drawing.Color.Transparent
        Me.imgRecapBase.Image = CType(resources.GetObject("imgRecapBase.Image"), System.Drawing.Image)
        Me.imgRecapBase.Location = New System.Drawing.Point(0, 0)
        Me.imgRecapBase.Name = "imgRecapBase"
        Me.imgRecapBase.Size = New System.Drawing.Size(1014, 378)
        Me.imgRecapBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRecapBase.TabIndex = 278
        Me.imgRecapBase.TabStop = False
        '
        'fraAwards
        '
        Me.fraAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraAwards.Controls.Add(Me.AwardGrid)
        Me.fraAwards.Controls.Add(Me.imgAwardBase)
        Me.fraAwards.Location = New System.Drawing.Point(1275, 257)
        Me.fraAwards.Name = "fraAwards"
        Me.fraAwards.Size = New System.Drawing.Size(1014, 381)
        Me.fraAwards.TabIndex = 604
        Me.fraAwards.Visible = False
        '
        'AwardGrid
        '
        Me.AwardGrid.AllowUserToAddRows = False
        Me.AwardGrid.AllowUserToDeleteRows = False
        Me.AwardGrid.AllowUserToResizeColumns = False
        Me.AwardGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AwardGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle26
        Me.AwardGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.AwardGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AwardGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AwardGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.AwardGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AwardGrid.DefaultCellStyle = DataGridViewCellStyle28
        Me.AwardGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AwardGrid.EnableHeadersVisualStyles = False
        Me.AwardGrid.Location = New System.Drawing.Point(95, 16)
        Me.AwardGrid.MultiSelect = False
        Me.AwardGrid.Name = "AwardGrid"
        Me.AwardGrid.ReadOnly = True
        Me.AwardGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.AwardGrid.RowHeadersVisible = False
        Me.AwardGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AwardGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AwardGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwardGrid.Size = New System.Drawing.Size(821, 360)
        Me.AwardGrid.TabIndex = 279
        '
        'imgAwardBase
        '
        Me.imgAwardBase.BackColor = System.Drawing.Color.Transparent
        Me.imgAwardBase.Image = CType(resources.GetObject("imgAwardBase.Image"), System.Drawing.Image)
        Me.imgAwardBase.Location = New System.Drawing.Point(0, 0)
        Me.imgAwardBase.Name = "imgAwardBase"
        Me.imgAwardBase.Size = New System.Drawing.Size(1014, 378)
        Me.imgAwardBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwardBase.TabIndex = 278
        Me.imgAwardBase.TabStop = False
        '
        'frmTeamHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraAwards)
        Me.Controls.Add(Me.fraRecap)
        Me.Controls.Add(Me.fraWL)
        Me.Controls.Add(Me.fraPlayerHist)
        Me.Controls.Add(Me.fraCoachRec)
        Me.Controls.Add(Me.butWL)
        Me.Controls.Add(Me.butAwards)
        Me.Controls.Add(Me.butRecap)
        Me.Controls.Add(Me.butPlayerHist)
        Me.Controls.Add(Me.butCoachRec)
        Me.Controls.Add(Me.butPlayerRec)
        Me.Controls.Add(Me.fraPlayerRec)
        Me.Controls.Add(Me.imgBase)
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmTeamHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPlayerRec.ResumeLayout(False)
        CType(Me.PlayerRecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerRecBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerRecHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butPlayerRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCoachRec, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butPlayerHist, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butWL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butAwards, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRecap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerRecordsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoachRecordsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlayerHistoryGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WLGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecapGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCoachRec.ResumeLayout(False)
        CType(Me.CoachRecordsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoachRecBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoachRecHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPlayerHist.ResumeLayout(False)
        CType(Me.PlayerHistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerHistBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerHistHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraWL.ResumeLayout(False)
        CType(Me.WLGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWLBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgWLHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRecap.ResumeLayout(False)
        CType(Me.RecapGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecapBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAwards.ResumeLayout(False)
        CType(Me.AwardGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwardBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As PictureBox
    Friend WithEvents fraPlayerRec As Panel
    Friend WithEvents butPlayerRec As PictureBox
    Friend WithEvents butCoachRec As PictureBox
    Friend WithEvents butPlayerHist As PictureBox
    Friend WithEvents butWL As PictureBox
    Friend WithEvents butAwards As PictureBox
    Friend WithEvents butRecap As PictureBox
    Friend WithEvents cmbPlayerRecordsType As ComboBox
    Friend WithEvents cmbPlayerRecordsCategory As ComboBox
    Friend WithEvents imgPlayerRecHead As PictureBox
    Friend WithEvents imgPlayerRecBase As PictureBox
    Friend WithEvents PlayerRecordsGrid As DataGridView
    Friend WithEvents PlayerRecordsGridSource As BindingSource
    Friend WithEvents CoachRecordsGridSource As BindingSource
    Friend WithEvents PlayerHistoryGridSource As BindingSource
    Friend WithEvents WLGridSource As BindingSource
    Friend WithEvents RecapGridSource As BindingSource
    Friend WithEvents AwardGridSource As BindingSource
    Friend WithEvents fraCoachRec As Panel
    Friend WithEvents cmbCoachRecordsCategory As ComboBox
    Friend WithEvents CoachRecordsGrid As DataGridView
    Friend WithEvents imgCoachRecBase As PictureBox
    Friend WithEvents imgCoachRecHead As PictureBox
    Friend WithEvents fraPlayerHist As Panel
    Friend WithEvents butGoPH As Button
    Friend WithEvents cmbPHStart As ComboBox
    Friend WithEvents cmbPHEnd As ComboBox
    Friend WithEvents PlayerHistoryGrid As DataGridView
    Friend WithEvents imgPlayerHistBase As PictureBox
    Friend WithEvents imgPlayerHistHead As PictureBox
    Friend WithEvents fraWL As Panel
    Friend WithEvents cmbConfWL As ComboBox
    Friend WithEvents WLGrid As DataGridView
    Friend WithEvents imgWLBase As PictureBox
    Friend WithEvents imgWLHead As PictureBox
    Friend WithEvents fraRecap As Panel
    Friend WithEvents RecapGrid As DataGridView
    Friend WithEvents imgRecapBase As PictureBox
    Friend WithEvents fraAwards As Panel
    Friend WithEvents AwardGrid As DataGridView
    Friend WithEvents imgAwardBase As PictureBox
End Class
