<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTeamStats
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTeamStats))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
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
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgFGPTeam = New System.Windows.Forms.PictureBox()
        Me.chkPerGame = New System.Windows.Forms.CheckBox()
        Me.chkStatTotal = New System.Windows.Forms.CheckBox()
        Me.imgSPGTeam = New System.Windows.Forms.PictureBox()
        Me.cmbStat = New System.Windows.Forms.ComboBox()
        Me.fraStats = New System.Windows.Forms.Panel()
        Me.labTourn3 = New System.Windows.Forms.Label()
        Me.labTourn2 = New System.Windows.Forms.Label()
        Me.labTourn1 = New System.Windows.Forms.Label()
        Me.chkTourn3 = New System.Windows.Forms.CheckBox()
        Me.chkTourn2 = New System.Windows.Forms.CheckBox()
        Me.chkTourn1 = New System.Windows.Forms.CheckBox()
        Me.chkRegSeason = New System.Windows.Forms.CheckBox()
        Me.StatGrid = New System.Windows.Forms.DataGridView()
        Me.chkOppTeam = New System.Windows.Forms.CheckBox()
        Me.chkTeam = New System.Windows.Forms.CheckBox()
        Me.StatGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FGPGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.APGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgBPGTeam = New System.Windows.Forms.PictureBox()
        Me.RPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgAPGTeam = New System.Windows.Forms.PictureBox()
        Me.BPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SPGGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgRPGTeam = New System.Windows.Forms.PictureBox()
        Me.imgPPGTeam = New System.Windows.Forms.PictureBox()
        Me.labConf = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.cmbConference = New System.Windows.Forms.ComboBox()
        Me.SPGGrid = New System.Windows.Forms.DataGridView()
        Me.FGPGrid = New System.Windows.Forms.DataGridView()
        Me.BPGGrid = New System.Windows.Forms.DataGridView()
        Me.APGGrid = New System.Windows.Forms.DataGridView()
        Me.RPGGrid = New System.Windows.Forms.DataGridView()
        Me.PPGGrid = New System.Windows.Forms.DataGridView()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgFGPTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStats.SuspendLayout()
        CType(Me.StatGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FGPGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.APGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPGGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPPGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FGPGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.APGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PPGGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgFGPTeam
        '
        Me.imgFGPTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgFGPTeam.Location = New System.Drawing.Point(690, 226)
        Me.imgFGPTeam.Name = "imgFGPTeam"
        Me.imgFGPTeam.Size = New System.Drawing.Size(70, 70)
        Me.imgFGPTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgFGPTeam.TabIndex = 416
        Me.imgFGPTeam.TabStop = False
        '
        'chkPerGame
        '
        Me.chkPerGame.AutoSize = True
        Me.chkPerGame.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPerGame.Checked = True
        Me.chkPerGame.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPerGame.Location = New System.Drawing.Point(473, 145)
        Me.chkPerGame.Name = "chkPerGame"
        Me.chkPerGame.Size = New System.Drawing.Size(15, 14)
        Me.chkPerGame.TabIndex = 405
        Me.chkPerGame.UseVisualStyleBackColor = False
        '
        'chkStatTotal
        '
        Me.chkStatTotal.AutoSize = True
        Me.chkStatTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkStatTotal.Location = New System.Drawing.Point(364, 145)
        Me.chkStatTotal.Name = "chkStatTotal"
        Me.chkStatTotal.Size = New System.Drawing.Size(15, 14)
        Me.chkStatTotal.TabIndex = 404
        Me.chkStatTotal.UseVisualStyleBackColor = False
        '
        'imgSPGTeam
        '
        Me.imgSPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgSPGTeam.Location = New System.Drawing.Point(690, 421)
        Me.imgSPGTeam.Name = "imgSPGTeam"
        Me.imgSPGTeam.Size = New System.Drawing.Size(70, 70)
        Me.imgSPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgSPGTeam.TabIndex = 419
        Me.imgSPGTeam.TabStop = False
        '
        'cmbStat
        '
        Me.cmbStat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbStat.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbStat.FormattingEnabled = True
        Me.cmbStat.Location = New System.Drawing.Point(364, 66)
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
        Me.fraStats.Controls.Add(Me.chkTourn1)
        Me.fraStats.Controls.Add(Me.chkRegSeason)
        Me.fraStats.Controls.Add(Me.StatGrid)
        Me.fraStats.Controls.Add(Me.chkOppTeam)
        Me.fraStats.Controls.Add(Me.chkTeam)
        Me.fraStats.Controls.Add(Me.chkPerGame)
        Me.fraStats.Controls.Add(Me.chkStatTotal)
        Me.fraStats.Controls.Add(Me.cmbStat)
        Me.fraStats.Location = New System.Drawing.Point(184, 190)
        Me.fraStats.Name = "fraStats"
        Me.fraStats.Size = New System.Drawing.Size(673, 375)
        Me.fraStats.TabIndex = 422
        Me.fraStats.Visible = False
        '
        'labTourn3
        '
        Me.labTourn3.AutoSize = True
        Me.labTourn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.labTourn3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourn3.ForeColor = System.Drawing.Color.White
        Me.labTourn3.Location = New System.Drawing.Point(382, 289)
        Me.labTourn3.Name = "labTourn3"
        Me.labTourn3.Size = New System.Drawing.Size(38, 14)
        Me.labTourn3.TabIndex = 425
        Me.labTourn3.Text = "NCAA"
        '
        'labTourn2
        '
        Me.labTourn2.AutoSize = True
        Me.labTourn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.labTourn2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourn2.ForeColor = System.Drawing.Color.White
        Me.labTourn2.Location = New System.Drawing.Point(382, 269)
        Me.labTourn2.Name = "labTourn2"
        Me.labTourn2.Size = New System.Drawing.Size(38, 14)
        Me.labTourn2.TabIndex = 424
        Me.labTourn2.Text = "NCAA"
        '
        'labTourn1
        '
        Me.labTourn1.AutoSize = True
        Me.labTourn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.labTourn1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTourn1.ForeColor = System.Drawing.Color.White
        Me.labTourn1.Location = New System.Drawing.Point(382, 249)
        Me.labTourn1.Name = "labTourn1"
        Me.labTourn1.Size = New System.Drawing.Size(38, 14)
        Me.labTourn1.TabIndex = 423
        Me.labTourn1.Text = "NCAA"
        '
        'chkTourn3
        '
        Me.chkTourn3.AutoSize = True
        Me.chkTourn3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTourn3.Location = New System.Drawing.Point(364, 289)
        Me.chkTourn3.Name = "chkTourn3"
        Me.chkTourn3.Size = New System.Drawing.Size(15, 14)
        Me.chkTourn3.TabIndex = 422
        Me.chkTourn3.UseVisualStyleBackColor = False
        '
        'chkTourn2
        '
        Me.chkTourn2.AutoSize = True
        Me.chkTourn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTourn2.Location = New System.Drawing.Point(364, 269)
        Me.chkTourn2.Name = "chkTourn2"
        Me.chkTourn2.Size = New System.Drawing.Size(15, 14)
        Me.chkTourn2.TabIndex = 421
        Me.chkTourn2.UseVisualStyleBackColor = False
        '
        'chkTourn1
        '
        Me.chkTourn1.AutoSize = True
        Me.chkTourn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTourn1.Location = New System.Drawing.Point(364, 250)
        Me.chkTourn1.Name = "chkTourn1"
        Me.chkTourn1.Size = New System.Drawing.Size(15, 14)
        Me.chkTourn1.TabIndex = 420
        Me.chkTourn1.UseVisualStyleBackColor = False
        '
        'chkRegSeason
        '
        Me.chkRegSeason.AutoSize = True
        Me.chkRegSeason.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRegSeason.Checked = True
        Me.chkRegSeason.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRegSeason.Location = New System.Drawing.Point(364, 231)
        Me.chkRegSeason.Name = "chkRegSeason"
        Me.chkRegSeason.Size = New System.Drawing.Size(15, 14)
        Me.chkRegSeason.TabIndex = 419
        Me.chkRegSeason.UseVisualStyleBackColor = False
        '
        'StatGrid
        '
        Me.StatGrid.AllowUserToAddRows = False
        Me.StatGrid.AllowUserToDeleteRows = False
        Me.StatGrid.AllowUserToResizeColumns = False
        Me.StatGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StatGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.StatGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.StatGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StatGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.StatGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.StatGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StatGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StatGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.StatGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.StatGrid.Location = New System.Drawing.Point(23, 25)
        Me.StatGrid.MultiSelect = False
        Me.StatGrid.Name = "StatGrid"
        Me.StatGrid.ReadOnly = True
        Me.StatGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StatGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.StatGrid.RowHeadersVisible = False
        Me.StatGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.StatGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.StatGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StatGrid.Size = New System.Drawing.Size(276, 325)
        Me.StatGrid.TabIndex = 418
        '
        'chkOppTeam
        '
        Me.chkOppTeam.AutoSize = True
        Me.chkOppTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkOppTeam.Location = New System.Drawing.Point(473, 197)
        Me.chkOppTeam.Name = "chkOppTeam"
        Me.chkOppTeam.Size = New System.Drawing.Size(15, 14)
        Me.chkOppTeam.TabIndex = 417
        Me.chkOppTeam.UseVisualStyleBackColor = False
        '
        'chkTeam
        '
        Me.chkTeam.AutoSize = True
        Me.chkTeam.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkTeam.Checked = True
        Me.chkTeam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTeam.Location = New System.Drawing.Point(364, 197)
        Me.chkTeam.Name = "chkTeam"
        Me.chkTeam.Size = New System.Drawing.Size(15, 14)
        Me.chkTeam.TabIndex = 416
        Me.chkTeam.UseVisualStyleBackColor = False
        '
        'imgBPGTeam
        '
        Me.imgBPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgBPGTeam.Location = New System.Drawing.Point(350, 421)
        Me.imgBPGTeam.Name = "imgBPGTeam"
        Me.imgBPGTeam.Size = New System.Drawing.Size(70, 70)
        Me.imgBPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBPGTeam.TabIndex = 413
        Me.imgBPGTeam.TabStop = False
        '
        'imgAPGTeam
        '
        Me.imgAPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgAPGTeam.Location = New System.Drawing.Point(350, 226)
        Me.imgAPGTeam.Name = "imgAPGTeam"
        Me.imgAPGTeam.Size = New System.Drawing.Size(70, 70)
        Me.imgAPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAPGTeam.TabIndex = 410
        Me.imgAPGTeam.TabStop = False
        '
        'imgRPGTeam
        '
        Me.imgRPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgRPGTeam.Location = New System.Drawing.Point(12, 421)
        Me.imgRPGTeam.Name = "imgRPGTeam"
        Me.imgRPGTeam.Size = New System.Drawing.Size(70, 70)
        Me.imgRPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgRPGTeam.TabIndex = 407
        Me.imgRPGTeam.TabStop = False
        '
        'imgPPGTeam
        '
        Me.imgPPGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgPPGTeam.Location = New System.Drawing.Point(12, 226)
        Me.imgPPGTeam.Name = "imgPPGTeam"
        Me.imgPPGTeam.Size = New System.Drawing.Size(70, 70)
        Me.imgPPGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPPGTeam.TabIndex = 404
        Me.imgPPGTeam.TabStop = False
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
        Me.labConf.TabIndex = 442
        Me.labConf.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 440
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
        Me.cmbConference.TabIndex = 439
        '
        'SPGGrid
        '
        Me.SPGGrid.AllowUserToAddRows = False
        Me.SPGGrid.AllowUserToDeleteRows = False
        Me.SPGGrid.AllowUserToResizeColumns = False
        Me.SPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.SPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.SPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.SPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.SPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SPGGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.SPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SPGGrid.Location = New System.Drawing.Point(767, 424)
        Me.SPGGrid.MultiSelect = False
        Me.SPGGrid.Name = "SPGGrid"
        Me.SPGGrid.ReadOnly = True
        Me.SPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.SPGGrid.RowHeadersVisible = False
        Me.SPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.SPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.SPGGrid.TabIndex = 438
        '
        'FGPGrid
        '
        Me.FGPGrid.AllowUserToAddRows = False
        Me.FGPGrid.AllowUserToDeleteRows = False
        Me.FGPGrid.AllowUserToResizeColumns = False
        Me.FGPGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FGPGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.FGPGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.FGPGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.FGPGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.FGPGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGPGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.FGPGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.FGPGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FGPGrid.DefaultCellStyle = DataGridViewCellStyle11
        Me.FGPGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.FGPGrid.Location = New System.Drawing.Point(767, 229)
        Me.FGPGrid.MultiSelect = False
        Me.FGPGrid.Name = "FGPGrid"
        Me.FGPGrid.ReadOnly = True
        Me.FGPGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FGPGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.FGPGrid.RowHeadersVisible = False
        Me.FGPGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.FGPGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.FGPGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FGPGrid.Size = New System.Drawing.Size(240, 132)
        Me.FGPGrid.TabIndex = 437
        '
        'BPGGrid
        '
        Me.BPGGrid.AllowUserToAddRows = False
        Me.BPGGrid.AllowUserToDeleteRows = False
        Me.BPGGrid.AllowUserToResizeColumns = False
        Me.BPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.BPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.BPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.BPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.BPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.BPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.BPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.BPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BPGGrid.DefaultCellStyle = DataGridViewCellStyle15
        Me.BPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.BPGGrid.Location = New System.Drawing.Point(430, 424)
        Me.BPGGrid.MultiSelect = False
        Me.BPGGrid.Name = "BPGGrid"
        Me.BPGGrid.ReadOnly = True
        Me.BPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.BPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.BPGGrid.RowHeadersVisible = False
        Me.BPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.BPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.BPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.BPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.BPGGrid.TabIndex = 436
        '
        'APGGrid
        '
        Me.APGGrid.AllowUserToAddRows = False
        Me.APGGrid.AllowUserToDeleteRows = False
        Me.APGGrid.AllowUserToResizeColumns = False
        Me.APGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.APGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle17
        Me.APGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.APGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.APGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.APGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.APGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.APGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.APGGrid.DefaultCellStyle = DataGridViewCellStyle19
        Me.APGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.APGGrid.Location = New System.Drawing.Point(431, 229)
        Me.APGGrid.MultiSelect = False
        Me.APGGrid.Name = "APGGrid"
        Me.APGGrid.ReadOnly = True
        Me.APGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.APGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.APGGrid.RowHeadersVisible = False
        Me.APGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.APGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.APGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.APGGrid.Size = New System.Drawing.Size(240, 132)
        Me.APGGrid.TabIndex = 435
        '
        'RPGGrid
        '
        Me.RPGGrid.AllowUserToAddRows = False
        Me.RPGGrid.AllowUserToDeleteRows = False
        Me.RPGGrid.AllowUserToResizeColumns = False
        Me.RPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.RPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.RPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.RPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.RPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.RPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RPGGrid.DefaultCellStyle = DataGridViewCellStyle23
        Me.RPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.RPGGrid.Location = New System.Drawing.Point(93, 424)
        Me.RPGGrid.MultiSelect = False
        Me.RPGGrid.Name = "RPGGrid"
        Me.RPGGrid.ReadOnly = True
        Me.RPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.RPGGrid.RowHeadersVisible = False
        Me.RPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.RPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.RPGGrid.TabIndex = 434
        '
        'PPGGrid
        '
        Me.PPGGrid.AllowUserToAddRows = False
        Me.PPGGrid.AllowUserToDeleteRows = False
        Me.PPGGrid.AllowUserToResizeColumns = False
        Me.PPGGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PPGGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.PPGGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer), CType(CType(47, Byte), Integer))
        Me.PPGGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.PPGGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.PPGGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PPGGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.PPGGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.PPGGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.PPGGrid.DefaultCellStyle = DataGridViewCellStyle27
        Me.PPGGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.PPGGrid.Location = New System.Drawing.Point(93, 229)
        Me.PPGGrid.MultiSelect = False
        Me.PPGGrid.Name = "PPGGrid"
        Me.PPGGrid.ReadOnly = True
        Me.PPGGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PPGGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle28
        Me.PPGGrid.RowHeadersVisible = False
        Me.PPGGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.PPGGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.PPGGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.PPGGrid.Size = New System.Drawing.Size(240, 132)
        Me.PPGGrid.TabIndex = 433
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
        Me.imgHeader.TabIndex = 441
        Me.imgHeader.TabStop = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.BackgroundImage = CType(resources.GetObject("imgBase.BackgroundImage"), System.Drawing.Image)
        Me.imgBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgBase.Location = New System.Drawing.Point(0, 181)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 392)
        Me.imgBase.TabIndex = 443
        Me.imgBase.TabStop = False
        '
        'frmTeamStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraStats)
        Me.Controls.Add(Me.imgFGPTeam)
        Me.Controls.Add(Me.imgSPGTeam)
        Me.Controls.Add(Me.imgBPGTeam)
        Me.Controls.Add(Me.imgAPGTeam)
        Me.Controls.Add(Me.imgRPGTeam)
        Me.Controls.Add(Me.imgPPGTeam)
        Me.Controls.Add(Me.labConf)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.cmbConference)
        Me.Controls.Add(Me.SPGGrid)
        Me.Controls.Add(Me.FGPGrid)
        Me.Controls.Add(Me.BPGGrid)
        Me.Controls.Add(Me.APGGrid)
        Me.Controls.Add(Me.RPGGrid)
        Me.Controls.Add(Me.PPGGrid)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmTeamStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgFGPTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStats.ResumeLayout(False)
        Me.fraStats.PerformLayout()
        CType(Me.StatGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FGPGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.APGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPGGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPPGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FGPGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.APGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PPGGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgFGPTeam As System.Windows.Forms.PictureBox
    Friend WithEvents chkPerGame As System.Windows.Forms.CheckBox
    Friend WithEvents chkStatTotal As System.Windows.Forms.CheckBox
    Friend WithEvents imgSPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents cmbStat As System.Windows.Forms.ComboBox
    Friend WithEvents fraStats As System.Windows.Forms.Panel
    Friend WithEvents StatGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents FGPGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents PPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents APGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgBPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents RPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgAPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents BPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents SPGGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgRPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents imgPPGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents chkOppTeam As System.Windows.Forms.CheckBox
    Friend WithEvents chkTeam As System.Windows.Forms.CheckBox
    Friend WithEvents labConf As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmbConference As System.Windows.Forms.ComboBox
    Friend WithEvents SPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents FGPGrid As System.Windows.Forms.DataGridView
    Friend WithEvents BPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents APGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents RPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents PPGGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents StatGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labTourn3 As System.Windows.Forms.Label
    Friend WithEvents labTourn2 As System.Windows.Forms.Label
    Friend WithEvents labTourn1 As System.Windows.Forms.Label
    Friend WithEvents chkTourn3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTourn2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTourn1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRegSeason As System.Windows.Forms.CheckBox


End Class
