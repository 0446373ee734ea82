<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStandings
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
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStandings))
        Me.StandingsGrid = New System.Windows.Forms.DataGridView()
        Me.labConf = New System.Windows.Forms.Label()
        Me.cmbConference = New System.Windows.Forms.ComboBox()
        Me.StandingsGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.StandingsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StandingsGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StandingsGrid
        '
        Me.StandingsGrid.AllowUserToAddRows = False
        Me.StandingsGrid.AllowUserToDeleteRows = False
        Me.StandingsGrid.AllowUserToResizeColumns = False
        Me.StandingsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.White
        Me.StandingsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle32
        Me.StandingsGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.StandingsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.StandingsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.StandingsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StandingsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.StandingsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.StandingsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle34.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.StandingsGrid.DefaultCellStyle = DataGridViewCellStyle34
        Me.StandingsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.StandingsGrid.Location = New System.Drawing.Point(127, 222)
        Me.StandingsGrid.MultiSelect = False
        Me.StandingsGrid.Name = "StandingsGrid"
        Me.StandingsGrid.ReadOnly = True
        Me.StandingsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.StandingsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.StandingsGrid.RowHeadersVisible = False
        Me.StandingsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.StandingsGrid.RowTemplate.Height = 20
        Me.StandingsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.StandingsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.StandingsGrid.Size = New System.Drawing.Size(758, 340)
        Me.StandingsGrid.TabIndex = 285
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
        Me.labConf.TabIndex = 284
        Me.labConf.Text = "Label1"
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
        Me.cmbConference.TabIndex = 283
        '
        'StandingsGridSource
        '
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 286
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
        Me.imgHeader.TabIndex = 429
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
        Me.imgBase.TabIndex = 433
        Me.imgBase.TabStop = False
        '
        'frmStandings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.StandingsGrid)
        Me.Controls.Add(Me.labConf)
        Me.Controls.Add(Me.cmbConference)
        Me.Controls.Add(Me.imgBase)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmStandings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.StandingsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StandingsGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StandingsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labConf As System.Windows.Forms.Label
    Friend WithEvents cmbConference As System.Windows.Forms.ComboBox
    Friend WithEvents StandingsGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
End Class
