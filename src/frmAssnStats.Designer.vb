<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAssnStats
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
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAssnStats))
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgPPG = New System.Windows.Forms.PictureBox()
        Me.PPGGrid = New System.Windows.Forms.DataGridView()
        Me.PPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.APGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FGPGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgPPGTeam = New System.Windows.Forms.PictureBox()
        Me.imgRPGTeam = New System.Windows.Forms.PictureBox()
        Me.RPGGrid = New System.Windows.Forms.DataGridView()
        Me.imgRPG = New System.Windows.Forms.PictureBox()
        Me.imgBPGTeam = New System.Windows.Forms.PictureBox()
        Me.BPGGrid = New System.Windows.Forms.DataGridView()
        Me.imgBPG = New System.Windows.Forms.PictureBox()
        Me.imgAPGTeam = New System.Windows.Forms.PictureBox()
        Me.APGGrid = New System.Windows.Forms.DataGridView()
        Me.imgAPG = New System.Windows.Forms.PictureBox()
        Me.imgSPGTeam = New System.Windows.Forms.PictureBox()
        Me.SPGGrid = New System.Windows.Forms.DataGridView()
        Me.imgSPG = New System.Windows.Forms.PictureBox()
        Me.imgFGPTeam = New System.Windows.Forms.PictureBox()
        Me.FGPGrid = New System.Windows.Forms.DataGridView()
        Me.imgFGP = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.cmbConference = New System.Windows.Forms.ComboBox()
        Me.chk50 = New System.Windows.Forms.CheckBox()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.chkYear1 = New System.Windows.Forms.CheckBox()
        Me.chkYear3 = New System.Windows.Forms.CheckBox()
        Me.chkPosition1 = New System.Windows.Forms.CheckBox()
        Me.chkPosition5 = New System.Windows.Forms.CheckBox()
        Me.chkPosition4 = New System.Windows.Forms.CheckBox()
        Me.chkPosition3 = New System.Windows.Forms.CheckBox()
        Me.chkPosition2 = New System.Windows.Forms.CheckBox()
        Me.chkYear2 = New System.Windows.Forms.CheckBox()
        Me.chkYear4 = New System.Windows.Forms.CheckBox()
        Me.cmbStat = New System.Windows.Forms.ComboBox()
        Me.fraStats = New System.Windows.Forms.Panel()
        Me.labTourn3 = New System.Windows.Forms.Label()
        Me.labTourn2 = New System.Windows.Forms.Label()
        Me.labTourn1 = New System.Windows.Forms.Label()
        Me.chkTourn3 = New System.Windows.Forms.CheckBox()
        Me.chkTourn2 = New System.Windows.Forms.CheckBox()
        Me.chkPerGame = New System.Windows.Forms.CheckBox()
        Me.chkStatTotal = New System.Windows.Forms.CheckBox()
        Me.chkTourn1 = New System.Windows.Forms.CheckBox()
        Me.chkRegSeason = New System.Windows.Forms.CheckBox()
        Me.StatGrid = New System.Windows.Forms.DataGridView()
        Me.StatGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.labConf = New System.Windows.Forms.Label()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgPPG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.APGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FGPGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRPG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBPG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.APGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSPG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFGPTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FGPGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFGP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStats.SuspendLayout()
        CType(Me.StatGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgPPG
        '
        Me.imgPPG.BackColor = System.Drawing.Color.Transparent
        Me.imgPPG.Location = New System.Drawing.Point(12, 220)
        Me.imgPPG.Name = "imgPPG"
        Me.imgPPG.Size = New System.Drawing.Size(65, 90)
        Me.imgPPG.TabIndex = 369
        Me.imgPPG.TabStop = False
        '
        'PPGGrid
        '
        Me.PPGGrid.AllowUserToAddRows = False
        Me.PPGGrid.AllowUserToDeleteRows = False
        Me.PPGGrid.AllowUserToResizeColumns = False
        Me.PPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle36
        Me.PPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.PPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.PPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.PPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PPGGrid.DefaultCellStyle = DataGridViewCellStyle38
        Me.PPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PPGGrid.Location = New System.Drawing.Point(93, 228)
        Me.PPGGrid.MultiSelect = False
        Me.PPGGrid.Name = "PPGGrid"
        Me.PPGGrid.ReadOnly = True
        Me.PPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.PPGGrid.RowHeadersVisible = False
        Me.PPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.PPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.PPGGrid.TabIndex = 370
        '
        'imgPPGTeam
        '
        Me.imgPPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgPPGTeam.Location = New System.Drawing.Point(45, 311)
        Me.imgPPGTeam.Name = "imgPPGTeam"
        Me.imgPPGTeam.Size = New System.Drawing.Size(45, 45)
        Me.imgPPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPPGTeam.TabIndex = 371
        Me.imgPPGTeam.TabStop = False
        '
        'imgRPGTeam
        '
        Me.imgRPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgRPGTeam.Location = New System.Drawing.Point(45, 506)
        Me.imgRPGTeam.Name = "imgRPGTeam"
        Me.imgRPGTeam.Size = New System.Drawing.Size(45, 45)
        Me.imgRPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRPGTeam.TabIndex = 374
        Me.imgRPGTeam.TabStop = False
        '
        'RPGGrid
        '
        Me.RPGGrid.AllowUserToAddRows = False
        Me.RPGGrid.AllowUserToDeleteRows = False
        Me.RPGGrid.AllowUserToResizeColumns = False
        Me.RPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle39
        Me.RPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.RPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.RPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.RPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RPGGrid.DefaultCellStyle = DataGridViewCellStyle41
        Me.RPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.RPGGrid.Location = New System.Drawing.Point(93, 423)
        Me.RPGGrid.MultiSelect = False
        Me.RPGGrid.Name = "RPGGrid"
        Me.RPGGrid.ReadOnly = True
        Me.RPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle42
        Me.RPGGrid.RowHeadersVisible = False
        Me.RPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.RPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.RPGGrid.TabIndex = 373
        '
        'imgRPG
        '
        Me.imgRPG.BackColor = System.Drawing.Color.Transparent
        Me.imgRPG.Location = New System.Drawing.Point(12, 415)
        Me.imgRPG.Name = "imgRPG"
        Me.imgRPG.Size = New System.Drawing.Size(65, 90)
        Me.imgRPG.TabIndex = 372
        Me.imgRPG.TabStop = False
        '
        'imgBPGTeam
        '
        Me.imgBPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgBPGTeam.Location = New System.Drawing.Point(382, 506)
        Me.imgBPGTeam.Name = "imgBPGTeam"
        Me.imgBPGTeam.Size = New System.Drawing.Size(45, 45)
        Me.imgBPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBPGTeam.TabIndex = 380
        Me.imgBPGTeam.TabStop = False
        '
        'BPGGrid
        '
        Me.BPGGrid.AllowUserToAddRows = False
        Me.BPGGrid.AllowUserToDeleteRows = False
        Me.BPGGrid.AllowUserToResizeColumns = False
        Me.BPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        Me.BPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.BPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.BPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BPGGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.BPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.BPGGrid.Location = New System.Drawing.Point(430, 423)
        Me.BPGGrid.MultiSelect = False
        Me.BPGGrid.Name = "BPGGrid"
        Me.BPGGrid.ReadOnly = True
        Me.BPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.BPGGrid.RowHeadersVisible = False
        Me.BPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.BPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.BPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.BPGGrid.TabIndex = 379
        '
        'imgBPG
        '
        Me.imgBPG.BackColor = System.Drawing.Color.Transparent
        Me.imgBPG.Location = New System.Drawing.Point(349, 415)
        Me.imgBPG.Name = "imgBPG"
        Me.imgBPG.Size = New System.Drawing.Size(65, 90)
        Me.imgBPG.TabIndex = 378
        Me.imgBPG.TabStop = False
        '
        'imgAPGTeam
        '
        Me.imgAPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgAPGTeam.Location = New System.Drawing.Point(382, 311)
        Me.imgAPGTeam.Name = "imgAPGTeam"
        Me.imgAPGTeam.Size = New System.Drawing.Size(45, 45)
        Me.imgAPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAPGTeam.TabIndex = 377
        Me.imgAPGTeam.TabStop = False
        '
        'APGGrid
        '
        Me.APGGrid.AllowUserToAddRows = False
        Me.APGGrid.AllowUserToDeleteRows = False
        Me.APGGrid.AllowUserToResizeColumns = False
        Me.APGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.APGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.APGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.APGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.APGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.APGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.APGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.APGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.APGGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.APGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.APGGrid.Location = New System.Drawing.Point(431, 228)
        Me.APGGrid.MultiSelect = False
        Me.APGGrid.Name = "APGGrid"
        Me.APGGrid.ReadOnly = True
        Me.APGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.APGGrid.RowHeadersVisible = False
        Me.APGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.APGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.APGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.APGGrid.Size = New System.Drawing.Size(240, 132)
        Me.APGGrid.TabIndex = 376
        '
        'imgAPG
        '
        Me.imgAPG.BackColor = System.Drawing.Color.Transparent
        Me.imgAPG.Location = New System.Drawing.Point(349, 220)
        Me.imgAPG.Name = "imgAPG"
        Me.imgAPG.Size = New System.Drawing.Size(65, 90)
        Me.imgAPG.TabIndex = 375
        Me.imgAPG.TabStop = False
        '
        'imgSPGTeam
        '
        Me.imgSPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgSPGTeam.Location = New System.Drawing.Point(719, 506)
        Me.imgSPGTeam.Name = "imgSPGTeam"
        Me.imgSPGTeam.Size = New System.Drawing.Size(45, 45)
        Me.imgSPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSPGTeam.TabIndex = 386
        Me.imgSPGTeam.TabStop = False
        '
        'SPGGrid
        '
        Me.SPGGrid.AllowUserToAddRows = False
        Me.SPGGrid.AllowUserToDeleteRows = False
        Me.SPGGrid.AllowUserToResizeColumns = False
        Me.SPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.SPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.SPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.SPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.SPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SPGGrid.DefaultCellStyle = DataGridViewCellStyle11
        Me.SPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SPGGrid.Location = New System.Drawing.Point(767, 423)
        Me.SPGGrid.MultiSelect = False
        Me.SPGGrid.Name = "SPGGrid"
        Me.SPGGrid.ReadOnly = True
        Me.SPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.SPGGrid.RowHeadersVisible = False
        Me.SPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.SPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.SPGGrid.TabIndex = 385
        '
        'imgSPG
        '
        Me.imgSPG.BackColor = System.Drawing.Color.Transparent
        Me.imgSPG.Location = New System.Drawing.Point(686, 415)
        Me.imgSPG.Name = "imgSPG"
        Me.imgSPG.Size = New System.Drawing.Size(65, 90)
        Me.imgSPG.TabIndex = 384
        Me.imgSPG.TabStop = False
        '
        'imgFGPTeam
        '
        Me.imgFGPTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgFGPTeam.Location = New System.Drawing.Point(719, 311)
        Me.imgFGPTeam.Name = "imgFGPTeam"
        Me.imgFGPTeam.Size = New System.Drawing.Size(45, 45)
        Me.imgFGPTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgFGPTeam.TabIndex = 383
        Me.imgFGPTeam.TabStop = False
        '
        'FGPGrid
        '
        Me.FGPGrid.AllowUserToAddRows = False
        Me.FGPGrid.AllowUserToDeleteRows = False
        Me.FGPGrid.AllowUserToResizeColumns = False
        Me.FGPGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FGPGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.FGPGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.FGPGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGPGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.FGPGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle45.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGPGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle45
        Me.FGPGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGPGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle46.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGPGrid.DefaultCellStyle = DataGridViewCellStyle46
        Me.FGPGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.FGPGrid.Location = New System.Drawing.Point(767, 228)
        Me.FGPGrid.MultiSelect = False
        Me.FGPGrid.Name = "FGPGrid"
        Me.FGPGrid.ReadOnly = True
        Me.FGPGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle47.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGPGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.FGPGrid.RowHeadersVisible = False
        Me.FGPGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.FGPGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FGPGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGPGrid.Size = New System.Drawing.Size(240, 132)
        Me.FGPGrid.TabIndex = 382
        '
        'imgFGP
        '
        Me.imgFGP.BackColor = System.Drawing.Color.Transparent
        Me.imgFGP.Location = New System.Drawing.Point(686, 220)
        Me.imgFGP.Name = "imgFGP"
        Me.imgFGP.Size = New System.Drawing.Size(65, 90)
        Me.imgFGP.TabIndex = 381
        Me.imgFGP.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 388
        Me.imgLogo.TabStop = False
        '
        'cmbConference
        '
        Me.cmbConference.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConference.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbConference.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConference.FormattingEnabled = True
        Me.cmbConference.Location = New System.Drawing.Point(39, 76)
        Me.cmbConference.Name = "cmbConference"
        Me.cmbConference.Size = New System.Drawing.Size(202, 22)
        Me.cmbConference.TabIndex = 387
        '
        'chk50
        '
        Me.chk50.AutoSize = True
        Me.chk50.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chk50.Location = New System.Drawing.Point(413, 204)
        Me.chk50.Name = "chk50"
        Me.chk50.Size = New System.Drawing.Size(15, 14)
        Me.chk50.TabIndex = 397
        Me.chk50.UseVisualStyleBackColor = False
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAll.Checked = True
        Me.chkAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAll.Location = New System.Drawing.Point(363, 204)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(15, 14)
        Me.chkAll.TabIndex = 396
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'chkYear1
        '
        Me.chkYear1.AutoSize = True
        Me.chkYear1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear1.Checked = True
        Me.chkYear1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear1.Location = New System.Drawing.Point(363, 114)
        Me.chkYear1.Name = "chkYear1"
        Me.chkYear1.Size = New System.Drawing.Size(15, 14)
        Me.chkYear1.TabIndex = 395
        Me.chkYear1.UseVisualStyleBackColor = False
        '
        'chkYear3
        '
        Me.chkYear3.AutoSize = True
        Me.chkYear3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear3.Checked = True
        Me.chkYear3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear3.Location = New System.Drawing.Point(465, 114)
        Me.chkYear3.Name = "chkYear3"
        Me.chkYear3.Size = New System.Drawing.Size(15, 14)
        Me.chkYear3.TabIndex = 394
        Me.chkYear3.UseVisualStyleBackColor = False
        '
        'chkPosition1
        '
        Me.chkPosition1.AutoSize = True
        Me.chkPosition1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition1.Checked = True
        Me.chkPosition1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition1.Location = New System.Drawing.Point(363, 160)
        Me.chkPosition1.Name = "chkPosition1"
        Me.chkPosition1.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition1.TabIndex = 389
        Me.chkPosition1.UseVisualStyleBackColor = False
        '
        'chkPosition5
        '
        Me.chkPosition5.AutoSize = True
        Me.chkPosition5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition5.Checked = True
        Me.chkPosition5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition5.Location = New System.Drawing.Point(563, 114)
        Me.chkPosition5.Name = "chkPosition5"
        Me.chkPosition5.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition5.TabIndex = 393
        Me.chkPosition5.UseVisualStyleBackColor = False
        '
        'chkPosition4
        '
        Me.chkPosition4.AutoSize = True
        Me.chkPosition4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition4.Checked = True
        Me.chkPosition4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition4.Location = New System.Drawing.Point(514, 160)
        Me.chkPosition4.Name = "chkPosition4"
        Me.chkPosition4.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition4.TabIndex = 392
        Me.chkPosition4.UseVisualStyleBackColor = False
        '
        'chkPosition3
        '
        Me.chkPosition3.AutoSize = True
        Me.chkPosition3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition3.Checked = True
        Me.chkPosition3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition3.Location = New System.Drawing.Point(465, 160)
        Me.chkPosition3.Name = "chkPosition3"
        Me.chkPosition3.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition3.TabIndex = 391
        Me.chkPosition3.UseVisualStyleBackColor = False
        '
        'chkPosition2
        '
        Me.chkPosition2.AutoSize = True
        Me.chkPosition2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition2.Checked = True
        Me.chkPosition2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition2.Location = New System.Drawing.Point(413, 160)
        Me.chkPosition2.Name = "chkPosition2"
        Me.chkPosition2.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition2.TabIndex = 390
        Me.chkPosition2.UseVisualStyleBackColor = False
        '
        'chkYear2
        '
        Me.chkYear2.AutoSize = True
        Me.chkYear2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear2.Checked = True
        Me.chkYear2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear2.Location = New System.Drawing.Point(413, 114)
        Me.chkYear2.Name = "chkYear2"
        Me.chkYear2.Size = New System.Drawing.Size(15, 14)
        Me.chkYear2.TabIndex = 398
        Me.chkYear2.UseVisualStyleBackColor = False
        '
        'chkYear4
        '
        Me.chkYear4.AutoSize = True
        Me.chkYear4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear4.Checked = True
        Me.chkYear4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear4.Location = New System.Drawing.Point(514, 114)
        Me.chkYear4.Name = "chkYear4"
        Me.chkYear4.Size = New System.Drawing.Size(15, 14)
        Me.chkYear4.TabIndex = 399
        Me.chkYear4.UseVisualStyleBackColor = False
        '
        'cmbStat
        '
        Me.cmbStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbStat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStat.FormattingEnabled = True
        Me.cmbStat.Location = New System.Drawing.Point(356, 33)
        Me.cmbStat.Name = "cmbStat"
        Me.cmbStat.Size = New System.Drawing.Size(231, 22)
        Me.cmbStat.TabIndex = 400
        '
        'fraStats
        '
        Me.fraStats.BackgroundImage = CType(resources.GetObject("fraStats.BackgroundImage"), System.Drawing.Image)
        Me.fraStats.Controls.Add(Me.labTourn3)
        Me.fraStats.Controls.Add(Me.labTourn2)
        Me.fraStats.Controls.Add(Me.labTourn1)
        Me.fraStats.Controls.Add(Me.chkTourn3)
        Me.fraStats.Controls.Add(Me.chkTourn2)
        Me.fraStats.Controls.Add(Me.chkPerGame)
        Me.fraStats.Controls.Add(Me.chkStatTotal)
        Me.fraStats.Controls.Add(Me.chkTourn1)
        Me.fraStats.Controls.Add(Me.chkRegSeason)
        Me.fraStats.Controls.Add(Me.StatGrid)
        Me.fraStats.Controls.Add(Me.cmbStat)
        Me.fraStats.Controls.Add(Me.chkYear4)
        Me.fraStats.Controls.Add(Me.chkYear2)
        Me.fraStats.Controls.Add(Me.chk50)
        Me.fraStats.Controls.Add(Me.chkAll)
        Me.fraStats.Controls.Add(Me.chkYear1)
        Me.fraStats.Controls.Add(Me.chkYear3)
        Me.fraStats.Controls.Add(Me.chkPosition1)
        Me.fraStats.Controls.Add(Me.chkPosition5)
        Me.fraStats.Controls.Add(Me.chkPosition4)
        Me.fraStats.Controls.Add(Me.chkPosition3)
        Me.fraStats.Controls.Add(Me.chkPosition2)
        Me.fraStats.Location = New System.Drawing.Point(162, 191)
        Me.fraStats.Name = "fraStats"
        Me.fraStats.Size = New System.Drawing.Size(673, 375)
        Me.fraStats.TabIndex = 401
        Me.fraStats.Visible = False
        '
        'labTourn3
        '
        Me.labTourn3.AutoSize = True
        Me.labTourn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.labTourn3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourn3.ForeColor = System.Drawing.Color.White
        Me.labTourn3.Location = New System.Drawing.Point(380, 348)
        Me.labTourn3.Name = "labTourn3"
        Me.labTourn3.Size = New System.Drawing.Size(38, 14)
        Me.labTourn3.TabIndex = 410
        Me.labTourn3.Text = "NCAA"
        '
        'labTourn2
        '
        Me.labTourn2.AutoSize = True
        Me.labTourn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.labTourn2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourn2.ForeColor = System.Drawing.Color.White
        Me.labTourn2.Location = New System.Drawing.Point(380, 328)
        Me.labTourn2.Name = "labTourn2"
        Me.labTourn2.Size = New System.Drawing.Size(38, 14)
        Me.labTourn2.TabIndex = 409
        Me.labTourn2.Text = "NCAA"
        '
        'labTourn1
        '
        Me.labTourn1.AutoSize = True
        Me.labTourn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.labTourn1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourn1.ForeColor = System.Drawing.Color.White
        Me.labTourn1.Location = New System.Drawing.Point(380, 308)
        Me.labTourn1.Name = "labTourn1"
        Me.labTourn1.Size = New System.Drawing.Size(38, 14)
        Me.labTourn1.TabIndex = 408
        Me.labTourn1.Text = "NCAA"
        '
        'chkTourn3
        '
        Me.chkTourn3.AutoSize = True
        Me.chkTourn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTourn3.Location = New System.Drawing.Point(362, 348)
        Me.chkTourn3.Name = "chkTourn3"
        Me.chkTourn3.Size = New System.Drawing.Size(15, 14)
        Me.chkTourn3.TabIndex = 407
        Me.chkTourn3.UseVisualStyleBackColor = False
        '
        'chkTourn2
        '
        Me.chkTourn2.AutoSize = True
        Me.chkTourn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTourn2.Location = New System.Drawing.Point(362, 328)
        Me.chkTourn2.Name = "chkTourn2"
        Me.chkTourn2.Size = New System.Drawing.Size(15, 14)
        Me.chkTourn2.TabIndex = 406
        Me.chkTourn2.UseVisualStyleBackColor = False
        '
        'chkPerGame
        '
        Me.chkPerGame.AutoSize = True
        Me.chkPerGame.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPerGame.Checked = True
        Me.chkPerGame.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPerGame.Location = New System.Drawing.Point(472, 256)
        Me.chkPerGame.Name = "chkPerGame"
        Me.chkPerGame.Size = New System.Drawing.Size(15, 14)
        Me.chkPerGame.TabIndex = 405
        Me.chkPerGame.UseVisualStyleBackColor = False
        '
        'chkStatTotal
        '
        Me.chkStatTotal.AutoSize = True
        Me.chkStatTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkStatTotal.Location = New System.Drawing.Point(363, 256)
        Me.chkStatTotal.Name = "chkStatTotal"
        Me.chkStatTotal.Size = New System.Drawing.Size(15, 14)
        Me.chkStatTotal.TabIndex = 404
        Me.chkStatTotal.UseVisualStyleBackColor = False
        '
        'chkTourn1
        '
        Me.chkTourn1.AutoSize = True
        Me.chkTourn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTourn1.Location = New System.Drawing.Point(362, 309)
        Me.chkTourn1.Name = "chkTourn1"
        Me.chkTourn1.Size = New System.Drawing.Size(15, 14)
        Me.chkTourn1.TabIndex = 403
        Me.chkTourn1.UseVisualStyleBackColor = False
        '
        'chkRegSeason
        '
        Me.chkRegSeason.AutoSize = True
        Me.chkRegSeason.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRegSeason.Checked = True
        Me.chkRegSeason.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegSeason.Location = New System.Drawing.Point(362, 290)
        Me.chkRegSeason.Name = "chkRegSeason"
        Me.chkRegSeason.Size = New System.Drawing.Size(15, 14)
        Me.chkRegSeason.TabIndex = 402
        Me.chkRegSeason.UseVisualStyleBackColor = False
        '
        'StatGrid
        '
        Me.StatGrid.AllowUserToAddRows = False
        Me.StatGrid.AllowUserToDeleteRows = False
        Me.StatGrid.AllowUserToResizeColumns = False
        Me.StatGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle44
        Me.StatGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.StatGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.StatGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.StatGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StatGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatGrid.DefaultCellStyle = DataGridViewCellStyle15
        Me.StatGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.StatGrid.Location = New System.Drawing.Point(25, 41)
        Me.StatGrid.MultiSelect = False
        Me.StatGrid.Name = "StatGrid"
        Me.StatGrid.ReadOnly = True
        Me.StatGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.StatGrid.RowHeadersVisible = False
        Me.StatGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.StatGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.StatGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatGrid.Size = New System.Drawing.Size(276, 325)
        Me.StatGrid.TabIndex = 401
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
        Me.imgHeader.TabIndex = 430
        Me.imgHeader.TabStop = False
        '
        'labConf
        '
        Me.labConf.AutoSize = True
        Me.labConf.BackColor = System.Drawing.Color.Transparent
        Me.labConf.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConf.Location = New System.Drawing.Point(728, 100)
        Me.labConf.Name = "labConf"
        Me.labConf.Size = New System.Drawing.Size(107, 34)
        Me.labConf.TabIndex = 431
        Me.labConf.Text = "Label1"
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.BackgroundImage = CType(resources.GetObject("imgBase.BackgroundImage"), System.Drawing.Image)
        Me.imgBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBase.Location = New System.Drawing.Point(0, 180)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 392)
        Me.imgBase.TabIndex = 432
        Me.imgBase.TabStop = False
        '
        'frmAssnStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labConf)
        Me.Controls.Add(Me.fraStats)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.cmbConference)
        Me.Controls.Add(Me.imgSPGTeam)
        Me.Controls.Add(Me.SPGGrid)
        Me.Controls.Add(Me.imgSPG)
        Me.Controls.Add(Me.imgFGPTeam)
        Me.Controls.Add(Me.FGPGrid)
        Me.Controls.Add(Me.imgFGP)
        Me.Controls.Add(Me.imgBPGTeam)
        Me.Controls.Add(Me.BPGGrid)
        Me.Controls.Add(Me.imgBPG)
        Me.Controls.Add(Me.imgAPGTeam)
        Me.Controls.Add(Me.APGGrid)
        Me.Controls.Add(Me.imgAPG)
        Me.Controls.Add(Me.imgRPGTeam)
        Me.Controls.Add(Me.RPGGrid)
        Me.Controls.Add(Me.imgRPG)
        Me.Controls.Add(Me.imgPPGTeam)
        Me.Controls.Add(Me.PPGGrid)
        Me.Controls.Add(Me.imgPPG)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBase)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmAssnStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgPPG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.APGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FGPGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRPG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBPG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.APGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSPG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFGPTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FGPGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFGP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStats.ResumeLayout(False)
        Me.fraStats.PerformLayout()
        CType(Me.StatGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgPPG As System.Windows.Forms.PictureBox
    Friend WithEvents PPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents APGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents FGPGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents RPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents BPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents SPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgPPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents imgRPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents RPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgRPG As System.Windows.Forms.PictureBox
    Friend WithEvents imgBPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents BPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgBPG As System.Windows.Forms.PictureBox
    Friend WithEvents imgAPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents APGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgAPG As System.Windows.Forms.PictureBox
    Friend WithEvents imgSPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents SPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgSPG As System.Windows.Forms.PictureBox
    Friend WithEvents imgFGPTeam As System.Windows.Forms.PictureBox
    Friend WithEvents FGPGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgFGP As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmbConference As System.Windows.Forms.ComboBox
    Friend WithEvents chk50 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear4 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbStat As System.Windows.Forms.ComboBox
    Friend WithEvents fraStats As System.Windows.Forms.Panel
    Friend WithEvents StatGrid As System.Windows.Forms.DataGridView
    Friend WithEvents StatGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents chkTourn3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTourn2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPerGame As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatTotal As System.Windows.Forms.CheckBox
    Friend WithEvents chkTourn1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegSeason As System.Windows.Forms.CheckBox
    Friend WithEvents labTourn3 As System.Windows.Forms.Label
    Friend WithEvents labTourn2 As System.Windows.Forms.Label
    Friend WithEvents labTourn1 As System.Windows.Forms.Label
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents labConf As System.Windows.Forms.Label
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
End Class
