<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreate3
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreate3))
        Me.cmbIntegrity = New System.Windows.Forms.ComboBox
        Me.cmbDiscipline = New System.Windows.Forms.ComboBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.cmbAcademics = New System.Windows.Forms.ComboBox
        Me.picCover = New System.Windows.Forms.PictureBox
        Me.txtAge = New System.Windows.Forms.TextBox
        Me.cmbAmbition = New System.Windows.Forms.ComboBox
        Me.imgCoach = New System.Windows.Forms.PictureBox
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.butBrowse = New System.Windows.Forms.Button
        Me.labPotential0 = New System.Windows.Forms.Label
        Me.labCurrent0 = New System.Windows.Forms.Label
        Me.cmbPotential = New System.Windows.Forms.ComboBox
        Me.cmbModel = New System.Windows.Forms.ComboBox
        Me.imgDevPlayers_POT = New System.Windows.Forms.PictureBox
        Me.imgRecruit_POT = New System.Windows.Forms.PictureBox
        Me.imgEvalPot_POT = New System.Windows.Forms.PictureBox
        Me.imgEvalDef_POT = New System.Windows.Forms.PictureBox
        Me.imgEvalOff_POT = New System.Windows.Forms.PictureBox
        Me.txtEvalOff = New System.Windows.Forms.TextBox
        Me.imgDevPlayers = New System.Windows.Forms.PictureBox
        Me.imgRecruit = New System.Windows.Forms.PictureBox
        Me.imgEvalPot = New System.Windows.Forms.PictureBox
        Me.imgEvalDef = New System.Windows.Forms.PictureBox
        Me.imgEvalOff = New System.Windows.Forms.PictureBox
        Me.txtDevPlayers_POT = New System.Windows.Forms.TextBox
        Me.txtRecruit_POT = New System.Windows.Forms.TextBox
        Me.txtEvalPot_POT = New System.Windows.Forms.TextBox
        Me.txtEvalDef_POT = New System.Windows.Forms.TextBox
        Me.txtEvalOff_POT = New System.Windows.Forms.TextBox
        Me.txtDevPlayers = New System.Windows.Forms.TextBox
        Me.txtRecruit = New System.Windows.Forms.TextBox
        Me.txtEvalPot = New System.Windows.Forms.TextBox
        Me.txtEvalDef = New System.Windows.Forms.TextBox
        Me.cmbTemper = New System.Windows.Forms.ComboBox
        Me.chkRandom = New System.Windows.Forms.CheckBox
        Me.butAddCoach = New System.Windows.Forms.Button
        Me.butSaveCoach = New System.Windows.Forms.Button
        Me.butNext = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.butBack = New System.Windows.Forms.Button
        Me.imgRotation = New System.Windows.Forms.PictureBox
        Me.imgPlayerPref = New System.Windows.Forms.PictureBox
        Me.imgDefIntensity = New System.Windows.Forms.PictureBox
        Me.imgOffPace = New System.Windows.Forms.PictureBox
        Me.imgOffCrash = New System.Windows.Forms.PictureBox
        Me.imgDefCrash = New System.Windows.Forms.PictureBox
        Me.imgZoneD = New System.Windows.Forms.PictureBox
        Me.imgFullCtD = New System.Windows.Forms.PictureBox
        Me.txtRotation = New System.Windows.Forms.TextBox
        Me.txtPlayerPref = New System.Windows.Forms.TextBox
        Me.txtDefIntensity = New System.Windows.Forms.TextBox
        Me.txtOffPace = New System.Windows.Forms.TextBox
        Me.txtOffCrash = New System.Windows.Forms.TextBox
        Me.txtDefCrash = New System.Windows.Forms.TextBox
        Me.txtZoneD = New System.Windows.Forms.TextBox
        Me.txtFullCtD = New System.Windows.Forms.TextBox
        Me.imgBase = New System.Windows.Forms.PictureBox
        Me.imgInfo = New System.Windows.Forms.PictureBox
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDevPlayers_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruit_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalPot_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalDef_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalOff_POT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDevPlayers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRecruit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalPot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalDef, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEvalOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayerPref, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffPace, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOffCrash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDefCrash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgZoneD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgFullCtD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbIntegrity
        '
        Me.cmbIntegrity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIntegrity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbIntegrity.FormattingEnabled = True
        Me.cmbIntegrity.Location = New System.Drawing.Point(478, 240)
        Me.cmbIntegrity.Name = "cmbIntegrity"
        Me.cmbIntegrity.Size = New System.Drawing.Size(102, 22)
        Me.cmbIntegrity.TabIndex = 8
        '
        'cmbDiscipline
        '
        Me.cmbDiscipline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDiscipline.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDiscipline.FormattingEnabled = True
        Me.cmbDiscipline.Location = New System.Drawing.Point(478, 218)
        Me.cmbDiscipline.Name = "cmbDiscipline"
        Me.cmbDiscipline.Size = New System.Drawing.Size(102, 22)
        Me.cmbDiscipline.TabIndex = 7
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(479, 151)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(101, 20)
        Me.txtPassword.TabIndex = 4
        Me.txtPassword.Text = "password"
        '
        'cmbAcademics
        '
        Me.cmbAcademics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAcademics.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAcademics.FormattingEnabled = True
        Me.cmbAcademics.Location = New System.Drawing.Point(478, 196)
        Me.cmbAcademics.Name = "cmbAcademics"
        Me.cmbAcademics.Size = New System.Drawing.Size(102, 22)
        Me.cmbAcademics.TabIndex = 6
        '
        'picCover
        '
        Me.picCover.Image = CType(resources.GetObject("picCover.Image"), System.Drawing.Image)
        Me.picCover.Location = New System.Drawing.Point(385, 409)
        Me.picCover.Name = "picCover"
        Me.picCover.Size = New System.Drawing.Size(625, 137)
        Me.picCover.TabIndex = 415
        Me.picCover.TabStop = False
        Me.picCover.Visible = False
        '
        'txtAge
        '
        Me.txtAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAge.Location = New System.Drawing.Point(436, 131)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(36, 20)
        Me.txtAge.TabIndex = 3
        Me.txtAge.Text = "35" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'cmbAmbition
        '
        Me.cmbAmbition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAmbition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAmbition.FormattingEnabled = True
        Me.cmbAmbition.Location = New System.Drawing.Point(478, 174)
        Me.cmbAmbition.Name = "cmbAmbition"
        Me.cmbAmbition.Size = New System.Drawing.Size(102, 22)
        Me.cmbAmbition.TabIndex = 5
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(295, 154)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 368
        Me.imgCoach.TabStop = False
        '
        'txtLastName
        '
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(489, 109)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(89, 20)
        Me.txtLastName.TabIndex = 2
        Me.txtLastName.Text = "Lastname"
        '
        'txtFirstName
        '
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(489, 87)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(89, 20)
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Text = "Firstname"
        '
        'butBrowse
        '
        Me.butBrowse.FlatAppearance.BorderSize = 0
        Me.butBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBrowse.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butBrowse.Location = New System.Drawing.Point(274, 250)
        Me.butBrowse.Name = "butBrowse"
        Me.butBrowse.Size = New System.Drawing.Size(105, 22)
        Me.butBrowse.TabIndex = 369
        Me.butBrowse.Text = "Browse"
        Me.butBrowse.UseVisualStyleBackColor = True
        '
        'labPotential0
        '
        Me.labPotential0.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.labPotential0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPotential0.ForeColor = System.Drawing.Color.White
        Me.labPotential0.Location = New System.Drawing.Point(955, 525)
        Me.labPotential0.Name = "labPotential0"
        Me.labPotential0.Size = New System.Drawing.Size(29, 16)
        Me.labPotential0.TabIndex = 419
        Me.labPotential0.Text = "100"
        Me.labPotential0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labCurrent0
        '
        Me.labCurrent0.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.labCurrent0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrent0.ForeColor = System.Drawing.Color.White
        Me.labCurrent0.Location = New System.Drawing.Point(955, 491)
        Me.labCurrent0.Name = "labCurrent0"
        Me.labCurrent0.Size = New System.Drawing.Size(29, 16)
        Me.labCurrent0.TabIndex = 418
        Me.labCurrent0.Text = "50"
        Me.labCurrent0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmbPotential
        '
        Me.cmbPotential.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPotential.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPotential.FormattingEnabled = True
        Me.cmbPotential.Location = New System.Drawing.Point(890, 411)
        Me.cmbPotential.Name = "cmbPotential"
        Me.cmbPotential.Size = New System.Drawing.Size(116, 22)
        Me.cmbPotential.TabIndex = 19
        '
        'cmbModel
        '
        Me.cmbModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbModel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbModel.FormattingEnabled = True
        Me.cmbModel.Location = New System.Drawing.Point(564, 411)
        Me.cmbModel.Name = "cmbModel"
        Me.cmbModel.Size = New System.Drawing.Size(116, 22)
        Me.cmbModel.TabIndex = 18
        '
        'imgDevPlayers_POT
        '
        Me.imgDevPlayers_POT.Image = CType(resources.GetObject("imgDevPlayers_POT.Image"), System.Drawing.Image)
        Me.imgDevPlayers_POT.Location = New System.Drawing.Point(761, 531)
        Me.imgDevPlayers_POT.Name = "imgDevPlayers_POT"
        Me.imgDevPlayers_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgDevPlayers_POT.TabIndex = 414
        Me.imgDevPlayers_POT.TabStop = False
        '
        'imgRecruit_POT
        '
        Me.imgRecruit_POT.Image = CType(resources.GetObject("imgRecruit_POT.Image"), System.Drawing.Image)
        Me.imgRecruit_POT.Location = New System.Drawing.Point(761, 509)
        Me.imgRecruit_POT.Name = "imgRecruit_POT"
        Me.imgRecruit_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruit_POT.TabIndex = 413
        Me.imgRecruit_POT.TabStop = False
        '
        'imgEvalPot_POT
        '
        Me.imgEvalPot_POT.Image = CType(resources.GetObject("imgEvalPot_POT.Image"), System.Drawing.Image)
        Me.imgEvalPot_POT.Location = New System.Drawing.Point(761, 487)
        Me.imgEvalPot_POT.Name = "imgEvalPot_POT"
        Me.imgEvalPot_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalPot_POT.TabIndex = 412
        Me.imgEvalPot_POT.TabStop = False
        '
        'imgEvalDef_POT
        '
        Me.imgEvalDef_POT.Image = CType(resources.GetObject("imgEvalDef_POT.Image"), System.Drawing.Image)
        Me.imgEvalDef_POT.Location = New System.Drawing.Point(761, 465)
        Me.imgEvalDef_POT.Name = "imgEvalDef_POT"
        Me.imgEvalDef_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalDef_POT.TabIndex = 411
        Me.imgEvalDef_POT.TabStop = False
        '
        'imgEvalOff_POT
        '
        Me.imgEvalOff_POT.Image = CType(resources.GetObject("imgEvalOff_POT.Image"), System.Drawing.Image)
        Me.imgEvalOff_POT.Location = New System.Drawing.Point(761, 443)
        Me.imgEvalOff_POT.Name = "imgEvalOff_POT"
        Me.imgEvalOff_POT.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalOff_POT.TabIndex = 410
        Me.imgEvalOff_POT.TabStop = False
        '
        'txtEvalOff
        '
        Me.txtEvalOff.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalOff.Location = New System.Drawing.Point(698, 439)
        Me.txtEvalOff.Name = "txtEvalOff"
        Me.txtEvalOff.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalOff.TabIndex = 20
        Me.txtEvalOff.Text = "0"
        '
        'imgDevPlayers
        '
        Me.imgDevPlayers.Image = CType(resources.GetObject("imgDevPlayers.Image"), System.Drawing.Image)
        Me.imgDevPlayers.Location = New System.Drawing.Point(570, 531)
        Me.imgDevPlayers.Name = "imgDevPlayers"
        Me.imgDevPlayers.Size = New System.Drawing.Size(75, 7)
        Me.imgDevPlayers.TabIndex = 408
        Me.imgDevPlayers.TabStop = False
        '
        'imgRecruit
        '
        Me.imgRecruit.Image = CType(resources.GetObject("imgRecruit.Image"), System.Drawing.Image)
        Me.imgRecruit.Location = New System.Drawing.Point(570, 509)
        Me.imgRecruit.Name = "imgRecruit"
        Me.imgRecruit.Size = New System.Drawing.Size(75, 7)
        Me.imgRecruit.TabIndex = 407
        Me.imgRecruit.TabStop = False
        '
        'imgEvalPot
        '
        Me.imgEvalPot.Image = CType(resources.GetObject("imgEvalPot.Image"), System.Drawing.Image)
        Me.imgEvalPot.Location = New System.Drawing.Point(570, 488)
        Me.imgEvalPot.Name = "imgEvalPot"
        Me.imgEvalPot.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalPot.TabIndex = 406
        Me.imgEvalPot.TabStop = False
        '
        'imgEvalDef
        '
        Me.imgEvalDef.Image = CType(resources.GetObject("imgEvalDef.Image"), System.Drawing.Image)
        Me.imgEvalDef.Location = New System.Drawing.Point(570, 466)
        Me.imgEvalDef.Name = "imgEvalDef"
        Me.imgEvalDef.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalDef.TabIndex = 405
        Me.imgEvalDef.TabStop = False
        '
        'imgEvalOff
        '
        Me.imgEvalOff.Image = CType(resources.GetObject("imgEvalOff.Image"), System.Drawing.Image)
        Me.imgEvalOff.Location = New System.Drawing.Point(570, 444)
        Me.imgEvalOff.Name = "imgEvalOff"
        Me.imgEvalOff.Size = New System.Drawing.Size(75, 7)
        Me.imgEvalOff.TabIndex = 404
        Me.imgEvalOff.TabStop = False
        '
        'txtDevPlayers_POT
        '
        Me.txtDevPlayers_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevPlayers_POT.Location = New System.Drawing.Point(889, 523)
        Me.txtDevPlayers_POT.Name = "txtDevPlayers_POT"
        Me.txtDevPlayers_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtDevPlayers_POT.TabIndex = 29
        Me.txtDevPlayers_POT.Text = "100"
        '
        'txtRecruit_POT
        '
        Me.txtRecruit_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecruit_POT.Location = New System.Drawing.Point(889, 502)
        Me.txtRecruit_POT.Name = "txtRecruit_POT"
        Me.txtRecruit_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtRecruit_POT.TabIndex = 28
        Me.txtRecruit_POT.Text = "100"
        '
        'txtEvalPot_POT
        '
        Me.txtEvalPot_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalPot_POT.Location = New System.Drawing.Point(889, 481)
        Me.txtEvalPot_POT.Name = "txtEvalPot_POT"
        Me.txtEvalPot_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalPot_POT.TabIndex = 27
        Me.txtEvalPot_POT.Text = "100"
        '
        'txtEvalDef_POT
        '
        Me.txtEvalDef_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalDef_POT.Location = New System.Drawing.Point(889, 460)
        Me.txtEvalDef_POT.Name = "txtEvalDef_POT"
        Me.txtEvalDef_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalDef_POT.TabIndex = 26
        Me.txtEvalDef_POT.Text = "100"
        '
        'txtEvalOff_POT
        '
        Me.txtEvalOff_POT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalOff_POT.Location = New System.Drawing.Point(889, 439)
        Me.txtEvalOff_POT.Name = "txtEvalOff_POT"
        Me.txtEvalOff_POT.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalOff_POT.TabIndex = 25
        Me.txtEvalOff_POT.Text = "100"
        '
        'txtDevPlayers
        '
        Me.txtDevPlayers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDevPlayers.Location = New System.Drawing.Point(698, 523)
        Me.txtDevPlayers.Name = "txtDevPlayers"
        Me.txtDevPlayers.Size = New System.Drawing.Size(29, 20)
        Me.txtDevPlayers.TabIndex = 24
        Me.txtDevPlayers.Text = "0"
        '
        'txtRecruit
        '
        Me.txtRecruit.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRecruit.Location = New System.Drawing.Point(698, 502)
        Me.txtRecruit.Name = "txtRecruit"
        Me.txtRecruit.Size = New System.Drawing.Size(29, 20)
        Me.txtRecruit.TabIndex = 23
        Me.txtRecruit.Text = "0"
        '
        'txtEvalPot
        '
        Me.txtEvalPot.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalPot.Location = New System.Drawing.Point(698, 481)
        Me.txtEvalPot.Name = "txtEvalPot"
        Me.txtEvalPot.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalPot.TabIndex = 22
        Me.txtEvalPot.Text = "0"
        '
        'txtEvalDef
        '
        Me.txtEvalDef.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEvalDef.Location = New System.Drawing.Point(698, 460)
        Me.txtEvalDef.Name = "txtEvalDef"
        Me.txtEvalDef.Size = New System.Drawing.Size(29, 20)
        Me.txtEvalDef.TabIndex = 21
        Me.txtEvalDef.Text = "0"
        '
        'cmbTemper
        '
        Me.cmbTemper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTemper.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTemper.FormattingEnabled = True
        Me.cmbTemper.Location = New System.Drawing.Point(478, 262)
        Me.cmbTemper.Name = "cmbTemper"
        Me.cmbTemper.Size = New System.Drawing.Size(102, 22)
        Me.cmbTemper.TabIndex = 9
        '
        'chkRandom
        '
        Me.chkRandom.AutoSize = True
        Me.chkRandom.BackColor = System.Drawing.Color.Black
        Me.chkRandom.Location = New System.Drawing.Point(774, 303)
        Me.chkRandom.Name = "chkRandom"
        Me.chkRandom.Size = New System.Drawing.Size(15, 14)
        Me.chkRandom.TabIndex = 431
        Me.chkRandom.UseVisualStyleBackColor = False
        '
        'butAddCoach
        '
        Me.butAddCoach.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butAddCoach.Enabled = False
        Me.butAddCoach.FlatAppearance.BorderSize = 0
        Me.butAddCoach.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAddCoach.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAddCoach.Location = New System.Drawing.Point(588, 560)
        Me.butAddCoach.Name = "butAddCoach"
        Me.butAddCoach.Size = New System.Drawing.Size(105, 22)
        Me.butAddCoach.TabIndex = 430
        Me.butAddCoach.Text = "Add New Coach"
        Me.butAddCoach.UseVisualStyleBackColor = False
        '
        'butSaveCoach
        '
        Me.butSaveCoach.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butSaveCoach.FlatAppearance.BorderSize = 0
        Me.butSaveCoach.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butSaveCoach.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butSaveCoach.ForeColor = System.Drawing.SystemColors.ControlText
        Me.butSaveCoach.Location = New System.Drawing.Point(479, 560)
        Me.butSaveCoach.Name = "butSaveCoach"
        Me.butSaveCoach.Size = New System.Drawing.Size(105, 22)
        Me.butSaveCoach.TabIndex = 429
        Me.butSaveCoach.Text = "Save Coach"
        Me.butSaveCoach.UseVisualStyleBackColor = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butNext.Enabled = False
        Me.butNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.White
        Me.butNext.Location = New System.Drawing.Point(930, 559)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(41, 24)
        Me.butNext.TabIndex = 435
        Me.butNext.Text = "Next"
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Red
        Me.butCancel.Location = New System.Drawing.Point(835, 559)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(48, 24)
        Me.butCancel.TabIndex = 434
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butBack.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butBack.FlatAppearance.BorderSize = 0
        Me.butBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butBack.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBack.ForeColor = System.Drawing.Color.White
        Me.butBack.Location = New System.Drawing.Point(886, 559)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(41, 24)
        Me.butBack.TabIndex = 433
        Me.butBack.Text = "Back"
        Me.butBack.UseVisualStyleBackColor = False
        '
        'imgRotation
        '
        Me.imgRotation.Image = CType(resources.GetObject("imgRotation.Image"), System.Drawing.Image)
        Me.imgRotation.Location = New System.Drawing.Point(650, 131)
        Me.imgRotation.Name = "imgRotation"
        Me.imgRotation.Size = New System.Drawing.Size(75, 7)
        Me.imgRotation.TabIndex = 379
        Me.imgRotation.TabStop = False
        '
        'imgPlayerPref
        '
        Me.imgPlayerPref.Image = CType(resources.GetObject("imgPlayerPref.Image"), System.Drawing.Image)
        Me.imgPlayerPref.Location = New System.Drawing.Point(650, 175)
        Me.imgPlayerPref.Name = "imgPlayerPref"
        Me.imgPlayerPref.Size = New System.Drawing.Size(75, 7)
        Me.imgPlayerPref.TabIndex = 380
        Me.imgPlayerPref.TabStop = False
        '
        'imgDefIntensity
        '
        Me.imgDefIntensity.Image = CType(resources.GetObject("imgDefIntensity.Image"), System.Drawing.Image)
        Me.imgDefIntensity.Location = New System.Drawing.Point(854, 264)
        Me.imgDefIntensity.Name = "imgDefIntensity"
        Me.imgDefIntensity.Size = New System.Drawing.Size(75, 7)
        Me.imgDefIntensity.TabIndex = 381
        Me.imgDefIntensity.TabStop = False
        '
        'imgOffPace
        '
        Me.imgOffPace.Image = CType(resources.GetObject("imgOffPace.Image"), System.Drawing.Image)
        Me.imgOffPace.Location = New System.Drawing.Point(650, 264)
        Me.imgOffPace.Name = "imgOffPace"
        Me.imgOffPace.Size = New System.Drawing.Size(75, 7)
        Me.imgOffPace.TabIndex = 382
        Me.imgOffPace.TabStop = False
        '
        'imgOffCrash
        '
        Me.imgOffCrash.Image = CType(resources.GetObject("imgOffCrash.Image"), System.Drawing.Image)
        Me.imgOffCrash.Location = New System.Drawing.Point(650, 219)
        Me.imgOffCrash.Name = "imgOffCrash"
        Me.imgOffCrash.Size = New System.Drawing.Size(75, 7)
        Me.imgOffCrash.TabIndex = 383
        Me.imgOffCrash.TabStop = False
        '
        'imgDefCrash
        '
        Me.imgDefCrash.Image = CType(resources.GetObject("imgDefCrash.Image"), System.Drawing.Image)
        Me.imgDefCrash.Location = New System.Drawing.Point(854, 219)
        Me.imgDefCrash.Name = "imgDefCrash"
        Me.imgDefCrash.Size = New System.Drawing.Size(75, 7)
        Me.imgDefCrash.TabIndex = 384
        Me.imgDefCrash.TabStop = False
        '
        'imgZoneD
        '
        Me.imgZoneD.Image = CType(resources.GetObject("imgZoneD.Image"), System.Drawing.Image)
        Me.imgZoneD.Location = New System.Drawing.Point(854, 175)
        Me.imgZoneD.Name = "imgZoneD"
        Me.imgZoneD.Size = New System.Drawing.Size(75, 7)
        Me.imgZoneD.TabIndex = 385
        Me.imgZoneD.TabStop = False
        '
        'imgFullCtD
        '
        Me.imgFullCtD.Image = CType(resources.GetObject("imgFullCtD.Image"), System.Drawing.Image)
        Me.imgFullCtD.Location = New System.Drawing.Point(854, 131)
        Me.imgFullCtD.Name = "imgFullCtD"
        Me.imgFullCtD.Size = New System.Drawing.Size(75, 7)
        Me.imgFullCtD.TabIndex = 386
        Me.imgFullCtD.TabStop = False
        '
        'txtRotation
        '
        Me.txtRotation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRotation.Location = New System.Drawing.Point(739, 104)
        Me.txtRotation.Name = "txtRotation"
        Me.txtRotation.Size = New System.Drawing.Size(29, 20)
        Me.txtRotation.TabIndex = 10
        Me.txtRotation.Text = "0"
        '
        'txtPlayerPref
        '
        Me.txtPlayerPref.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlayerPref.Location = New System.Drawing.Point(739, 152)
        Me.txtPlayerPref.Name = "txtPlayerPref"
        Me.txtPlayerPref.Size = New System.Drawing.Size(29, 20)
        Me.txtPlayerPref.TabIndex = 11
        Me.txtPlayerPref.Text = "0"
        '
        'txtDefIntensity
        '
        Me.txtDefIntensity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefIntensity.Location = New System.Drawing.Point(947, 242)
        Me.txtDefIntensity.Name = "txtDefIntensity"
        Me.txtDefIntensity.Size = New System.Drawing.Size(29, 20)
        Me.txtDefIntensity.TabIndex = 17
        Me.txtDefIntensity.Text = "0"
        '
        'txtOffPace
        '
        Me.txtOffPace.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffPace.Location = New System.Drawing.Point(739, 242)
        Me.txtOffPace.Name = "txtOffPace"
        Me.txtOffPace.Size = New System.Drawing.Size(29, 20)
        Me.txtOffPace.TabIndex = 13
        Me.txtOffPace.Text = "0"
        '
        'txtOffCrash
        '
        Me.txtOffCrash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOffCrash.Location = New System.Drawing.Point(739, 196)
        Me.txtOffCrash.Name = "txtOffCrash"
        Me.txtOffCrash.Size = New System.Drawing.Size(29, 20)
        Me.txtOffCrash.TabIndex = 12
        Me.txtOffCrash.Text = "0"
        '
        'txtDefCrash
        '
        Me.txtDefCrash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefCrash.Location = New System.Drawing.Point(947, 196)
        Me.txtDefCrash.Name = "txtDefCrash"
        Me.txtDefCrash.Size = New System.Drawing.Size(29, 20)
        Me.txtDefCrash.TabIndex = 16
        Me.txtDefCrash.Text = "0"
        '
        'txtZoneD
        '
        Me.txtZoneD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZoneD.Location = New System.Drawing.Point(947, 152)
        Me.txtZoneD.Name = "txtZoneD"
        Me.txtZoneD.Size = New System.Drawing.Size(29, 20)
        Me.txtZoneD.TabIndex = 15
        Me.txtZoneD.Text = "0"
        '
        'txtFullCtD
        '
        Me.txtFullCtD.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullCtD.Location = New System.Drawing.Point(947, 104)
        Me.txtFullCtD.Name = "txtFullCtD"
        Me.txtFullCtD.Size = New System.Drawing.Size(29, 20)
        Me.txtFullCtD.TabIndex = 14
        Me.txtFullCtD.Text = "0"
        '
        'imgBase
        '
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(209, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(805, 591)
        Me.imgBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBase.TabIndex = 436
        Me.imgBase.TabStop = False
        '
        'imgInfo
        '
        Me.imgInfo.BackColor = System.Drawing.Color.Transparent
        Me.imgInfo.Image = CType(resources.GetObject("imgInfo.Image"), System.Drawing.Image)
        Me.imgInfo.Location = New System.Drawing.Point(130, 0)
        Me.imgInfo.Name = "imgInfo"
        Me.imgInfo.Size = New System.Drawing.Size(880, 591)
        Me.imgInfo.TabIndex = 437
        Me.imgInfo.TabStop = False
        '
        'frmCreate3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.picCover)
        Me.Controls.Add(Me.txtFullCtD)
        Me.Controls.Add(Me.labPotential0)
        Me.Controls.Add(Me.txtZoneD)
        Me.Controls.Add(Me.txtDefCrash)
        Me.Controls.Add(Me.labCurrent0)
        Me.Controls.Add(Me.txtOffCrash)
        Me.Controls.Add(Me.cmbTemper)
        Me.Controls.Add(Me.txtOffPace)
        Me.Controls.Add(Me.cmbPotential)
        Me.Controls.Add(Me.txtDefIntensity)
        Me.Controls.Add(Me.txtPlayerPref)
        Me.Controls.Add(Me.butBrowse)
        Me.Controls.Add(Me.txtRotation)
        Me.Controls.Add(Me.cmbModel)
        Me.Controls.Add(Me.imgFullCtD)
        Me.Controls.Add(Me.imgDevPlayers_POT)
        Me.Controls.Add(Me.imgZoneD)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.imgDefCrash)
        Me.Controls.Add(Me.imgRecruit_POT)
        Me.Controls.Add(Me.imgOffCrash)
        Me.Controls.Add(Me.cmbIntegrity)
        Me.Controls.Add(Me.imgOffPace)
        Me.Controls.Add(Me.imgEvalPot_POT)
        Me.Controls.Add(Me.imgDefIntensity)
        Me.Controls.Add(Me.imgCoach)
        Me.Controls.Add(Me.imgPlayerPref)
        Me.Controls.Add(Me.imgEvalDef_POT)
        Me.Controls.Add(Me.imgRotation)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.imgEvalOff_POT)
        Me.Controls.Add(Me.txtEvalOff)
        Me.Controls.Add(Me.cmbDiscipline)
        Me.Controls.Add(Me.imgDevPlayers)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.imgRecruit)
        Me.Controls.Add(Me.chkRandom)
        Me.Controls.Add(Me.imgEvalPot)
        Me.Controls.Add(Me.cmbAcademics)
        Me.Controls.Add(Me.imgEvalDef)
        Me.Controls.Add(Me.imgEvalOff)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.txtDevPlayers_POT)
        Me.Controls.Add(Me.butAddCoach)
        Me.Controls.Add(Me.txtRecruit_POT)
        Me.Controls.Add(Me.cmbAmbition)
        Me.Controls.Add(Me.txtEvalPot_POT)
        Me.Controls.Add(Me.butSaveCoach)
        Me.Controls.Add(Me.txtEvalDef_POT)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.txtEvalOff_POT)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.txtDevPlayers)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.txtRecruit)
        Me.Controls.Add(Me.txtEvalDef)
        Me.Controls.Add(Me.txtEvalPot)
        Me.Controls.Add(Me.imgInfo)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCreate3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDevPlayers_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruit_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalPot_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalDef_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalOff_POT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDevPlayers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRecruit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalPot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalDef, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEvalOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayerPref, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffPace, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOffCrash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDefCrash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgZoneD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgFullCtD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbIntegrity As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDiscipline As System.Windows.Forms.ComboBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmbAcademics As System.Windows.Forms.ComboBox
    Friend WithEvents picCover As System.Windows.Forms.PictureBox
    Friend WithEvents txtAge As System.Windows.Forms.TextBox
    Friend WithEvents cmbAmbition As System.Windows.Forms.ComboBox
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents butBrowse As System.Windows.Forms.Button
    Friend WithEvents labPotential0 As System.Windows.Forms.Label
    Friend WithEvents labCurrent0 As System.Windows.Forms.Label
    Friend WithEvents cmbPotential As System.Windows.Forms.ComboBox
    Friend WithEvents cmbModel As System.Windows.Forms.ComboBox
    Friend WithEvents imgDevPlayers_POT As System.Windows.Forms.PictureBox
    Friend WithEvents imgRecruit_POT As System.Windows.Forms.PictureBox
    Friend WithEvents imgEvalPot_POT As System.Windows.Forms.PictureBox
    Friend WithEvents imgEvalDef_POT As System.Windows.Forms.PictureBox
    Friend WithEvents imgEvalOff_POT As System.Windows.Forms.PictureBox
    Friend WithEvents txtEvalOff As System.Windows.Forms.TextBox
    Friend WithEvents imgDevPlayers As System.Windows.Forms.PictureBox
    Friend WithEvents imgRecruit As System.Windows.Forms.PictureBox
    Friend WithEvents imgEvalPot As System.Windows.Forms.PictureBox
    Friend WithEvents imgEvalDef As System.Windows.Forms.PictureBox
    Friend WithEvents imgEvalOff As System.Windows.Forms.PictureBox
    Friend WithEvents txtDevPlayers_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtRecruit_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalPot_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalDef_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalOff_POT As System.Windows.Forms.TextBox
    Friend WithEvents txtDevPlayers As System.Windows.Forms.TextBox
    Friend WithEvents txtRecruit As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalPot As System.Windows.Forms.TextBox
    Friend WithEvents txtEvalDef As System.Windows.Forms.TextBox
    Friend WithEvents cmbTemper As System.Windows.Forms.ComboBox
    Friend WithEvents chkRandom As System.Windows.Forms.CheckBox
    Friend WithEvents butAddCoach As System.Windows.Forms.Button
    Friend WithEvents butSaveCoach As System.Windows.Forms.Button
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents imgRotation As System.Windows.Forms.PictureBox
    Friend WithEvents imgPlayerPref As System.Windows.Forms.PictureBox
    Friend WithEvents imgDefIntensity As System.Windows.Forms.PictureBox
    Friend WithEvents imgOffPace As System.Windows.Forms.PictureBox
    Friend WithEvents imgOffCrash As System.Windows.Forms.PictureBox
    Friend WithEvents imgDefCrash As System.Windows.Forms.PictureBox
    Friend WithEvents imgZoneD As System.Windows.Forms.PictureBox
    Friend WithEvents imgFullCtD As System.Windows.Forms.PictureBox
    Friend WithEvents txtRotation As System.Windows.Forms.TextBox
    Friend WithEvents txtPlayerPref As System.Windows.Forms.TextBox
    Friend WithEvents txtDefIntensity As System.Windows.Forms.TextBox
    Friend WithEvents txtOffPace As System.Windows.Forms.TextBox
    Friend WithEvents txtOffCrash As System.Windows.Forms.TextBox
    Friend WithEvents txtDefCrash As System.Windows.Forms.TextBox
    Friend WithEvents txtZoneD As System.Windows.Forms.TextBox
    Friend WithEvents txtFullCtD As System.Windows.Forms.TextBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgInfo As System.Windows.Forms.PictureBox
End Class
