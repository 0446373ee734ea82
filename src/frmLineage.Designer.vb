<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLineage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLineage))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.chkLocked1 = New System.Windows.Forms.CheckBox()
        Me.chkLocked2 = New System.Windows.Forms.CheckBox()
        Me.chkLocked3 = New System.Windows.Forms.CheckBox()
        Me.chkLocked4 = New System.Windows.Forms.CheckBox()
        Me.chkLocked5 = New System.Windows.Forms.CheckBox()
        Me.labCoachName1 = New System.Windows.Forms.Label()
        Me.labCoachName2 = New System.Windows.Forms.Label()
        Me.labCoachName3 = New System.Windows.Forms.Label()
        Me.labCoachName4 = New System.Windows.Forms.Label()
        Me.labCoachName5 = New System.Windows.Forms.Label()
        Me.labAge5 = New System.Windows.Forms.Label()
        Me.labAge4 = New System.Windows.Forms.Label()
        Me.labAge3 = New System.Windows.Forms.Label()
        Me.labAge2 = New System.Windows.Forms.Label()
        Me.labAge1 = New System.Windows.Forms.Label()
        Me.labJob5 = New System.Windows.Forms.Label()
        Me.labJob4 = New System.Windows.Forms.Label()
        Me.labJob3 = New System.Windows.Forms.Label()
        Me.labJob2 = New System.Windows.Forms.Label()
        Me.labJob1 = New System.Windows.Forms.Label()
        Me.picBodyBox = New System.Windows.Forms.PictureBox()
        Me.butAddCoach = New System.Windows.Forms.Button()
        Me.imgMentor = New System.Windows.Forms.PictureBox()
        Me.MentorGrid = New System.Windows.Forms.DataGridView()
        Me.MentorGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbTemper = New System.Windows.Forms.ComboBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.cmbIntegrity = New System.Windows.Forms.ComboBox()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.cmbDiscipline = New System.Windows.Forms.ComboBox()
        Me.cmbAcademics = New System.Windows.Forms.ComboBox()
        Me.txtAge = New System.Windows.Forms.TextBox()
        Me.cmbAmbition = New System.Windows.Forms.ComboBox()
        Me.butBrowse = New System.Windows.Forms.Button()
        Me.cmbModel = New System.Windows.Forms.ComboBox()
        Me.cmbPotential = New System.Windows.Forms.ComboBox()
        Me.butSaveCoach = New System.Windows.Forms.Button()
        Me.fraCover = New System.Windows.Forms.Panel()
        Me.cmbMentors = New System.Windows.Forms.ComboBox()
        Me.labMentorJob = New System.Windows.Forms.Label()
        Me.chkShowRetired = New System.Windows.Forms.CheckBox()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBodyBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgMentor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MentorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MentorGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.imgHeader.TabIndex = 616
        Me.imgHeader.TabStop = False
        '
        'chkLocked1
        '
        Me.chkLocked1.AutoSize = True
        Me.chkLocked1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLocked1.Checked = True
        Me.chkLocked1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocked1.Location = New System.Drawing.Point(372, 80)
        Me.chkLocked1.Name = "chkLocked1"
        Me.chkLocked1.Size = New System.Drawing.Size(15, 14)
        Me.chkLocked1.TabIndex = 617
        Me.chkLocked1.UseVisualStyleBackColor = False
        '
        'chkLocked2
        '
        Me.chkLocked2.AutoSize = True
        Me.chkLocked2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLocked2.Checked = True
        Me.chkLocked2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocked2.Location = New System.Drawing.Point(372, 100)
        Me.chkLocked2.Name = "chkLocked2"
        Me.chkLocked2.Size = New System.Drawing.Size(15, 14)
        Me.chkLocked2.TabIndex = 618
        Me.chkLocked2.UseVisualStyleBackColor = False
        '
        'chkLocked3
        '
        Me.chkLocked3.AutoSize = True
        Me.chkLocked3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLocked3.Checked = True
        Me.chkLocked3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocked3.Location = New System.Drawing.Point(372, 120)
        Me.chkLocked3.Name = "chkLocked3"
        Me.chkLocked3.Size = New System.Drawing.Size(15, 14)
        Me.chkLocked3.TabIndex = 619
        Me.chkLocked3.UseVisualStyleBackColor = False
        '
        'chkLocked4
        '
        Me.chkLocked4.AutoSize = True
        Me.chkLocked4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLocked4.Checked = True
        Me.chkLocked4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocked4.Location = New System.Drawing.Point(372, 140)
        Me.chkLocked4.Name = "chkLocked4"
        Me.chkLocked4.Size = New System.Drawing.Size(15, 14)
        Me.chkLocked4.TabIndex = 620
        Me.chkLocked4.UseVisualStyleBackColor = False
        '
        'chkLocked5
        '
        Me.chkLocked5.AutoSize = True
        Me.chkLocked5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkLocked5.Checked = True
        Me.chkLocked5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkLocked5.Location = New System.Drawing.Point(372, 160)
        Me.chkLocked5.Name = "chkLocked5"
        Me.chkLocked5.Size = New System.Drawing.Size(15, 14)
        Me.chkLocked5.TabIndex = 621
        Me.chkLocked5.UseVisualStyleBackColor = False
        '
        'labCoachName1
        '
        Me.labCoachName1.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName1.ForeColor = System.Drawing.Color.White
        Me.labCoachName1.Location = New System.Drawing.Point(20, 80)
        Me.labCoachName1.Name = "labCoachName1"
        Me.labCoachName1.Size = New System.Drawing.Size(127, 14)
        Me.labCoachName1.TabIndex = 622
        Me.labCoachName1.Text = "Firstname Lastname"
        '
        'labCoachName2
        '
        Me.labCoachName2.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName2.ForeColor = System.Drawing.Color.White
        Me.labCoachName2.Location = New System.Drawing.Point(20, 100)
        Me.labCoachName2.Name = "labCoachName2"
        Me.labCoachName2.Size = New System.Drawing.Size(127, 14)
        Me.labCoachName2.TabIndex = 623
        Me.labCoachName2.Text = "Firstname Lastname"
        '
        'labCoachName3
        '
        Me.labCoachName3.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName3.ForeColor = System.Drawing.Color.White
        Me.labCoachName3.Location = New System.Drawing.Point(20, 120)
        Me.labCoachName3.Name = "labCoachName3"
        Me.labCoachName3.Size = New System.Drawing.Size(127, 14)
        Me.labCoachName3.TabIndex = 624
        Me.labCoachName3.Text = "Firstname Lastname"
        '
        'labCoachName4
        '
        Me.labCoachName4.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName4.ForeColor = System.Drawing.Color.White
        Me.labCoachName4.Location = New System.Drawing.Point(20, 140)
        Me.labCoachName4.Name = "labCoachName4"
        Me.labCoachName4.Size = New System.Drawing.Size(127, 14)
        Me.labCoachName4.TabIndex = 625
        Me.labCoachName4.Text = "Firstname Lastname"
        '
        'labCoachName5
        '
        Me.labCoachName5.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName5.ForeColor = System.Drawing.Color.White
        Me.labCoachName5.Location = New System.Drawing.Point(20, 160)
        Me.labCoachName5.Name = "labCoachName5"
        Me.labCoachName5.Size = New System.Drawing.Size(127, 14)
        Me.labCoachName5.TabIndex = 626
        Me.labCoachName5.Text = "Firstname Lastname"
        '
        'labAge5
        '
        Me.labAge5.BackColor = System.Drawing.Color.Transparent
        Me.labAge5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge5.ForeColor = System.Drawing.Color.White
        Me.labAge5.Location = New System.Drawing.Point(148, 160)
        Me.labAge5.Name = "labAge5"
        Me.labAge5.Size = New System.Drawing.Size(20, 14)
        Me.labAge5.TabIndex = 631
        Me.labAge5.Text = "55"
        Me.labAge5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAge4
        '
        Me.labAge4.BackColor = System.Drawing.Color.Transparent
        Me.labAge4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge4.ForeColor = System.Drawing.Color.White
        Me.labAge4.Location = New System.Drawing.Point(148, 140)
        Me.labAge4.Name = "labAge4"
        Me.labAge4.Size = New System.Drawing.Size(20, 14)
        Me.labAge4.TabIndex = 630
        Me.labAge4.Text = "55"
        Me.labAge4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAge3
        '
        Me.labAge3.BackColor = System.Drawing.Color.Transparent
        Me.labAge3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge3.ForeColor = System.Drawing.Color.White
        Me.labAge3.Location = New System.Drawing.Point(148, 120)
        Me.labAge3.Name = "labAge3"
        Me.labAge3.Size = New System.Drawing.Size(20, 14)
        Me.labAge3.TabIndex = 629
        Me.labAge3.Text = "55"
        Me.labAge3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAge2
        '
        Me.labAge2.BackColor = System.Drawing.Color.Transparent
        Me.labAge2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge2.ForeColor = System.Drawing.Color.White
        Me.labAge2.Location = New System.Drawing.Point(148, 100)
        Me.labAge2.Name = "labAge2"
        Me.labAge2.Size = New System.Drawing.Size(20, 14)
        Me.labAge2.TabIndex = 628
        Me.labAge2.Text = "55"
        Me.labAge2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAge1
        '
        Me.labAge1.BackColor = System.Drawing.Color.Transparent
        Me.labAge1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge1.ForeColor = System.Drawing.Color.White
        Me.labAge1.Location = New System.Drawing.Point(148, 80)
        Me.labAge1.Name = "labAge1"
        Me.labAge1.Size = New System.Drawing.Size(20, 14)
        Me.labAge1.TabIndex = 627
        Me.labAge1.Text = "55"
        Me.labAge1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labJob5
        '
        Me.labJob5.BackColor = System.Drawing.Color.Transparent
        Me.labJob5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labJob5.ForeColor = System.Drawing.Color.White
        Me.labJob5.Location = New System.Drawing.Point(171, 160)
        Me.labJob5.Name = "labJob5"
        Me.labJob5.Size = New System.Drawing.Size(199, 14)
        Me.labJob5.TabIndex = 636
        Me.labJob5.Text = "Job"
        '
        'labJob4
        '
        Me.labJob4.BackColor = System.Drawing.Color.Transparent
        Me.labJob4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labJob4.ForeColor = System.Drawing.Color.White
        Me.labJob4.Location = New System.Drawing.Point(171, 140)
        Me.labJob4.Name = "labJob4"
        Me.labJob4.Size = New System.Drawing.Size(199, 14)
        Me.labJob4.TabIndex = 635
        Me.labJob4.Text = "Job"
        '
        'labJob3
        '
        Me.labJob3.BackColor = System.Drawing.Color.Transparent
        Me.labJob3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labJob3.ForeColor = System.Drawing.Color.White
        Me.labJob3.Location = New System.Drawing.Point(171, 120)
        Me.labJob3.Name = "labJob3"
        Me.labJob3.Size = New System.Drawing.Size(199, 14)
        Me.labJob3.TabIndex = 634
        Me.labJob3.Text = "Job"
        '
        'labJob2
        '
        Me.labJob2.BackColor = System.Drawing.Color.Transparent
        Me.labJob2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labJob2.ForeColor = System.Drawing.Color.White
        Me.labJob2.Location = New System.Drawing.Point(171, 100)
        Me.labJob2.Name = "labJob2"
        Me.labJob2.Size = New System.Drawing.Size(199, 14)
        Me.labJob2.TabIndex = 633
        Me.labJob2.Text = "Job"
        '
        'labJob1
        '
        Me.labJob1.BackColor = System.Drawing.Color.Transparent
        Me.labJob1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labJob1.ForeColor = System.Drawing.Color.White
        Me.labJob1.Location = New System.Drawing.Point(171, 80)
        Me.labJob1.Name = "labJob1"
        Me.labJob1.Size = New System.Drawing.Size(199, 14)
        Me.labJob1.TabIndex = 632
        Me.labJob1.Text = "Job"
        '
        'picBodyBox
        '
        Me.picBodyBox.Image = CType(resources.GetObject("picBodyBox.Image"), System.Drawing.Image)
        Me.picBodyBox.Location = New System.Drawing.Point(0, 180)
        Me.picBodyBox.Name = "picBodyBox"
        Me.picBodyBox.Size = New System.Drawing.Size(1014, 358)
        Me.picBodyBox.TabIndex = 637
        Me.picBodyBox.TabStop = False
        '
        'butAddCoach
        '
        Me.butAddCoach.FlatAppearance.BorderSize = 0
        Me.butAddCoach.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAddCoach.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAddCoach.Location = New System.Drawing.Point(890, 202)
        Me.butAddCoach.Name = "butAddCoach"
        Me.butAddCoach.Size = New System.Drawing.Size(101, 21)
        Me.butAddCoach.TabIndex = 638
        Me.butAddCoach.Text = "Add New Coach"
        Me.butAddCoach.UseVisualStyleBackColor = True
        '
        'imgMentor
        '
        Me.imgMentor.BackColor = System.Drawing.Color.Transparent
        Me.imgMentor.Location = New System.Drawing.Point(19, 252)
        Me.imgMentor.Name = "imgMentor"
        Me.imgMentor.Size = New System.Drawing.Size(47, 65)
        Me.imgMentor.TabIndex = 640
        Me.imgMentor.TabStop = False
        '
        'MentorGrid
        '
        Me.MentorGrid.AllowUserToAddRows = False
        Me.MentorGrid.AllowUserToDeleteRows = False
        Me.MentorGrid.AllowUserToResizeColumns = False
        Me.MentorGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MentorGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.MentorGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.MentorGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MentorGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.MentorGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MentorGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.MentorGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MentorGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.MentorGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.MentorGrid.EnableHeadersVisualStyles = False
        Me.MentorGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.MentorGrid.Location = New System.Drawing.Point(18, 337)
        Me.MentorGrid.MultiSelect = False
        Me.MentorGrid.Name = "MentorGrid"
        Me.MentorGrid.ReadOnly = True
        Me.MentorGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MentorGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.MentorGrid.RowHeadersVisible = False
        Me.MentorGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.MentorGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MentorGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MentorGrid.Size = New System.Drawing.Size(399, 137)
        Me.MentorGrid.TabIndex = 643
        Me.MentorGrid.Visible = False
        '
        'cmbTemper
        '
        Me.cmbTemper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemper.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTemper.FormattingEnabled = True
        Me.cmbTemper.Location = New System.Drawing.Point(838, 359)
        Me.cmbTemper.Name = "cmbTemper"
        Me.cmbTemper.Size = New System.Drawing.Size(140, 22)
        Me.cmbTemper.TabIndex = 651
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(598, 259)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(144, 20)
        Me.txtFirstName.TabIndex = 644
        Me.txtFirstName.Text = "Firstname"
        '
        'cmbIntegrity
        '
        Me.cmbIntegrity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIntegrity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIntegrity.FormattingEnabled = True
        Me.cmbIntegrity.Location = New System.Drawing.Point(838, 334)
        Me.cmbIntegrity.Name = "cmbIntegrity"
        Me.cmbIntegrity.Size = New System.Drawing.Size(140, 22)
        Me.cmbIntegrity.TabIndex = 650
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(442, 257)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 652
        Me.imgCoach.TabStop = False
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(598, 284)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(144, 20)
        Me.txtLastName.TabIndex = 645
        Me.txtLastName.Text = "Lastname"
        '
        'cmbDiscipline
        '
        Me.cmbDiscipline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiscipline.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiscipline.FormattingEnabled = True
        Me.cmbDiscipline.Location = New System.Drawing.Point(838, 309)
        Me.cmbDiscipline.Name = "cmbDiscipline"
        Me.cmbDiscipline.Size = New System.Drawing.Size(140, 22)
        Me.cmbDiscipline.TabIndex = 649
        '
        'cmbAcademics
        '
        Me.cmbAcademics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcademics.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAcademics.FormattingEnabled = True
        Me.cmbAcademics.Location = New System.Drawing.Point(838, 284)
        Me.cmbAcademics.Name = "cmbAcademics"
        Me.cmbAcademics.Size = New System.Drawing.Size(140, 22)
        Me.cmbAcademics.TabIndex = 648
        '
        'txtAge
        '
        Me.txtAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(556, 334)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(36, 20)
        Me.txtAge.TabIndex = 646
        Me.txtAge.Text = "35" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbAmbition
        '
        Me.cmbAmbition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAmbition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAmbition.FormattingEnabled = True
        Me.cmbAmbition.Location = New System.Drawing.Point(838, 259)
        Me.cmbAmbition.Name = "cmbAmbition"
        Me.cmbAmbition.Size = New System.Drawing.Size(140, 22)
        Me.cmbAmbition.TabIndex = 647
        '
        'butBrowse
        '
        Me.butBrowse.FlatAppearance.BorderSize = 0
        Me.butBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBrowse.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butBrowse.Location = New System.Drawing.Point(598, 309)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(105, 22)
        Me.butBrowse.TabIndex = 653
        Me.butBrowse.Text = "Browse"
        Me.butBrowse.UseVisualStyleBackColor = True
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Location = New System.Drawing.Point(544, 448)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(88, 22)
        Me.cmbModel.TabIndex = 654
        '
        'cmbPotential
        '
        Me.cmbPotential.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPotential.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPotential.FormattingEnabled = True
        Me.cmbPotential.Location = New System.Drawing.Point(779, 448)
        Me.cmbPotential.Name = "cmbPotential"
        Me.cmbPotential.Size = New System.Drawing.Size(88, 22)
        Me.cmbPotential.TabIndex = 655
        '
        'butSaveCoach
        '
        Me.butSaveCoach.Enabled = False
        Me.butSaveCoach.FlatAppearance.BorderSize = 0
        Me.butSaveCoach.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSaveCoach.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butSaveCoach.Location = New System.Drawing.Point(873, 449)
        Me.butSaveCoach.Name = "butSaveCoach"
        Me.butSaveCoach.Size = New System.Drawing.Size(101, 21)
        Me.butSaveCoach.TabIndex = 656
        Me.butSaveCoach.Text = "Save Coach"
        Me.butSaveCoach.UseVisualStyleBackColor = True
        '
        'fraCover
        '
        Me.fraCover.BackgroundImage = CType(resources.GetObject("fraCover.BackgroundImage"), System.Drawing.Image)
        Me.fraCover.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraCover.Location = New System.Drawing.Point(425, 227)
        Me.fraCover.Name = "fraCover"
        Me.fraCover.Size = New System.Drawing.Size(572, 259)
        Me.fraCover.TabIndex = 657
        '
        'cmbMentors
        '
        Me.cmbMentors.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMentors.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMentors.FormattingEnabled = True
        Me.cmbMentors.Location = New System.Drawing.Point(175, 260)
        Me.cmbMentors.Name = "cmbMentors"
        Me.cmbMentors.Size = New System.Drawing.Size(179, 22)
        Me.cmbMentors.TabIndex = 639
        '
        'labMentorJob
        '
        Me.labMentorJob.AutoSize = True
        Me.labMentorJob.BackColor = System.Drawing.Color.Transparent
        Me.labMentorJob.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMentorJob.ForeColor = System.Drawing.Color.White
        Me.labMentorJob.Location = New System.Drawing.Point(167, 288)
        Me.labMentorJob.Name = "labMentorJob"
        Me.labMentorJob.Size = New System.Drawing.Size(35, 14)
        Me.labMentorJob.TabIndex = 641
        Me.labMentorJob.Text = "none"
        '
        'chkShowRetired
        '
        Me.chkShowRetired.AutoSize = True
        Me.chkShowRetired.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkShowRetired.Location = New System.Drawing.Point(302, 244)
        Me.chkShowRetired.Name = "chkShowRetired"
        Me.chkShowRetired.Size = New System.Drawing.Size(15, 14)
        Me.chkShowRetired.TabIndex = 642
        Me.chkShowRetired.UseVisualStyleBackColor = False
        '
        'frmLineage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraCover)
        Me.Controls.Add(Me.butSaveCoach)
        Me.Controls.Add(Me.cmbPotential)
        Me.Controls.Add(Me.cmbModel)
        Me.Controls.Add(Me.butBrowse)
        Me.Controls.Add(Me.cmbTemper)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.cmbIntegrity)
        Me.Controls.Add(Me.imgCoach)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.cmbDiscipline)
        Me.Controls.Add(Me.cmbAcademics)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.cmbAmbition)
        Me.Controls.Add(Me.MentorGrid)
        Me.Controls.Add(Me.chkShowRetired)
        Me.Controls.Add(Me.labMentorJob)
        Me.Controls.Add(Me.imgMentor)
        Me.Controls.Add(Me.cmbMentors)
        Me.Controls.Add(Me.butAddCoach)
        Me.Controls.Add(Me.picBodyBox)
        Me.Controls.Add(Me.labJob5)
        Me.Controls.Add(Me.labJob4)
        Me.Controls.Add(Me.labJob3)
        Me.Controls.Add(Me.labJob2)
        Me.Controls.Add(Me.labJob1)
        Me.Controls.Add(Me.labAge5)
        Me.Controls.Add(Me.labAge4)
        Me.Controls.Add(Me.labAge3)
        Me.Controls.Add(Me.labAge2)
        Me.Controls.Add(Me.labAge1)
        Me.Controls.Add(Me.labCoachName5)
        Me.Controls.Add(Me.labCoachName4)
        Me.Controls.Add(Me.labCoachName3)
        Me.Controls.Add(Me.labCoachName2)
        Me.Controls.Add(Me.labCoachName1)
        Me.Controls.Add(Me.chkLocked5)
        Me.Controls.Add(Me.chkLocked4)
        Me.Controls.Add(Me.chkLocked3)
        Me.Controls.Add(Me.chkLocked2)
        Me.Controls.Add(Me.chkLocked1)
        Me.Controls.Add(Me.imgHeader)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmLineage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBodyBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgMentor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MentorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MentorGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents chkLocked1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocked2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocked3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocked4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkLocked5 As System.Windows.Forms.CheckBox
    Friend WithEvents labCoachName1 As System.Windows.Forms.Label
    Friend WithEvents labCoachName2 As System.Windows.Forms.Label
    Friend WithEvents labCoachName3 As System.Windows.Forms.Label
    Friend WithEvents labCoachName4 As System.Windows.Forms.Label
    Friend WithEvents labCoachName5 As System.Windows.Forms.Label
    Friend WithEvents labAge5 As System.Windows.Forms.Label
    Friend WithEvents labAge4 As System.Windows.Forms.Label
    Friend WithEvents labAge3 As System.Windows.Forms.Label
    Friend WithEvents labAge2 As System.Windows.Forms.Label
    Friend WithEvents labAge1 As System.Windows.Forms.Label
    Friend WithEvents labJob5 As System.Windows.Forms.Label
    Friend WithEvents labJob4 As System.Windows.Forms.Label
    Friend WithEvents labJob3 As System.Windows.Forms.Label
    Friend WithEvents labJob2 As System.Windows.Forms.Label
    Friend WithEvents labJob1 As System.Windows.Forms.Label
    Friend WithEvents picBodyBox As System.Windows.Forms.PictureBox
    Friend WithEvents butAddCoach As System.Windows.Forms.Button
    Friend WithEvents imgMentor As System.Windows.Forms.PictureBox
    Friend WithEvents MentorGrid As System.Windows.Forms.DataGridView
    Friend WithEvents MentorGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmbTemper As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents cmbIntegrity As System.Windows.Forms.ComboBox
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents cmbDiscipline As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAcademics As System.Windows.Forms.ComboBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents cmbAmbition As System.Windows.Forms.ComboBox
    Friend WithEvents butBrowse As System.Windows.Forms.Button
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPotential As System.Windows.Forms.ComboBox
    Friend WithEvents butSaveCoach As System.Windows.Forms.Button
    Friend WithEvents fraCover As System.Windows.Forms.Panel
    Friend WithEvents cmbMentors As System.Windows.Forms.ComboBox
    Friend WithEvents labMentorJob As System.Windows.Forms.Label
    Friend WithEvents chkShowRetired As System.Windows.Forms.CheckBox

End Class
