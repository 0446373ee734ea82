<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWidget2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWidget2))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.butCycleOn = New System.Windows.Forms.Button()
        Me.butCycleOff = New System.Windows.Forms.Button()
        Me.butTopClass = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.butTargets = New System.Windows.Forms.Button()
        Me.butSignings = New System.Windows.Forms.Button()
        Me.butAwards = New System.Windows.Forms.Button()
        Me.butNorton = New System.Windows.Forms.Button()
        Me.butTop25 = New System.Windows.Forms.Button()
        Me.WidgetGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butNextGame = New System.Windows.Forms.Button()
        Me.butAttitude = New System.Windows.Forms.Button()
        Me.butRoster = New System.Windows.Forms.Button()
        Me.butScores = New System.Windows.Forms.Button()
        Me.WidgetGrid = New System.Windows.Forms.DataGridView()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.RosterTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.WidgetGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WidgetGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butCycleOn
        '
        Me.butCycleOn.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butCycleOn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butCycleOn.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCycleOn.FlatAppearance.BorderSize = 0
        Me.butCycleOn.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butCycleOn.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCycleOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCycleOn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCycleOn.ForeColor = System.Drawing.Color.White
        Me.butCycleOn.Image = CType(resources.GetObject("butCycleOn.Image"), System.Drawing.Image)
        Me.butCycleOn.Location = New System.Drawing.Point(227, 62)
        Me.butCycleOn.Name = "butCycleOn"
        Me.butCycleOn.Size = New System.Drawing.Size(20, 20)
        Me.butCycleOn.TabIndex = 311
        Me.butCycleOn.UseVisualStyleBackColor = False
        '
        'butCycleOff
        '
        Me.butCycleOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butCycleOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butCycleOff.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCycleOff.FlatAppearance.BorderSize = 0
        Me.butCycleOff.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCycleOff.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCycleOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCycleOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCycleOff.ForeColor = System.Drawing.Color.White
        Me.butCycleOff.Image = CType(resources.GetObject("butCycleOff.Image"), System.Drawing.Image)
        Me.butCycleOff.Location = New System.Drawing.Point(227, 62)
        Me.butCycleOff.Name = "butCycleOff"
        Me.butCycleOff.Size = New System.Drawing.Size(20, 20)
        Me.butCycleOff.TabIndex = 312
        Me.butCycleOff.UseVisualStyleBackColor = False
        '
        'butTopClass
        '
        Me.butTopClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTopClass.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butTopClass.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butTopClass.FlatAppearance.BorderSize = 0
        Me.butTopClass.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butTopClass.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTopClass.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTopClass.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTopClass.ForeColor = System.Drawing.Color.White
        Me.butTopClass.Image = CType(resources.GetObject("butTopClass.Image"), System.Drawing.Image)
        Me.butTopClass.Location = New System.Drawing.Point(223, 29)
        Me.butTopClass.Name = "butTopClass"
        Me.butTopClass.Size = New System.Drawing.Size(20, 20)
        Me.butTopClass.TabIndex = 310
        Me.ToolTip1.SetToolTip(Me.butTopClass, "Top Recruiting Classes")
        Me.butTopClass.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 2500
        '
        'butTargets
        '
        Me.butTargets.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTargets.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butTargets.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butTargets.FlatAppearance.BorderSize = 0
        Me.butTargets.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butTargets.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTargets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTargets.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTargets.ForeColor = System.Drawing.Color.White
        Me.butTargets.Image = CType(resources.GetObject("butTargets.Image"), System.Drawing.Image)
        Me.butTargets.Location = New System.Drawing.Point(199, 29)
        Me.butTargets.Name = "butTargets"
        Me.butTargets.Size = New System.Drawing.Size(20, 20)
        Me.butTargets.TabIndex = 309
        Me.ToolTip1.SetToolTip(Me.butTargets, "Targeted Recruits")
        Me.butTargets.UseVisualStyleBackColor = False
        '
        'butSignings
        '
        Me.butSignings.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butSignings.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butSignings.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butSignings.FlatAppearance.BorderSize = 0
        Me.butSignings.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butSignings.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butSignings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butSignings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSignings.ForeColor = System.Drawing.Color.White
        Me.butSignings.Image = CType(resources.GetObject("butSignings.Image"), System.Drawing.Image)
        Me.butSignings.Location = New System.Drawing.Point(175, 29)
        Me.butSignings.Name = "butSignings"
        Me.butSignings.Size = New System.Drawing.Size(20, 20)
        Me.butSignings.TabIndex = 308
        Me.ToolTip1.SetToolTip(Me.butSignings, "Recruit Signings")
        Me.butSignings.UseVisualStyleBackColor = False
        '
        'butAwards
        '
        Me.butAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butAwards.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAwards.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAwards.FlatAppearance.BorderSize = 0
        Me.butAwards.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butAwards.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAwards.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAwards.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAwards.ForeColor = System.Drawing.Color.White
        Me.butAwards.Image = CType(resources.GetObject("butAwards.Image"), System.Drawing.Image)
        Me.butAwards.Location = New System.Drawing.Point(151, 29)
        Me.butAwards.Name = "butAwards"
        Me.butAwards.Size = New System.Drawing.Size(20, 20)
        Me.butAwards.TabIndex = 307
        Me.ToolTip1.SetToolTip(Me.butAwards, "Award Winners")
        Me.butAwards.UseVisualStyleBackColor = False
        '
        'butNorton
        '
        Me.butNorton.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butNorton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butNorton.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNorton.FlatAppearance.BorderSize = 0
        Me.butNorton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butNorton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNorton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNorton.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNorton.ForeColor = System.Drawing.Color.White
        Me.butNorton.Image = CType(resources.GetObject("butNorton.Image"), System.Drawing.Image)
        Me.butNorton.Location = New System.Drawing.Point(127, 29)
        Me.butNorton.Name = "butNorton"
        Me.butNorton.Size = New System.Drawing.Size(20, 20)
        Me.butNorton.TabIndex = 306
        Me.ToolTip1.SetToolTip(Me.butNorton, "Norton Watch")
        Me.butNorton.UseVisualStyleBackColor = False
        '
        'butTop25
        '
        Me.butTop25.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butTop25.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butTop25.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butTop25.FlatAppearance.BorderSize = 0
        Me.butTop25.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butTop25.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butTop25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butTop25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butTop25.ForeColor = System.Drawing.Color.White
        Me.butTop25.Image = CType(resources.GetObject("butTop25.Image"), System.Drawing.Image)
        Me.butTop25.Location = New System.Drawing.Point(103, 29)
        Me.butTop25.Name = "butTop25"
        Me.butTop25.Size = New System.Drawing.Size(20, 20)
        Me.butTop25.TabIndex = 305
        Me.ToolTip1.SetToolTip(Me.butTop25, "Top 25")
        Me.butTop25.UseVisualStyleBackColor = False
        '
        'butNextGame
        '
        Me.butNextGame.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butNextGame.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butNextGame.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNextGame.FlatAppearance.BorderSize = 0
        Me.butNextGame.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butNextGame.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNextGame.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNextGame.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextGame.ForeColor = System.Drawing.Color.White
        Me.butNextGame.Image = CType(resources.GetObject("butNextGame.Image"), System.Drawing.Image)
        Me.butNextGame.Location = New System.Drawing.Point(79, 29)
        Me.butNextGame.Name = "butNextGame"
        Me.butNextGame.Size = New System.Drawing.Size(20, 20)
        Me.butNextGame.TabIndex = 304
        Me.ToolTip1.SetToolTip(Me.butNextGame, "Next Opponent")
        Me.butNextGame.UseVisualStyleBackColor = False
        '
        'butAttitude
        '
        Me.butAttitude.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butAttitude.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butAttitude.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAttitude.FlatAppearance.BorderSize = 0
        Me.butAttitude.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butAttitude.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butAttitude.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butAttitude.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAttitude.ForeColor = System.Drawing.Color.White
        Me.butAttitude.Image = CType(resources.GetObject("butAttitude.Image"), System.Drawing.Image)
        Me.butAttitude.Location = New System.Drawing.Point(55, 29)
        Me.butAttitude.Name = "butAttitude"
        Me.butAttitude.Size = New System.Drawing.Size(20, 20)
        Me.butAttitude.TabIndex = 303
        Me.ToolTip1.SetToolTip(Me.butAttitude, "Player Attitudes")
        Me.butAttitude.UseVisualStyleBackColor = False
        '
        'butRoster
        '
        Me.butRoster.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butRoster.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butRoster.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butRoster.FlatAppearance.BorderSize = 0
        Me.butRoster.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butRoster.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butRoster.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butRoster.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butRoster.ForeColor = System.Drawing.Color.White
        Me.butRoster.Image = CType(resources.GetObject("butRoster.Image"), System.Drawing.Image)
        Me.butRoster.Location = New System.Drawing.Point(31, 29)
        Me.butRoster.Name = "butRoster"
        Me.butRoster.Size = New System.Drawing.Size(20, 20)
        Me.butRoster.TabIndex = 302
        Me.ToolTip1.SetToolTip(Me.butRoster, "Quick Roster")
        Me.butRoster.UseVisualStyleBackColor = False
        '
        'butScores
        '
        Me.butScores.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.butScores.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butScores.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butScores.FlatAppearance.BorderSize = 0
        Me.butScores.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.butScores.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butScores.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butScores.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butScores.ForeColor = System.Drawing.Color.White
        Me.butScores.Image = CType(resources.GetObject("butScores.Image"), System.Drawing.Image)
        Me.butScores.Location = New System.Drawing.Point(7, 29)
        Me.butScores.Name = "butScores"
        Me.butScores.Size = New System.Drawing.Size(20, 20)
        Me.butScores.TabIndex = 301
        Me.ToolTip1.SetToolTip(Me.butScores, "Scores")
        Me.butScores.UseVisualStyleBackColor = False
        '
        'WidgetGrid
        '
        Me.WidgetGrid.AllowUserToAddRows = False
        Me.WidgetGrid.AllowUserToDeleteRows = False
        Me.WidgetGrid.AllowUserToResizeColumns = False
        Me.WidgetGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.WidgetGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.WidgetGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.WidgetGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.WidgetGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.WidgetGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WidgetGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.WidgetGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.WidgetGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.WidgetGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.WidgetGrid.EnableHeadersVisualStyles = False
        Me.WidgetGrid.Location = New System.Drawing.Point(7, 90)
        Me.WidgetGrid.MultiSelect = False
        Me.WidgetGrid.Name = "WidgetGrid"
        Me.WidgetGrid.ReadOnly = True
        Me.WidgetGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WidgetGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.WidgetGrid.RowHeadersVisible = False
        Me.WidgetGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.WidgetGrid.RowTemplate.Height = 19
        Me.WidgetGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.WidgetGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WidgetGrid.Size = New System.Drawing.Size(236, 285)
        Me.WidgetGrid.TabIndex = 300
        '
        'cmbTeams
        '
        Me.cmbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeams.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeams.FormattingEnabled = True
        Me.cmbTeams.Location = New System.Drawing.Point(53, 61)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(122, 22)
        Me.cmbTeams.TabIndex = 299
        '
        'RosterTimer
        '
        Me.RosterTimer.Interval = 10000
        '
        'frmWidget2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(250, 380)
        Me.Controls.Add(Me.butCycleOn)
        Me.Controls.Add(Me.butCycleOff)
        Me.Controls.Add(Me.butTopClass)
        Me.Controls.Add(Me.butTargets)
        Me.Controls.Add(Me.butSignings)
        Me.Controls.Add(Me.butAwards)
        Me.Controls.Add(Me.butNorton)
        Me.Controls.Add(Me.butTop25)
        Me.Controls.Add(Me.butNextGame)
        Me.Controls.Add(Me.butAttitude)
        Me.Controls.Add(Me.butRoster)
        Me.Controls.Add(Me.butScores)
        Me.Controls.Add(Me.WidgetGrid)
        Me.Controls.Add(Me.cmbTeams)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmWidget2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.WidgetGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WidgetGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butCycleOn As System.Windows.Forms.Button
    Friend WithEvents butCycleOff As System.Windows.Forms.Button
    Friend WithEvents butTopClass As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents butTargets As System.Windows.Forms.Button
    Friend WithEvents butSignings As System.Windows.Forms.Button
    Friend WithEvents butAwards As System.Windows.Forms.Button
    Friend WithEvents butNorton As System.Windows.Forms.Button
    Friend WithEvents butTop25 As System.Windows.Forms.Button
    Friend WithEvents WidgetGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents butNextGame As System.Windows.Forms.Button
    Friend WithEvents butAttitude As System.Windows.Forms.Button
    Friend WithEvents butRoster As System.Windows.Forms.Button
    Friend WithEvents butScores As System.Windows.Forms.Button
    Friend WithEvents WidgetGrid As System.Windows.Forms.DataGridView
    Friend WithEvents cmbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents RosterTimer As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
