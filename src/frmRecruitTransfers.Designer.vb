<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRecruitTransfers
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecruitTransfers))
        Me.TransferGrid = New System.Windows.Forms.DataGridView()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBaseB = New System.Windows.Forms.PictureBox()
        Me.imgBaseA = New System.Windows.Forms.PictureBox()
        Me.labBudget = New System.Windows.Forms.Label()
        Me.labScholarships = New System.Windows.Forms.Label()
        Me.labContacts = New System.Windows.Forms.Label()
        Me.butExport = New System.Windows.Forms.Button()
        Me.butContact = New System.Windows.Forms.Button()
        Me.butOfferScholarship = New System.Windows.Forms.Button()
        Me.labGPA = New System.Windows.Forms.Label()
        Me.labLastCollege = New System.Windows.Forms.Label()
        Me.labHometown = New System.Windows.Forms.Label()
        Me.labExp = New System.Windows.Forms.Label()
        Me.labAge = New System.Windows.Forms.Label()
        Me.labWeight = New System.Windows.Forms.Label()
        Me.labHeight = New System.Windows.Forms.Label()
        Me.imgPlayer = New System.Windows.Forms.PictureBox()
        Me.labPlayerName = New System.Windows.Forms.Label()
        Me.labPos = New System.Windows.Forms.Label()
        Me.TransferGridSource = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.TransferGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBaseB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBaseA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TransferGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TransferGrid
        '
        Me.TransferGrid.AllowUserToAddRows = False
        Me.TransferGrid.AllowUserToDeleteRows = False
        Me.TransferGrid.AllowUserToResizeColumns = False
        Me.TransferGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.TransferGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.TransferGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.TransferGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TransferGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.TransferGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TransferGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.TransferGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TransferGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.TransferGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.TransferGrid.EnableHeadersVisualStyles = False
        Me.TransferGrid.Location = New System.Drawing.Point(13, 304)
        Me.TransferGrid.MultiSelect = False
        Me.TransferGrid.Name = "TransferGrid"
        Me.TransferGrid.ReadOnly = True
        Me.TransferGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TransferGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.TransferGrid.RowHeadersVisible = False
        Me.TransferGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.TransferGrid.RowTemplate.Height = 20
        Me.TransferGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TransferGrid.Size = New System.Drawing.Size(990, 245)
        Me.TransferGrid.TabIndex = 605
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
        Me.labTeamName.TabIndex = 602
        Me.labTeamName.Text = "Label1"
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgTeamLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo.TabIndex = 600
        Me.imgTeamLogo.TabStop = False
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
        Me.imgHeader.TabIndex = 601
        Me.imgHeader.TabStop = False
        '
        'imgBaseB
        '
        Me.imgBaseB.BackColor = System.Drawing.Color.Transparent
        Me.imgBaseB.BackgroundImage = CType(resources.GetObject("imgBaseB.BackgroundImage"), System.Drawing.Image)
        Me.imgBaseB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgBaseB.Image = CType(resources.GetObject("imgBaseB.Image"), System.Drawing.Image)
        Me.imgBaseB.Location = New System.Drawing.Point(0, 281)
        Me.imgBaseB.Name = "imgBaseB"
        Me.imgBaseB.Size = New System.Drawing.Size(1014, 276)
        Me.imgBaseB.TabIndex = 604
        Me.imgBaseB.TabStop = False
        '
        'imgBaseA
        '
        Me.imgBaseA.BackColor = System.Drawing.Color.Transparent
        Me.imgBaseA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgBaseA.Image = CType(resources.GetObject("imgBaseA.Image"), System.Drawing.Image)
        Me.imgBaseA.Location = New System.Drawing.Point(0, 181)
        Me.imgBaseA.Name = "imgBaseA"
        Me.imgBaseA.Size = New System.Drawing.Size(1014, 100)
        Me.imgBaseA.TabIndex = 603
        Me.imgBaseA.TabStop = False
        '
        'labBudget
        '
        Me.labBudget.AutoSize = True
        Me.labBudget.BackColor = System.Drawing.Color.Transparent
        Me.labBudget.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBudget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBudget.Location = New System.Drawing.Point(115, 72)
        Me.labBudget.Name = "labBudget"
        Me.labBudget.Size = New System.Drawing.Size(78, 15)
        Me.labBudget.TabIndex = 606
        Me.labBudget.Text = "1,000,000 / 3"
        '
        'labScholarships
        '
        Me.labScholarships.AutoSize = True
        Me.labScholarships.BackColor = System.Drawing.Color.Transparent
        Me.labScholarships.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScholarships.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScholarships.Location = New System.Drawing.Point(240, 92)
        Me.labScholarships.Name = "labScholarships"
        Me.labScholarships.Size = New System.Drawing.Size(78, 15)
        Me.labScholarships.TabIndex = 607
        Me.labScholarships.Text = "1,000,000 / 3"
        '
        'labContacts
        '
        Me.labContacts.AutoSize = True
        Me.labContacts.BackColor = System.Drawing.Color.Transparent
        Me.labContacts.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContacts.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labContacts.Location = New System.Drawing.Point(269, 134)
        Me.labContacts.Name = "labContacts"
        Me.labContacts.Size = New System.Drawing.Size(78, 15)
        Me.labContacts.TabIndex = 608
        Me.labContacts.Text = "1,000,000 / 3"
        '
        'butExport
        '
        Me.butExport.FlatAppearance.BorderSize = 0
        Me.butExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExport.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butExport.Location = New System.Drawing.Point(886, 252)
        Me.butExport.Name = "butExport"
        Me.butExport.Size = New System.Drawing.Size(105, 22)
        Me.butExport.TabIndex = 609
        Me.butExport.Text = "Export"
        Me.butExport.UseVisualStyleBackColor = True
        '
        'butContact
        '
        Me.butContact.FlatAppearance.BorderSize = 0
        Me.butContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butContact.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butContact.Location = New System.Drawing.Point(765, 191)
        Me.butContact.Name = "butContact"
        Me.butContact.Size = New System.Drawing.Size(105, 22)
        Me.butContact.TabIndex = 610
        Me.butContact.Text = "Contact Player"
        Me.butContact.UseVisualStyleBackColor = True
        '
        'butOfferScholarship
        '
        Me.butOfferScholarship.FlatAppearance.BorderSize = 0
        Me.butOfferScholarship.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOfferScholarship.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butOfferScholarship.Location = New System.Drawing.Point(886, 191)
        Me.butOfferScholarship.Name = "butOfferScholarship"
        Me.butOfferScholarship.Size = New System.Drawing.Size(105, 22)
        Me.butOfferScholarship.TabIndex = 611
        Me.butOfferScholarship.Text = "Offer Scholarship"
        Me.butOfferScholarship.UseVisualStyleBackColor = True
        '
        'labGPA
        '
        Me.labGPA.AutoSize = True
        Me.labGPA.BackColor = System.Drawing.Color.Transparent
        Me.labGPA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGPA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGPA.Location = New System.Drawing.Point(627, 255)
        Me.labGPA.Name = "labGPA"
        Me.labGPA.Size = New System.Drawing.Size(13, 14)
        Me.labGPA.TabIndex = 656
        Me.labGPA.Text = "5"
        '
        'labLastCollege
        '
        Me.labLastCollege.AutoSize = True
        Me.labLastCollege.BackColor = System.Drawing.Color.Transparent
        Me.labLastCollege.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLastCollege.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLastCollege.Location = New System.Drawing.Point(225, 255)
        Me.labLastCollege.Name = "labLastCollege"
        Me.labLastCollege.Size = New System.Drawing.Size(76, 14)
        Me.labLastCollege.TabIndex = 655
        Me.labLastCollege.Text = "Last College"
        '
        'labHometown
        '
        Me.labHometown.AutoSize = True
        Me.labHometown.BackColor = System.Drawing.Color.Transparent
        Me.labHometown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHometown.Location = New System.Drawing.Point(225, 233)
        Me.labHometown.Name = "labHometown"
        Me.labHometown.Size = New System.Drawing.Size(49, 14)
        Me.labHometown.TabIndex = 654
        Me.labHometown.Text = "College"
        '
        'labExp
        '
        Me.labExp.AutoSize = True
        Me.labExp.BackColor = System.Drawing.Color.Transparent
        Me.labExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labExp.Location = New System.Drawing.Point(627, 233)
        Me.labExp.Name = "labExp"
        Me.labExp.Size = New System.Drawing.Size(14, 14)
        Me.labExp.TabIndex = 653
        Me.labExp.Text = "R"
        '
        'labAge
        '
        Me.labAge.AutoSize = True
        Me.labAge.BackColor = System.Drawing.Color.Transparent
        Me.labAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAge.Location = New System.Drawing.Point(627, 212)
        Me.labAge.Name = "labAge"
        Me.labAge.Size = New System.Drawing.Size(19, 14)
        Me.labAge.TabIndex = 652
        Me.labAge.Text = "27"
        '
        'labWeight
        '
        Me.labWeight.AutoSize = True
        Me.labWeight.BackColor = System.Drawing.Color.Transparent
        Me.labWeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labWeight.Location = New System.Drawing.Point(470, 255)
        Me.labWeight.Name = "labWeight"
        Me.labWeight.Size = New System.Drawing.Size(45, 14)
        Me.labWeight.TabIndex = 651
        Me.labWeight.Text = "275 lbs"
        '
        'labHeight
        '
        Me.labHeight.AutoSize = True
        Me.labHeight.BackColor = System.Drawing.Color.Transparent
        Me.labHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHeight.Location = New System.Drawing.Point(470, 233)
        Me.labHeight.Name = "labHeight"
        Me.labHeight.Size = New System.Drawing.Size(33, 14)
        Me.labHeight.TabIndex = 650
        Me.labHeight.Text = "6'11"""
        '
        'imgPlayer
        '
        Me.imgPlayer.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer.Location = New System.Drawing.Point(45, 205)
        Me.imgPlayer.Name = "imgPlayer"
        Me.imgPlayer.Size = New System.Drawing.Size(49, 67)
        Me.imgPlayer.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer.TabIndex = 649
        Me.imgPlayer.TabStop = False
        '
        'labPlayerName
        '
        Me.labPlayerName.AutoSize = True
        Me.labPlayerName.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPlayerName.Location = New System.Drawing.Point(225, 210)
        Me.labPlayerName.Name = "labPlayerName"
        Me.labPlayerName.Size = New System.Drawing.Size(137, 16)
        Me.labPlayerName.TabIndex = 648
        Me.labPlayerName.Text = "Firstname Lastname"
        '
        'labPos
        '
        Me.labPos.AutoSize = True
        Me.labPos.BackColor = System.Drawing.Color.Transparent
        Me.labPos.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPos.Location = New System.Drawing.Point(470, 212)
        Me.labPos.Name = "labPos"
        Me.labPos.Size = New System.Drawing.Size(19, 14)
        Me.labPos.TabIndex = 657
        Me.labPos.Text = "27"
        '
        'frmRecruitTransfers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labPos)
        Me.Controls.Add(Me.labGPA)
        Me.Controls.Add(Me.labLastCollege)
        Me.Controls.Add(Me.labHometown)
        Me.Controls.Add(Me.labExp)
        Me.Controls.Add(Me.labAge)
        Me.Controls.Add(Me.labWeight)
        Me.Controls.Add(Me.labHeight)
        Me.Controls.Add(Me.imgPlayer)
        Me.Controls.Add(Me.labPlayerName)
        Me.Controls.Add(Me.butOfferScholarship)
        Me.Controls.Add(Me.butContact)
        Me.Controls.Add(Me.butExport)
        Me.Controls.Add(Me.labContacts)
        Me.Controls.Add(Me.labScholarships)
        Me.Controls.Add(Me.labBudget)
        Me.Controls.Add(Me.TransferGrid)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgTeamLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBaseB)
        Me.Controls.Add(Me.imgBaseA)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmRecruitTransfers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.TransferGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBaseB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBaseA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TransferGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TransferGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents imgBaseB As System.Windows.Forms.PictureBox
    Friend WithEvents imgBaseA As System.Windows.Forms.PictureBox
    Friend WithEvents labBudget As System.Windows.Forms.Label
    Friend WithEvents labScholarships As System.Windows.Forms.Label
    Friend WithEvents labContacts As System.Windows.Forms.Label
    Friend WithEvents butExport As System.Windows.Forms.Button
    Friend WithEvents butContact As System.Windows.Forms.Button
    Friend WithEvents butOfferScholarship As System.Windows.Forms.Button
    Friend WithEvents labGPA As System.Windows.Forms.Label
    Friend WithEvents labLastCollege As System.Windows.Forms.Label
    Friend WithEvents labHometown As System.Windows.Forms.Label
    Friend WithEvents labExp As System.Windows.Forms.Label
    Friend WithEvents labAge As System.Windows.Forms.Label
    Friend WithEvents labWeight As System.Windows.Forms.Label
    Friend WithEvents labHeight As System.Windows.Forms.Label
    Friend WithEvents imgPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayerName As System.Windows.Forms.Label
    Friend WithEvents labPos As System.Windows.Forms.Label
    Friend WithEvents TransferGridSource As System.Windows.Forms.BindingSource
End Class
