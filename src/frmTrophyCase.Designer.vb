<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrophyCase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrophyCase))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.cmbTeams = New System.Windows.Forms.ComboBox()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.cmbAwards = New System.Windows.Forms.ComboBox()
        Me.AwardGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.fraAwards = New System.Windows.Forms.Panel()
        Me.AwardGrid = New System.Windows.Forms.DataGridView()
        Me.imgAward = New System.Windows.Forms.PictureBox()
        Me.imgAwardsBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwardGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAwards.SuspendLayout()
        CType(Me.AwardGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAward, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwardsBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.labTeamName.TabIndex = 591
        Me.labTeamName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 589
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
        Me.imgHeader.TabIndex = 590
        Me.imgHeader.TabStop = False
        '
        'cmbTeams
        '
        Me.cmbTeams.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeams.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeams.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeams.FormattingEnabled = True
        Me.cmbTeams.Location = New System.Drawing.Point(114, 109)
        Me.cmbTeams.Name = "cmbTeams"
        Me.cmbTeams.Size = New System.Drawing.Size(234, 22)
        Me.cmbTeams.TabIndex = 593
        '
        'cmbConferences
        '
        Me.cmbConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConferences.FormattingEnabled = True
        Me.cmbConferences.Location = New System.Drawing.Point(146, 78)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(202, 22)
        Me.cmbConferences.TabIndex = 592
        '
        'cmbAwards
        '
        Me.cmbAwards.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwards.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAwards.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAwards.FormattingEnabled = True
        Me.cmbAwards.Location = New System.Drawing.Point(121, 140)
        Me.cmbAwards.Name = "cmbAwards"
        Me.cmbAwards.Size = New System.Drawing.Size(227, 22)
        Me.cmbAwards.TabIndex = 594
        '
        'fraAwards
        '
        Me.fraAwards.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(42, Byte), Integer))
        Me.fraAwards.Controls.Add(Me.AwardGrid)
        Me.fraAwards.Controls.Add(Me.imgAward)
        Me.fraAwards.Controls.Add(Me.imgAwardsBase)
        Me.fraAwards.Location = New System.Drawing.Point(0, 180)
        Me.fraAwards.Name = "fraAwards"
        Me.fraAwards.Size = New System.Drawing.Size(1014, 381)
        Me.fraAwards.TabIndex = 610
        '
        'AwardGrid
        '
        Me.AwardGrid.AllowUserToAddRows = False
        Me.AwardGrid.AllowUserToDeleteRows = False
        Me.AwardGrid.AllowUserToResizeColumns = False
        Me.AwardGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AwardGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.AwardGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.AwardGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AwardGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AwardGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.AwardGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AwardGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.AwardGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AwardGrid.EnableHeadersVisualStyles = False
        Me.AwardGrid.Location = New System.Drawing.Point(16, 22)
        Me.AwardGrid.MultiSelect = False
        Me.AwardGrid.Name = "AwardGrid"
        Me.AwardGrid.ReadOnly = True
        Me.AwardGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwardGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.AwardGrid.RowHeadersVisible = False
        Me.AwardGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AwardGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AwardGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwardGrid.Size = New System.Drawing.Size(502, 350)
        Me.AwardGrid.TabIndex = 285
        '
        'imgAward
        '
        Me.imgAward.BackColor = System.Drawing.Color.Transparent
        Me.imgAward.Location = New System.Drawing.Point(524, 41)
        Me.imgAward.Name = "imgAward"
        Me.imgAward.Size = New System.Drawing.Size(478, 307)
        Me.imgAward.TabIndex = 284
        Me.imgAward.TabStop = False
        '
        'imgAwardsBase
        '
        Me.imgAwardsBase.BackColor = System.Drawing.Color.Transparent
        Me.imgAwardsBase.Image = CType(resources.GetObject("imgAwardsBase.Image"), System.Drawing.Image)
        Me.imgAwardsBase.Location = New System.Drawing.Point(0, 0)
        Me.imgAwardsBase.Name = "imgAwardsBase"
        Me.imgAwardsBase.Size = New System.Drawing.Size(1014, 381)
        Me.imgAwardsBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwardsBase.TabIndex = 295
        Me.imgAwardsBase.TabStop = False
        '
        'frmTrophyCase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraAwards)
        Me.Controls.Add(Me.cmbAwards)
        Me.Controls.Add(Me.cmbTeams)
        Me.Controls.Add(Me.cmbConferences)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmTrophyCase"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwardGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAwards.ResumeLayout(False)
        CType(Me.AwardGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAward, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwardsBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTeams As System.Windows.Forms.ComboBox
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAwards As System.Windows.Forms.ComboBox
    Friend WithEvents AwardGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents fraAwards As System.Windows.Forms.Panel
    Friend WithEvents AwardGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgAward As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwardsBase As System.Windows.Forms.PictureBox
End Class
