<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHireCoaches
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHireCoaches))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtYears = New System.Windows.Forms.TextBox()
        Me.txtContract = New System.Windows.Forms.TextBox()
        Me.cmbPosition = New System.Windows.Forms.ComboBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butOffer = New System.Windows.Forms.Button()
        Me.labTeamOffer = New System.Windows.Forms.Label()
        Me.labPlayerDev = New System.Windows.Forms.Label()
        Me.labScouting = New System.Windows.Forms.Label()
        Me.labRecruiting = New System.Windows.Forms.Label()
        Me.labDefense = New System.Windows.Forms.Label()
        Me.labOffense = New System.Windows.Forms.Label()
        Me.imgPlayerDev = New System.Windows.Forms.PictureBox()
        Me.imgScouting = New System.Windows.Forms.PictureBox()
        Me.imgRecruiting = New System.Windows.Forms.PictureBox()
        Me.imgOffense = New System.Windows.Forms.PictureBox()
        Me.CoachGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgDefense = New System.Windows.Forms.PictureBox()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.labCoachToHire = New System.Windows.Forms.Label()
        Me.labAmbition = New System.Windows.Forms.Label()
        Me.labCoachAge = New System.Windows.Forms.Label()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.butExport = New System.Windows.Forms.Button()
        Me.butAdvance = New System.Windows.Forms.Button()
        Me.txtSignings = New System.Windows.Forms.TextBox()
        Me.butRunDay = New System.Windows.Forms.Button()
        Me.CoachGrid = New System.Windows.Forms.DataGridView()
        Me.chkPosition4 = New System.Windows.Forms.CheckBox()
        Me.chkPosition3 = New System.Windows.Forms.CheckBox()
        Me.chkPosition2 = New System.Windows.Forms.CheckBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.picGridBase = New System.Windows.Forms.PictureBox()
        Me.picGridHead = New System.Windows.Forms.PictureBox()
        CType(Me.imgPlayerDev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgScouting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruiting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoachGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoachGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGridBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGridHead, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtYears
        '
        Me.txtYears.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtYears.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtYears.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtYears.Location = New System.Drawing.Point(405, 155)
        Me.txtYears.Name = "txtYears"
        Me.txtYears.Size = New System.Drawing.Size(125, 20)
        Me.txtYears.TabIndex = 435
        Me.txtYears.Text = "0"
        '
        'txtContract
        '
        Me.txtContract.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtContract.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContract.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtContract.Location = New System.Drawing.Point(405, 134)
        Me.txtContract.Name = "txtContract"
        Me.txtContract.Size = New System.Drawing.Size(125, 20)
        Me.txtContract.TabIndex = 434
        Me.txtContract.Text = "0"
        '
        'cmbPosition
        '
        Me.cmbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Location = New System.Drawing.Point(405, 176)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(125, 22)
        Me.cmbPosition.TabIndex = 433
        '
        'butCancel
        '
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butCancel.Location = New System.Drawing.Point(428, 203)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(101, 21)
        Me.butCancel.TabIndex = 432
        Me.butCancel.Text = "Cancel Offer"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butOffer
        '
        Me.butOffer.FlatAppearance.BorderSize = 0
        Me.butOffer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOffer.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butOffer.Location = New System.Drawing.Point(321, 203)
        Me.butOffer.Name = "butOffer"
        Me.butOffer.Size = New System.Drawing.Size(101, 21)
        Me.butOffer.TabIndex = 431
        Me.butOffer.Text = "Make Offer"
        Me.butOffer.UseVisualStyleBackColor = True
        '
        'labTeamOffer
        '
        Me.labTeamOffer.AutoSize = True
        Me.labTeamOffer.BackColor = System.Drawing.Color.Transparent
        Me.labTeamOffer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamOffer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labTeamOffer.Location = New System.Drawing.Point(307, 113)
        Me.labTeamOffer.Name = "labTeamOffer"
        Me.labTeamOffer.Size = New System.Drawing.Size(53, 14)
        Me.labTeamOffer.TabIndex = 430
        Me.labTeamOffer.Text = "Average"
        '
        'labPlayerDev
        '
        Me.labPlayerDev.AutoSize = True
        Me.labPlayerDev.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerDev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerDev.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPlayerDev.Location = New System.Drawing.Point(258, 209)
        Me.labPlayerDev.Name = "labPlayerDev"
        Me.labPlayerDev.Size = New System.Drawing.Size(25, 14)
        Me.labPlayerDev.TabIndex = 429
        Me.labPlayerDev.Text = "100"
        '
        'labScouting
        '
        Me.labScouting.AutoSize = True
        Me.labScouting.BackColor = System.Drawing.Color.Transparent
        Me.labScouting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScouting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labScouting.Location = New System.Drawing.Point(258, 191)
        Me.labScouting.Name = "labScouting"
        Me.labScouting.Size = New System.Drawing.Size(25, 14)
        Me.labScouting.TabIndex = 428
        Me.labScouting.Text = "100"
        '
        'labRecruiting
        '
        Me.labRecruiting.AutoSize = True
        Me.labRecruiting.BackColor = System.Drawing.Color.Transparent
        Me.labRecruiting.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecruiting.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labRecruiting.Location = New System.Drawing.Point(258, 172)
        Me.labRecruiting.Name = "labRecruiting"
        Me.labRecruiting.Size = New System.Drawing.Size(25, 14)
        Me.labRecruiting.TabIndex = 427
        Me.labRecruiting.Text = "100"
        '
        'labDefense
        '
        Me.labDefense.AutoSize = True
        Me.labDefense.BackColor = System.Drawing.Color.Transparent
        Me.labDefense.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDefense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labDefense.Location = New System.Drawing.Point(258, 154)
        Me.labDefense.Name = "labDefense"
        Me.labDefense.Size = New System.Drawing.Size(25, 14)
        Me.labDefense.TabIndex = 426
        Me.labDefense.Text = "100"
        '
        'labOffense
        '
        Me.labOffense.AutoSize = True
        Me.labOffense.BackColor = System.Drawing.Color.Transparent
        Me.labOffense.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labOffense.Location = New System.Drawing.Point(258, 134)
        Me.labOffense.Name = "labOffense"
        Me.labOffense.Size = New System.Drawing.Size(25, 14)
        Me.labOffense.TabIndex = 425
        Me.labOffense.Text = "100"
        '
        'imgPlayerDev
        '
        Me.imgPlayerDev.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayerDev.BackgroundImage = CType(resources.GetObject("imgPlayerDev.BackgroundImage"), System.Drawing.Image)
        Me.imgPlayerDev.Location = New System.Drawing.Point(178, 211)
        Me.imgPlayerDev.Name = "imgPlayerDev"
        Me.imgPlayerDev.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerDev.TabIndex = 424
        Me.imgPlayerDev.TabStop = False
        '
        'imgScouting
        '
        Me.imgScouting.BackColor = System.Drawing.Color.Transparent
        Me.imgScouting.BackgroundImage = CType(resources.GetObject("imgScouting.BackgroundImage"), System.Drawing.Image)
        Me.imgScouting.Location = New System.Drawing.Point(178, 192)
        Me.imgScouting.Name = "imgScouting"
        Me.imgScouting.Size = New System.Drawing.Size(75, 7)
        Me.imgScouting.TabIndex = 423
        Me.imgScouting.TabStop = False
        '
        'imgRecruiting
        '
        Me.imgRecruiting.BackColor = System.Drawing.Color.Transparent
        Me.imgRecruiting.BackgroundImage = CType(resources.GetObject("imgRecruiting.BackgroundImage"), System.Drawing.Image)
        Me.imgRecruiting.Location = New System.Drawing.Point(178, 174)
        Me.imgRecruiting.Name = "imgRecruiting"
        Me.imgRecruiting.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruiting.TabIndex = 422
        Me.imgRecruiting.TabStop = False
        '
        'imgOffense
        '
        Me.imgOffense.BackColor = System.Drawing.Color.Transparent
        Me.imgOffense.BackgroundImage = CType(resources.GetObject("imgOffense.BackgroundImage"), System.Drawing.Image)
        Me.imgOffense.Location = New System.Drawing.Point(178, 136)
        Me.imgOffense.Name = "imgOffense"
        Me.imgOffense.Size = New System.Drawing.Size(75, 7)
        Me.imgOffense.TabIndex = 420
        Me.imgOffense.TabStop = False
        '
        'CoachGridSource
        '
        '
        'imgDefense
        '
        Me.imgDefense.BackColor = System.Drawing.Color.Transparent
        Me.imgDefense.BackgroundImage = CType(resources.GetObject("imgDefense.BackgroundImage"), System.Drawing.Image)
        Me.imgDefense.Location = New System.Drawing.Point(178, 155)
        Me.imgDefense.Name = "imgDefense"
        Me.imgDefense.Size = New System.Drawing.Size(75, 7)
        Me.imgDefense.TabIndex = 421
        Me.imgDefense.TabStop = False
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(485, 60)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(44, 44)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 419
        Me.imgLogo.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.White
        Me.labTeamName.Location = New System.Drawing.Point(143, 60)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(140, 14)
        Me.labTeamName.TabIndex = 418
        Me.labTeamName.Text = "Schoolname Teamname"
        '
        'labCoachToHire
        '
        Me.labCoachToHire.AutoSize = True
        Me.labCoachToHire.BackColor = System.Drawing.Color.Transparent
        Me.labCoachToHire.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachToHire.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labCoachToHire.Location = New System.Drawing.Point(28, 75)
        Me.labCoachToHire.Name = "labCoachToHire"
        Me.labCoachToHire.Size = New System.Drawing.Size(150, 18)
        Me.labCoachToHire.TabIndex = 417
        Me.labCoachToHire.Text = "Firstname Lastname"
        '
        'labAmbition
        '
        Me.labAmbition.AutoSize = True
        Me.labAmbition.BackColor = System.Drawing.Color.Transparent
        Me.labAmbition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmbition.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labAmbition.Location = New System.Drawing.Point(178, 115)
        Me.labAmbition.Name = "labAmbition"
        Me.labAmbition.Size = New System.Drawing.Size(53, 14)
        Me.labAmbition.TabIndex = 416
        Me.labAmbition.Text = "Average"
        '
        'labCoachAge
        '
        Me.labCoachAge.AutoSize = True
        Me.labCoachAge.BackColor = System.Drawing.Color.Transparent
        Me.labCoachAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachAge.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labCoachAge.Location = New System.Drawing.Point(178, 96)
        Me.labCoachAge.Name = "labCoachAge"
        Me.labCoachAge.Size = New System.Drawing.Size(25, 14)
        Me.labCoachAge.TabIndex = 415
        Me.labCoachAge.Text = "100"
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(28, 108)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgCoach.TabIndex = 414
        Me.imgCoach.TabStop = False
        '
        'butExport
        '
        Me.butExport.FlatAppearance.BorderSize = 0
        Me.butExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExport.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butExport.Location = New System.Drawing.Point(855, 196)
        Me.butExport.Name = "butExport"
        Me.butExport.Size = New System.Drawing.Size(101, 21)
        Me.butExport.TabIndex = 413
        Me.butExport.Text = "Export"
        Me.butExport.UseVisualStyleBackColor = True
        '
        'butAdvance
        '
        Me.butAdvance.FlatAppearance.BorderSize = 0
        Me.butAdvance.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAdvance.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAdvance.Location = New System.Drawing.Point(741, 196)
        Me.butAdvance.Name = "butAdvance"
        Me.butAdvance.Size = New System.Drawing.Size(101, 21)
        Me.butAdvance.TabIndex = 412
        Me.butAdvance.Text = "Finish Staff Hiring"
        Me.butAdvance.UseVisualStyleBackColor = True
        '
        'txtSignings
        '
        Me.txtSignings.BackColor = System.Drawing.Color.Black
        Me.txtSignings.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSignings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignings.ForeColor = System.Drawing.Color.White
        Me.txtSignings.Location = New System.Drawing.Point(576, 79)
        Me.txtSignings.Multiline = True
        Me.txtSignings.Name = "txtSignings"
        Me.txtSignings.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSignings.Size = New System.Drawing.Size(426, 100)
        Me.txtSignings.TabIndex = 411
        '
        'butRunDay
        '
        Me.butRunDay.FlatAppearance.BorderSize = 0
        Me.butRunDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butRunDay.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butRunDay.Location = New System.Drawing.Point(627, 196)
        Me.butRunDay.Name = "butRunDay"
        Me.butRunDay.Size = New System.Drawing.Size(101, 21)
        Me.butRunDay.TabIndex = 410
        Me.butRunDay.Text = "Run One Day"
        Me.butRunDay.UseVisualStyleBackColor = True
        '
        'CoachGrid
        '
        Me.CoachGrid.AllowUserToAddRows = False
        Me.CoachGrid.AllowUserToDeleteRows = False
        Me.CoachGrid.AllowUserToResizeColumns = False
        Me.CoachGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CoachGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.CoachGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.CoachGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.CoachGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.CoachGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.CoachGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.CoachGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.CoachGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.CoachGrid.EnableHeadersVisualStyles = False
        Me.CoachGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.CoachGrid.Location = New System.Drawing.Point(10, 274)
        Me.CoachGrid.MultiSelect = False
        Me.CoachGrid.Name = "CoachGrid"
        Me.CoachGrid.ReadOnly = True
        Me.CoachGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CoachGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.CoachGrid.RowHeadersVisible = False
        Me.CoachGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.CoachGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CoachGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.CoachGrid.Size = New System.Drawing.Size(997, 275)
        Me.CoachGrid.TabIndex = 409
        Me.CoachGrid.Visible = False
        '
        'chkPosition4
        '
        Me.chkPosition4.AutoSize = True
        Me.chkPosition4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition4.Checked = True
        Me.chkPosition4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition4.Location = New System.Drawing.Point(918, 249)
        Me.chkPosition4.Name = "chkPosition4"
        Me.chkPosition4.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition4.TabIndex = 408
        Me.chkPosition4.UseVisualStyleBackColor = False
        '
        'chkPosition3
        '
        Me.chkPosition3.AutoSize = True
        Me.chkPosition3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition3.Checked = True
        Me.chkPosition3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition3.Location = New System.Drawing.Point(840, 249)
        Me.chkPosition3.Name = "chkPosition3"
        Me.chkPosition3.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition3.TabIndex = 407
        Me.chkPosition3.UseVisualStyleBackColor = False
        '
        'chkPosition2
        '
        Me.chkPosition2.AutoSize = True
        Me.chkPosition2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition2.Checked = True
        Me.chkPosition2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition2.Location = New System.Drawing.Point(767, 249)
        Me.chkPosition2.Name = "chkPosition2"
        Me.chkPosition2.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition2.TabIndex = 406
        Me.chkPosition2.UseVisualStyleBackColor = False
        '
        'imgHeader
        '
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 232)
        Me.imgHeader.TabIndex = 589
        Me.imgHeader.TabStop = False
        '
        'picGridBase
        '
        Me.picGridBase.BackColor = System.Drawing.Color.Transparent
        Me.picGridBase.BackgroundImage = CType(resources.GetObject("picGridBase.BackgroundImage"), System.Drawing.Image)
        Me.picGridBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picGridBase.Location = New System.Drawing.Point(3, 233)
        Me.picGridBase.Name = "picGridBase"
        Me.picGridBase.Size = New System.Drawing.Size(1009, 323)
        Me.picGridBase.TabIndex = 590
        Me.picGridBase.TabStop = False
        '
        'picGridHead
        '
        Me.picGridHead.BackColor = System.Drawing.Color.Transparent
        Me.picGridHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picGridHead.Image = CType(resources.GetObject("picGridHead.Image"), System.Drawing.Image)
        Me.picGridHead.Location = New System.Drawing.Point(3, 233)
        Me.picGridHead.Name = "picGridHead"
        Me.picGridHead.Size = New System.Drawing.Size(1009, 323)
        Me.picGridHead.TabIndex = 591
        Me.picGridHead.TabStop = False
        '
        'frmHireCoaches
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.chkPosition4)
        Me.Controls.Add(Me.chkPosition3)
        Me.Controls.Add(Me.chkPosition2)
        Me.Controls.Add(Me.CoachGrid)
        Me.Controls.Add(Me.picGridHead)
        Me.Controls.Add(Me.txtYears)
        Me.Controls.Add(Me.txtContract)
        Me.Controls.Add(Me.cmbPosition)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butOffer)
        Me.Controls.Add(Me.labTeamOffer)
        Me.Controls.Add(Me.labPlayerDev)
        Me.Controls.Add(Me.labScouting)
        Me.Controls.Add(Me.labRecruiting)
        Me.Controls.Add(Me.labDefense)
        Me.Controls.Add(Me.labOffense)
        Me.Controls.Add(Me.imgPlayerDev)
        Me.Controls.Add(Me.imgScouting)
        Me.Controls.Add(Me.imgRecruiting)
        Me.Controls.Add(Me.imgOffense)
        Me.Controls.Add(Me.imgDefense)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.labCoachToHire)
        Me.Controls.Add(Me.labAmbition)
        Me.Controls.Add(Me.labCoachAge)
        Me.Controls.Add(Me.imgCoach)
        Me.Controls.Add(Me.butExport)
        Me.Controls.Add(Me.butAdvance)
        Me.Controls.Add(Me.txtSignings)
        Me.Controls.Add(Me.butRunDay)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.picGridBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmHireCoaches"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgPlayerDev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgScouting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruiting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoachGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoachGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGridBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGridHead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtYears As System.Windows.Forms.TextBox
    Friend WithEvents txtContract As System.Windows.Forms.TextBox
    Friend WithEvents cmbPosition As System.Windows.Forms.ComboBox
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butOffer As System.Windows.Forms.Button
    Friend WithEvents labTeamOffer As System.Windows.Forms.Label
    Friend WithEvents labPlayerDev As System.Windows.Forms.Label
    Friend WithEvents labScouting As System.Windows.Forms.Label
    Friend WithEvents labRecruiting As System.Windows.Forms.Label
    Friend WithEvents labDefense As System.Windows.Forms.Label
    Friend WithEvents labOffense As System.Windows.Forms.Label
    Friend WithEvents imgPlayerDev As System.Windows.Forms.PictureBox
    Friend WithEvents imgScouting As System.Windows.Forms.PictureBox
    Friend WithEvents imgRecruiting As System.Windows.Forms.PictureBox
    Friend WithEvents imgOffense As System.Windows.Forms.PictureBox
    Friend WithEvents CoachGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgDefense As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents labCoachToHire As System.Windows.Forms.Label
    Friend WithEvents labAmbition As System.Windows.Forms.Label
    Friend WithEvents labCoachAge As System.Windows.Forms.Label
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    Friend WithEvents butExport As System.Windows.Forms.Button
    Friend WithEvents butAdvance As System.Windows.Forms.Button
    Friend WithEvents txtSignings As System.Windows.Forms.TextBox
    Friend WithEvents butRunDay As System.Windows.Forms.Button
    Friend WithEvents CoachGrid As System.Windows.Forms.DataGridView
    Friend WithEvents chkPosition4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition2 As System.Windows.Forms.CheckBox
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents picGridBase As System.Windows.Forms.PictureBox
    Friend WithEvents picGridHead As System.Windows.Forms.PictureBox
End Class
