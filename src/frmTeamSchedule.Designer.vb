<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTeamSchedule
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTeamSchedule))
        Me.labLastResult3 = New System.Windows.Forms.Label()
        Me.labLastResult2 = New System.Windows.Forms.Label()
        Me.labDate = New System.Windows.Forms.Label()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.ScheduleGrid = New System.Windows.Forms.DataGridView()
        Me.imgLast3 = New System.Windows.Forms.PictureBox()
        Me.imgLast2 = New System.Windows.Forms.PictureBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.imgLast1 = New System.Windows.Forms.PictureBox()
        Me.imgNextAway = New System.Windows.Forms.PictureBox()
        Me.labLastDate3 = New System.Windows.Forms.Label()
        Me.labLastDate2 = New System.Windows.Forms.Label()
        Me.labLastDate1 = New System.Windows.Forms.Label()
        Me.labNextHomeRec = New System.Windows.Forms.Label()
        Me.ScheduleGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labLastResult1 = New System.Windows.Forms.Label()
        Me.labNextHome = New System.Windows.Forms.Label()
        Me.labNextAwayRec = New System.Windows.Forms.Label()
        Me.labNextAway = New System.Windows.Forms.Label()
        Me.imgNextHome = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.picSchedBase = New System.Windows.Forms.PictureBox()
        Me.picSchedHead = New System.Windows.Forms.PictureBox()
        Me.picNextGame = New System.Windows.Forms.PictureBox()
        Me.picLast3 = New System.Windows.Forms.PictureBox()
        CType(Me.ScheduleGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLast3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLast2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLast1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNextAway, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScheduleGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNextHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSchedBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSchedHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNextGame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLast3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labLastResult3
        '
        Me.labLastResult3.AutoSize = True
        Me.labLastResult3.BackColor = System.Drawing.Color.Transparent
        Me.labLastResult3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastResult3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labLastResult3.Location = New System.Drawing.Point(703, 501)
        Me.labLastResult3.Name = "labLastResult3"
        Me.labLastResult3.Size = New System.Drawing.Size(52, 22)
        Me.labLastResult3.TabIndex = 324
        Me.labLastResult3.Text = "Date"
        '
        'labLastResult2
        '
        Me.labLastResult2.AutoSize = True
        Me.labLastResult2.BackColor = System.Drawing.Color.Transparent
        Me.labLastResult2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastResult2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labLastResult2.Location = New System.Drawing.Point(703, 446)
        Me.labLastResult2.Name = "labLastResult2"
        Me.labLastResult2.Size = New System.Drawing.Size(52, 22)
        Me.labLastResult2.TabIndex = 323
        Me.labLastResult2.Text = "Date"
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labDate.Location = New System.Drawing.Point(525, 190)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(37, 16)
        Me.labDate.TabIndex = 313
        Me.labDate.Text = "Date"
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
        Me.cmbTeams.TabIndex = 312
        '
        'ScheduleGrid
        '
        Me.ScheduleGrid.AllowUserToAddRows = False
        Me.ScheduleGrid.AllowUserToDeleteRows = False
        Me.ScheduleGrid.AllowUserToResizeColumns = False
        Me.ScheduleGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.ScheduleGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.ScheduleGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.ScheduleGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ScheduleGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.ScheduleGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ScheduleGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.ScheduleGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ScheduleGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ScheduleGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.ScheduleGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ScheduleGrid.Location = New System.Drawing.Point(16, 219)
        Me.ScheduleGrid.MultiSelect = False
        Me.ScheduleGrid.Name = "ScheduleGrid"
        Me.ScheduleGrid.ReadOnly = True
        Me.ScheduleGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ScheduleGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.ScheduleGrid.RowHeadersVisible = False
        Me.ScheduleGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ScheduleGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ScheduleGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ScheduleGrid.Size = New System.Drawing.Size(408, 333)
        Me.ScheduleGrid.TabIndex = 311
        '
        'imgLast3
        '
        Me.imgLast3.BackColor = System.Drawing.Color.Transparent
        Me.imgLast3.Location = New System.Drawing.Point(933, 489)
        Me.imgLast3.Name = "imgLast3"
        Me.imgLast3.Size = New System.Drawing.Size(51, 51)
        Me.imgLast3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLast3.TabIndex = 308
        Me.imgLast3.TabStop = False
        '
        'imgLast2
        '
        Me.imgLast2.BackColor = System.Drawing.Color.Transparent
        Me.imgLast2.Location = New System.Drawing.Point(933, 434)
        Me.imgLast2.Name = "imgLast2"
        Me.imgLast2.Size = New System.Drawing.Size(51, 51)
        Me.imgLast2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLast2.TabIndex = 307
        Me.imgLast2.TabStop = False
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
        Me.cmbConferences.TabIndex = 309
        '
        'imgLast1
        '
        Me.imgLast1.BackColor = System.Drawing.Color.Transparent
        Me.imgLast1.Location = New System.Drawing.Point(933, 379)
        Me.imgLast1.Name = "imgLast1"
        Me.imgLast1.Size = New System.Drawing.Size(51, 51)
        Me.imgLast1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLast1.TabIndex = 306
        Me.imgLast1.TabStop = False
        '
        'imgNextAway
        '
        Me.imgNextAway.BackColor = System.Drawing.Color.Transparent
        Me.imgNextAway.Location = New System.Drawing.Point(515, 211)
        Me.imgNextAway.Name = "imgNextAway"
        Me.imgNextAway.Size = New System.Drawing.Size(100, 100)
        Me.imgNextAway.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNextAway.TabIndex = 305
        Me.imgNextAway.TabStop = False
        '
        'labLastDate3
        '
        Me.labLastDate3.AutoSize = True
        Me.labLastDate3.BackColor = System.Drawing.Color.Transparent
        Me.labLastDate3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastDate3.ForeColor = System.Drawing.Color.White
        Me.labLastDate3.Location = New System.Drawing.Point(462, 501)
        Me.labLastDate3.Name = "labLastDate3"
        Me.labLastDate3.Size = New System.Drawing.Size(52, 22)
        Me.labLastDate3.TabIndex = 321
        Me.labLastDate3.Text = "Date"
        '
        'labLastDate2
        '
        Me.labLastDate2.AutoSize = True
        Me.labLastDate2.BackColor = System.Drawing.Color.Transparent
        Me.labLastDate2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastDate2.ForeColor = System.Drawing.Color.White
        Me.labLastDate2.Location = New System.Drawing.Point(462, 446)
        Me.labLastDate2.Name = "labLastDate2"
        Me.labLastDate2.Size = New System.Drawing.Size(52, 22)
        Me.labLastDate2.TabIndex = 320
        Me.labLastDate2.Text = "Date"
        '
        'labLastDate1
        '
        Me.labLastDate1.AutoSize = True
        Me.labLastDate1.BackColor = System.Drawing.Color.Transparent
        Me.labLastDate1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastDate1.ForeColor = System.Drawing.Color.White
        Me.labLastDate1.Location = New System.Drawing.Point(462, 391)
        Me.labLastDate1.Name = "labLastDate1"
        Me.labLastDate1.Size = New System.Drawing.Size(52, 22)
        Me.labLastDate1.TabIndex = 319
        Me.labLastDate1.Text = "Date"
        '
        'labNextHomeRec
        '
        Me.labNextHomeRec.BackColor = System.Drawing.Color.Transparent
        Me.labNextHomeRec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNextHomeRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labNextHomeRec.Location = New System.Drawing.Point(845, 328)
        Me.labNextHomeRec.Name = "labNextHomeRec"
        Me.labNextHomeRec.Size = New System.Drawing.Size(125, 14)
        Me.labNextHomeRec.TabIndex = 318
        Me.labNextHomeRec.Text = "(0-0)"
        Me.labNextHomeRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ScheduleGridSource
        '
        '
        'labLastResult1
        '
        Me.labLastResult1.AutoSize = True
        Me.labLastResult1.BackColor = System.Drawing.Color.Transparent
        Me.labLastResult1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastResult1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labLastResult1.Location = New System.Drawing.Point(703, 391)
        Me.labLastResult1.Name = "labLastResult1"
        Me.labLastResult1.Size = New System.Drawing.Size(52, 22)
        Me.labLastResult1.TabIndex = 322
        Me.labLastResult1.Text = "Date"
        '
        'labNextHome
        '
        Me.labNextHome.BackColor = System.Drawing.Color.Transparent
        Me.labNextHome.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNextHome.ForeColor = System.Drawing.Color.White
        Me.labNextHome.Location = New System.Drawing.Point(822, 312)
        Me.labNextHome.Name = "labNextHome"
        Me.labNextHome.Size = New System.Drawing.Size(175, 14)
        Me.labNextHome.TabIndex = 317
        Me.labNextHome.Text = "Home Team"
        Me.labNextHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labNextAwayRec
        '
        Me.labNextAwayRec.BackColor = System.Drawing.Color.Transparent
        Me.labNextAwayRec.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNextAwayRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labNextAwayRec.Location = New System.Drawing.Point(507, 328)
        Me.labNextAwayRec.Name = "labNextAwayRec"
        Me.labNextAwayRec.Size = New System.Drawing.Size(125, 14)
        Me.labNextAwayRec.TabIndex = 316
        Me.labNextAwayRec.Text = "(0-0)"
        Me.labNextAwayRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labNextAway
        '
        Me.labNextAway.BackColor = System.Drawing.Color.Transparent
        Me.labNextAway.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNextAway.ForeColor = System.Drawing.Color.White
        Me.labNextAway.Location = New System.Drawing.Point(482, 312)
        Me.labNextAway.Name = "labNextAway"
        Me.labNextAway.Size = New System.Drawing.Size(175, 14)
        Me.labNextAway.TabIndex = 315
        Me.labNextAway.Text = "Away Team"
        Me.labNextAway.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgNextHome
        '
        Me.imgNextHome.BackColor = System.Drawing.Color.Transparent
        Me.imgNextHome.Location = New System.Drawing.Point(853, 211)
        Me.imgNextHome.Name = "imgNextHome"
        Me.imgNextHome.Size = New System.Drawing.Size(100, 100)
        Me.imgNextHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgNextHome.TabIndex = 314
        Me.imgNextHome.TabStop = False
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
        Me.labTeamName.TabIndex = 585
        Me.labTeamName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 583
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
        Me.imgHeader.TabIndex = 584
        Me.imgHeader.TabStop = False
        '
        'picSchedBase
        '
        Me.picSchedBase.BackColor = System.Drawing.Color.Transparent
        Me.picSchedBase.BackgroundImage = CType(resources.GetObject("picSchedBase.BackgroundImage"), System.Drawing.Image)
        Me.picSchedBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSchedBase.Location = New System.Drawing.Point(10, 182)
        Me.picSchedBase.Name = "picSchedBase"
        Me.picSchedBase.Size = New System.Drawing.Size(420, 375)
        Me.picSchedBase.TabIndex = 586
        Me.picSchedBase.TabStop = False
        '
        'picSchedHead
        '
        Me.picSchedHead.BackColor = System.Drawing.Color.Transparent
        Me.picSchedHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picSchedHead.Image = CType(resources.GetObject("picSchedHead.Image"), System.Drawing.Image)
        Me.picSchedHead.Location = New System.Drawing.Point(10, 182)
        Me.picSchedHead.Name = "picSchedHead"
        Me.picSchedHead.Size = New System.Drawing.Size(420, 375)
        Me.picSchedHead.TabIndex = 587
        Me.picSchedHead.TabStop = False
        '
        'picNextGame
        '
        Me.picNextGame.BackColor = System.Drawing.Color.Transparent
        Me.picNextGame.Image = CType(resources.GetObject("picNextGame.Image"), System.Drawing.Image)
        Me.picNextGame.Location = New System.Drawing.Point(436, 186)
        Me.picNextGame.Name = "picNextGame"
        Me.picNextGame.Size = New System.Drawing.Size(570, 160)
        Me.picNextGame.TabIndex = 588
        Me.picNextGame.TabStop = False
        '
        'picLast3
        '
        Me.picLast3.BackColor = System.Drawing.Color.Transparent
        Me.picLast3.Image = CType(resources.GetObject("picLast3.Image"), System.Drawing.Image)
        Me.picLast3.Location = New System.Drawing.Point(436, 348)
        Me.picLast3.Name = "picLast3"
        Me.picLast3.Size = New System.Drawing.Size(570, 206)
        Me.picLast3.TabIndex = 589
        Me.picLast3.TabStop = False
        '
        'frmTeamSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labLastResult3)
        Me.Controls.Add(Me.labLastResult2)
        Me.Controls.Add(Me.labDate)
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.ScheduleGrid)
        Me.Controls.Add(Me.imgLast3)
        Me.Controls.Add(Me.imgLast2)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.imgLast1)
        Me.Controls.Add(Me.imgNextAway)
        Me.Controls.Add(Me.labLastDate3)
        Me.Controls.Add(Me.labLastDate2)
        Me.Controls.Add(Me.labLastDate1)
        Me.Controls.Add(Me.labNextHomeRec)
        Me.Controls.Add(Me.labLastResult1)
        Me.Controls.Add(Me.labNextHome)
        Me.Controls.Add(Me.labNextAwayRec)
        Me.Controls.Add(Me.labNextAway)
        Me.Controls.Add(Me.imgNextHome)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.picSchedHead)
        Me.Controls.Add(Me.picSchedBase)
        Me.Controls.Add(Me.picNextGame)
        Me.Controls.Add(Me.picLast3)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmTeamSchedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.ScheduleGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLast3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLast2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLast1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNextAway, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScheduleGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNextHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSchedBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSchedHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNextGame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLast3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labLastResult3 As System.Windows.Forms.Label
    Friend WithEvents labLastResult2 As System.Windows.Forms.Label
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents cmbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents ScheduleGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgLast3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLast2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents imgLast1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgNextAway As System.Windows.Forms.PictureBox
    Friend WithEvents labLastDate3 As System.Windows.Forms.Label
    Friend WithEvents labLastDate2 As System.Windows.Forms.Label
    Friend WithEvents labLastDate1 As System.Windows.Forms.Label
    Friend WithEvents labNextHomeRec As System.Windows.Forms.Label
    Friend WithEvents ScheduleGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents labLastResult1 As System.Windows.Forms.Label
    Friend WithEvents labNextHome As System.Windows.Forms.Label
    Friend WithEvents labNextAwayRec As System.Windows.Forms.Label
    Friend WithEvents labNextAway As System.Windows.Forms.Label
    Friend WithEvents imgNextHome As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents picSchedBase As System.Windows.Forms.PictureBox
    Friend WithEvents picSchedHead As System.Windows.Forms.PictureBox
    Friend WithEvents picNextGame As System.Windows.Forms.PictureBox
    Friend WithEvents picLast3 As System.Windows.Forms.PictureBox
End Class
