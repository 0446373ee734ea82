<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJobSearch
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJobSearch))
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.butApply = New System.Windows.Forms.Button()
        Me.JobGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.JobGrid = New System.Windows.Forms.DataGridView()
        Me.imgStar = New System.Windows.Forms.PictureBox()
        Me.labPrestige = New System.Windows.Forms.Label()
        Me.labLocation = New System.Windows.Forms.Label()
        Me.labAcademics = New System.Windows.Forms.Label()
        Me.labFacilities = New System.Windows.Forms.Label()
        Me.labConfRecord = New System.Windows.Forms.Label()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.picSearchBase = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.picSearchHead = New System.Windows.Forms.PictureBox()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.chkHCOnly = New System.Windows.Forms.CheckBox()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JobGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JobGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearchBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSearchHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamLogo.Location = New System.Drawing.Point(839, 324)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgTeamLogo.TabIndex = 374
        Me.imgTeamLogo.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.White
        Me.labTeamName.Location = New System.Drawing.Point(648, 263)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(352, 22)
        Me.labTeamName.TabIndex = 372
        Me.labTeamName.Text = "Schoolname Teamname"
        Me.labTeamName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'butApply
        '
        Me.butApply.FlatAppearance.BorderSize = 0
        Me.butApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butApply.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butApply.Location = New System.Drawing.Point(154, 151)
        Me.butApply.Name = "butApply"
        Me.butApply.Size = New System.Drawing.Size(126, 30)
        Me.butApply.TabIndex = 371
        Me.butApply.Text = "Apply For Job"
        Me.butApply.UseVisualStyleBackColor = True
        '
        'JobGrid
        '
        Me.JobGrid.AllowUserToAddRows = False
        Me.JobGrid.AllowUserToDeleteRows = False
        Me.JobGrid.AllowUserToResizeColumns = False
        Me.JobGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.JobGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.JobGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.JobGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.JobGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.JobGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JobGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.JobGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.JobGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JobGrid.DefaultCellStyle = DataGridViewCellStyle5
        Me.JobGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.JobGrid.EnableHeadersVisualStyles = False
        Me.JobGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.JobGrid.Location = New System.Drawing.Point(16, 269)
        Me.JobGrid.MultiSelect = False
        Me.JobGrid.Name = "JobGrid"
        Me.JobGrid.ReadOnly = True
        Me.JobGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JobGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.JobGrid.RowHeadersVisible = False
        Me.JobGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.JobGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.JobGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.JobGrid.Size = New System.Drawing.Size(408, 282)
        Me.JobGrid.TabIndex = 373
        '
        'imgStar
        '
        Me.imgStar.BackColor = System.Drawing.Color.Transparent
        Me.imgStar.Image = CType(resources.GetObject("imgStar.Image"), System.Drawing.Image)
        Me.imgStar.Location = New System.Drawing.Point(639, 366)
        Me.imgStar.Name = "imgStar"
        Me.imgStar.Size = New System.Drawing.Size(69, 13)
        Me.imgStar.TabIndex = 370
        Me.imgStar.TabStop = False
        '
        'labPrestige
        '
        Me.labPrestige.AutoSize = True
        Me.labPrestige.BackColor = System.Drawing.Color.Transparent
        Me.labPrestige.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrestige.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPrestige.Location = New System.Drawing.Point(711, 364)
        Me.labPrestige.Name = "labPrestige"
        Me.labPrestige.Size = New System.Drawing.Size(55, 16)
        Me.labPrestige.TabIndex = 369
        Me.labPrestige.Text = "55 / 100"
        '
        'labLocation
        '
        Me.labLocation.AutoSize = True
        Me.labLocation.BackColor = System.Drawing.Color.Transparent
        Me.labLocation.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLocation.Location = New System.Drawing.Point(638, 393)
        Me.labLocation.Name = "labLocation"
        Me.labLocation.Size = New System.Drawing.Size(68, 19)
        Me.labLocation.TabIndex = 368
        Me.labLocation.Text = "City, ST"
        '
        'labAcademics
        '
        Me.labAcademics.AutoSize = True
        Me.labAcademics.BackColor = System.Drawing.Color.Transparent
        Me.labAcademics.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcademics.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAcademics.Location = New System.Drawing.Point(638, 453)
        Me.labAcademics.Name = "labAcademics"
        Me.labAcademics.Size = New System.Drawing.Size(34, 22)
        Me.labAcademics.TabIndex = 367
        Me.labAcademics.Text = "A+"
        '
        'labFacilities
        '
        Me.labFacilities.AutoSize = True
        Me.labFacilities.BackColor = System.Drawing.Color.Transparent
        Me.labFacilities.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFacilities.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFacilities.Location = New System.Drawing.Point(638, 422)
        Me.labFacilities.Name = "labFacilities"
        Me.labFacilities.Size = New System.Drawing.Size(34, 22)
        Me.labFacilities.TabIndex = 366
        Me.labFacilities.Text = "A+"
        '
        'labConfRecord
        '
        Me.labConfRecord.AutoSize = True
        Me.labConfRecord.BackColor = System.Drawing.Color.Transparent
        Me.labConfRecord.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConfRecord.Location = New System.Drawing.Point(638, 328)
        Me.labConfRecord.Name = "labConfRecord"
        Me.labConfRecord.Size = New System.Drawing.Size(60, 22)
        Me.labConfRecord.TabIndex = 365
        Me.labConfRecord.Text = "22-20"
        '
        'labRecord
        '
        Me.labRecord.AutoSize = True
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        Me.labRecord.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecord.Location = New System.Drawing.Point(638, 297)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(60, 22)
        Me.labRecord.TabIndex = 364
        Me.labRecord.Text = "22-20"
        '
        'picSearchBase
        '
        Me.picSearchBase.BackColor = System.Drawing.Color.Transparent
        Me.picSearchBase.BackgroundImage = CType(resources.GetObject("picSearchBase.BackgroundImage"), System.Drawing.Image)
        Me.picSearchBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSearchBase.Location = New System.Drawing.Point(10, 233)
        Me.picSearchBase.Name = "picSearchBase"
        Me.picSearchBase.Size = New System.Drawing.Size(420, 323)
        Me.picSearchBase.TabIndex = 587
        Me.picSearchBase.TabStop = False
        '
        'imgHeader
        '
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 232)
        Me.imgHeader.TabIndex = 588
        Me.imgHeader.TabStop = False
        '
        'picSearchHead
        '
        Me.picSearchHead.BackColor = System.Drawing.Color.Transparent
        Me.picSearchHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picSearchHead.Image = CType(resources.GetObject("picSearchHead.Image"), System.Drawing.Image)
        Me.picSearchHead.Location = New System.Drawing.Point(10, 233)
        Me.picSearchHead.Name = "picSearchHead"
        Me.picSearchHead.Size = New System.Drawing.Size(420, 323)
        Me.picSearchHead.TabIndex = 589
        Me.picSearchHead.TabStop = False
        '
        'picInfo
        '
        Me.picInfo.BackColor = System.Drawing.Color.Transparent
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(436, 233)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(570, 280)
        Me.picInfo.TabIndex = 590
        Me.picInfo.TabStop = False
        '
        'chkHCOnly
        '
        Me.chkHCOnly.AutoSize = True
        Me.chkHCOnly.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkHCOnly.Location = New System.Drawing.Point(281, 200)
        Me.chkHCOnly.Name = "chkHCOnly"
        Me.chkHCOnly.Size = New System.Drawing.Size(15, 14)
        Me.chkHCOnly.TabIndex = 591
        Me.chkHCOnly.UseVisualStyleBackColor = False
        '
        'frmJobSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.chkHCOnly)
        Me.Controls.Add(Me.JobGrid)
        Me.Controls.Add(Me.picSearchHead)
        Me.Controls.Add(Me.picSearchBase)
        Me.Controls.Add(Me.imgTeamLogo)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.butApply)
        Me.Controls.Add(Me.imgStar)
        Me.Controls.Add(Me.labPrestige)
        Me.Controls.Add(Me.labLocation)
        Me.Controls.Add(Me.labAcademics)
        Me.Controls.Add(Me.labFacilities)
        Me.Controls.Add(Me.labConfRecord)
        Me.Controls.Add(Me.labRecord)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.picInfo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmJobSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JobGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JobGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSearchHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgTeamLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents butApply As System.Windows.Forms.Button
    Friend WithEvents JobGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents JobGrid As System.Windows.Forms.DataGridView
    Friend WithEvents imgStar As System.Windows.Forms.PictureBox
    Friend WithEvents labPrestige As System.Windows.Forms.Label
    Friend WithEvents labLocation As System.Windows.Forms.Label
    Friend WithEvents labAcademics As System.Windows.Forms.Label
    Friend WithEvents labFacilities As System.Windows.Forms.Label
    Friend WithEvents labConfRecord As System.Windows.Forms.Label
    Friend WithEvents labRecord As System.Windows.Forms.Label
    Friend WithEvents picSearchBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents picSearchHead As System.Windows.Forms.PictureBox
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents chkHCOnly As System.Windows.Forms.CheckBox
End Class
