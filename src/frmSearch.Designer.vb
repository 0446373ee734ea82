<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearch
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearch))
        Me.butClose = New System.Windows.Forms.Button()
        Me.chkItem4 = New System.Windows.Forms.CheckBox()
        Me.chkItem19 = New System.Windows.Forms.CheckBox()
        Me.chkItem18 = New System.Windows.Forms.CheckBox()
        Me.chkItem17 = New System.Windows.Forms.CheckBox()
        Me.chkItem16 = New System.Windows.Forms.CheckBox()
        Me.chkItem15 = New System.Windows.Forms.CheckBox()
        Me.chkItem14 = New System.Windows.Forms.CheckBox()
        Me.chkItem13 = New System.Windows.Forms.CheckBox()
        Me.chkItem12 = New System.Windows.Forms.CheckBox()
        Me.chkItem11 = New System.Windows.Forms.CheckBox()
        Me.chkItem10 = New System.Windows.Forms.CheckBox()
        Me.chkItem9 = New System.Windows.Forms.CheckBox()
        Me.chkItem8 = New System.Windows.Forms.CheckBox()
        Me.chkItem7 = New System.Windows.Forms.CheckBox()
        Me.chkItem6 = New System.Windows.Forms.CheckBox()
        Me.chkItem5 = New System.Windows.Forms.CheckBox()
        Me.chkItem3 = New System.Windows.Forms.CheckBox()
        Me.chkItem2 = New System.Windows.Forms.CheckBox()
        Me.chkItem1 = New System.Windows.Forms.CheckBox()
        Me.chkItem0 = New System.Windows.Forms.CheckBox()
        Me.cmbHigh19 = New System.Windows.Forms.ComboBox()
        Me.cmbLow19 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh18 = New System.Windows.Forms.ComboBox()
        Me.cmbLow18 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh17 = New System.Windows.Forms.ComboBox()
        Me.cmbLow17 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh16 = New System.Windows.Forms.ComboBox()
        Me.cmbLow16 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh15 = New System.Windows.Forms.ComboBox()
        Me.cmbLow15 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh14 = New System.Windows.Forms.ComboBox()
        Me.cmbLow14 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh13 = New System.Windows.Forms.ComboBox()
        Me.cmbLow13 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh12 = New System.Windows.Forms.ComboBox()
        Me.cmbLow12 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh11 = New System.Windows.Forms.ComboBox()
        Me.cmbLow11 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh10 = New System.Windows.Forms.ComboBox()
        Me.SearchGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.cmbLow10 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh9 = New System.Windows.Forms.ComboBox()
        Me.cmbLow9 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh8 = New System.Windows.Forms.ComboBox()
        Me.cmbLow8 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh7 = New System.Windows.Forms.ComboBox()
        Me.cmbLow7 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh6 = New System.Windows.Forms.ComboBox()
        Me.cmbLow6 = New System.Windows.Forms.ComboBox()
        Me.cmbHigh5 = New System.Windows.Forms.ComboBox()
        Me.cmbLow5 = New System.Windows.Forms.ComboBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.chkPosition5 = New System.Windows.Forms.CheckBox()
        Me.chkPosition4 = New System.Windows.Forms.CheckBox()
        Me.chkPosition3 = New System.Windows.Forms.CheckBox()
        Me.chkPosition2 = New System.Windows.Forms.CheckBox()
        Me.chkPosition1 = New System.Windows.Forms.CheckBox()
        Me.cmbTeam = New System.Windows.Forms.ComboBox()
        Me.SearchGrid = New System.Windows.Forms.DataGridView()
        Me.butGo = New System.Windows.Forms.Button()
        Me.cmbConferences = New System.Windows.Forms.ComboBox()
        Me.chkYear5 = New System.Windows.Forms.CheckBox()
        Me.chkYear4 = New System.Windows.Forms.CheckBox()
        Me.chkYear3 = New System.Windows.Forms.CheckBox()
        Me.chkYear2 = New System.Windows.Forms.CheckBox()
        Me.chkYear1 = New System.Windows.Forms.CheckBox()
        Me.cmbHigh4 = New System.Windows.Forms.ComboBox()
        Me.cmbLow4 = New System.Windows.Forms.ComboBox()
        CType(Me.SearchGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(903, 14)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(28, 29)
        Me.butClose.TabIndex = 515
        Me.butClose.UseVisualStyleBackColor = False
        '
        'chkItem4
        '
        Me.chkItem4.AutoSize = True
        Me.chkItem4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem4.Location = New System.Drawing.Point(56, 272)
        Me.chkItem4.Name = "chkItem4"
        Me.chkItem4.Size = New System.Drawing.Size(15, 14)
        Me.chkItem4.TabIndex = 514
        Me.chkItem4.UseVisualStyleBackColor = False
        '
        'chkItem19
        '
        Me.chkItem19.AutoSize = True
        Me.chkItem19.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem19.Location = New System.Drawing.Point(331, 321)
        Me.chkItem19.Name = "chkItem19"
        Me.chkItem19.Size = New System.Drawing.Size(15, 14)
        Me.chkItem19.TabIndex = 513
        Me.chkItem19.UseVisualStyleBackColor = False
        '
        'chkItem18
        '
        Me.chkItem18.AutoSize = True
        Me.chkItem18.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem18.Location = New System.Drawing.Point(331, 296)
        Me.chkItem18.Name = "chkItem18"
        Me.chkItem18.Size = New System.Drawing.Size(15, 14)
        Me.chkItem18.TabIndex = 512
        Me.chkItem18.UseVisualStyleBackColor = False
        '
        'chkItem17
        '
        Me.chkItem17.AutoSize = True
        Me.chkItem17.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem17.Location = New System.Drawing.Point(331, 271)
        Me.chkItem17.Name = "chkItem17"
        Me.chkItem17.Size = New System.Drawing.Size(15, 14)
        Me.chkItem17.TabIndex = 511
        Me.chkItem17.UseVisualStyleBackColor = False
        '
        'chkItem16
        '
        Me.chkItem16.AutoSize = True
        Me.chkItem16.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem16.Location = New System.Drawing.Point(331, 247)
        Me.chkItem16.Name = "chkItem16"
        Me.chkItem16.Size = New System.Drawing.Size(15, 14)
        Me.chkItem16.TabIndex = 510
        Me.chkItem16.UseVisualStyleBackColor = False
        '
        'chkItem15
        '
        Me.chkItem15.AutoSize = True
        Me.chkItem15.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem15.Location = New System.Drawing.Point(331, 221)
        Me.chkItem15.Name = "chkItem15"
        Me.chkItem15.Size = New System.Drawing.Size(15, 14)
        Me.chkItem15.TabIndex = 509
        Me.chkItem15.UseVisualStyleBackColor = False
        '
        'chkItem14
        '
        Me.chkItem14.AutoSize = True
        Me.chkItem14.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem14.Location = New System.Drawing.Point(331, 196)
        Me.chkItem14.Name = "chkItem14"
        Me.chkItem14.Size = New System.Drawing.Size(15, 14)
        Me.chkItem14.TabIndex = 508
        Me.chkItem14.UseVisualStyleBackColor = False
        '
        'chkItem13
        '
        Me.chkItem13.AutoSize = True
        Me.chkItem13.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem13.Location = New System.Drawing.Point(331, 172)
        Me.chkItem13.Name = "chkItem13"
        Me.chkItem13.Size = New System.Drawing.Size(15, 14)
        Me.chkItem13.TabIndex = 507
        Me.chkItem13.UseVisualStyleBackColor = False
        '
        'chkItem12
        '
        Me.chkItem12.AutoSize = True
        Me.chkItem12.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem12.Location = New System.Drawing.Point(331, 147)
        Me.chkItem12.Name = "chkItem12"
        Me.chkItem12.Size = New System.Drawing.Size(15, 14)
        Me.chkItem12.TabIndex = 506
        Me.chkItem12.UseVisualStyleBackColor = False
        '
        'chkItem11
        '
        Me.chkItem11.AutoSize = True
        Me.chkItem11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem11.Location = New System.Drawing.Point(331, 122)
        Me.chkItem11.Name = "chkItem11"
        Me.chkItem11.Size = New System.Drawing.Size(15, 14)
        Me.chkItem11.TabIndex = 505
        Me.chkItem11.UseVisualStyleBackColor = False
        '
        'chkItem10
        '
        Me.chkItem10.AutoSize = True
        Me.chkItem10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem10.Location = New System.Drawing.Point(56, 422)
        Me.chkItem10.Name = "chkItem10"
        Me.chkItem10.Size = New System.Drawing.Size(15, 14)
        Me.chkItem10.TabIndex = 504
        Me.chkItem10.UseVisualStyleBackColor = False
        '
        'chkItem9
        '
        Me.chkItem9.AutoSize = True
        Me.chkItem9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem9.Location = New System.Drawing.Point(56, 397)
        Me.chkItem9.Name = "chkItem9"
        Me.chkItem9.Size = New System.Drawing.Size(15, 14)
        Me.chkItem9.TabIndex = 503
        Me.chkItem9.UseVisualStyleBackColor = False
        '
        'chkItem8
        '
        Me.chkItem8.AutoSize = True
        Me.chkItem8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem8.Location = New System.Drawing.Point(56, 372)
        Me.chkItem8.Name = "chkItem8"
        Me.chkItem8.Size = New System.Drawing.Size(15, 14)
        Me.chkItem8.TabIndex = 502
        Me.chkItem8.UseVisualStyleBackColor = False
        '
        'chkItem7
        '
        Me.chkItem7.AutoSize = True
        Me.chkItem7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem7.Location = New System.Drawing.Point(56, 347)
        Me.chkItem7.Name = "chkItem7"
        Me.chkItem7.Size = New System.Drawing.Size(15, 14)
        Me.chkItem7.TabIndex = 501
        Me.chkItem7.UseVisualStyleBackColor = False
        '
        'chkItem6
        '
        Me.chkItem6.AutoSize = True
        Me.chkItem6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem6.Location = New System.Drawing.Point(56, 322)
        Me.chkItem6.Name = "chkItem6"
        Me.chkItem6.Size = New System.Drawing.Size(15, 14)
        Me.chkItem6.TabIndex = 500
        Me.chkItem6.UseVisualStyleBackColor = False
        '
        'chkItem5
        '
        Me.chkItem5.AutoSize = True
        Me.chkItem5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem5.Location = New System.Drawing.Point(56, 296)
        Me.chkItem5.Name = "chkItem5"
        Me.chkItem5.Size = New System.Drawing.Size(15, 14)
        Me.chkItem5.TabIndex = 499
        Me.chkItem5.UseVisualStyleBackColor = False
        '
        'chkItem3
        '
        Me.chkItem3.AutoSize = True
        Me.chkItem3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem3.Location = New System.Drawing.Point(56, 246)
        Me.chkItem3.Name = "chkItem3"
        Me.chkItem3.Size = New System.Drawing.Size(15, 14)
        Me.chkItem3.TabIndex = 497
        Me.chkItem3.UseVisualStyleBackColor = False
        '
        'chkItem2
        '
        Me.chkItem2.AutoSize = True
        Me.chkItem2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem2.Location = New System.Drawing.Point(56, 221)
        Me.chkItem2.Name = "chkItem2"
        Me.chkItem2.Size = New System.Drawing.Size(15, 14)
        Me.chkItem2.TabIndex = 496
        Me.chkItem2.UseVisualStyleBackColor = False
        '
        'chkItem1
        '
        Me.chkItem1.AutoSize = True
        Me.chkItem1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem1.Location = New System.Drawing.Point(56, 196)
        Me.chkItem1.Name = "chkItem1"
        Me.chkItem1.Size = New System.Drawing.Size(15, 14)
        Me.chkItem1.TabIndex = 495
        Me.chkItem1.UseVisualStyleBackColor = False
        '
        'chkItem0
        '
        Me.chkItem0.AutoSize = True
        Me.chkItem0.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkItem0.Location = New System.Drawing.Point(56, 171)
        Me.chkItem0.Name = "chkItem0"
        Me.chkItem0.Size = New System.Drawing.Size(15, 14)
        Me.chkItem0.TabIndex = 494
        Me.chkItem0.UseVisualStyleBackColor = False
        '
        'cmbHigh19
        '
        Me.cmbHigh19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh19.FormattingEnabled = True
        Me.cmbHigh19.Location = New System.Drawing.Point(555, 318)
        Me.cmbHigh19.Name = "cmbHigh19"
        Me.cmbHigh19.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh19.TabIndex = 493
        '
        'cmbLow19
        '
        Me.cmbLow19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow19.FormattingEnabled = True
        Me.cmbLow19.Location = New System.Drawing.Point(463, 318)
        Me.cmbLow19.Name = "cmbLow19"
        Me.cmbLow19.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow19.TabIndex = 492
        '
        'cmbHigh18
        '
        Me.cmbHigh18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh18.FormattingEnabled = True
        Me.cmbHigh18.Location = New System.Drawing.Point(555, 293)
        Me.cmbHigh18.Name = "cmbHigh18"
        Me.cmbHigh18.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh18.TabIndex = 491
        '
        'cmbLow18
        '
        Me.cmbLow18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow18.FormattingEnabled = True
        Me.cmbLow18.Location = New System.Drawing.Point(463, 293)
        Me.cmbLow18.Name = "cmbLow18"
        Me.cmbLow18.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow18.TabIndex = 490
        '
        'cmbHigh17
        '
        Me.cmbHigh17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh17.FormattingEnabled = True
        Me.cmbHigh17.Location = New System.Drawing.Point(555, 268)
        Me.cmbHigh17.Name = "cmbHigh17"
        Me.cmbHigh17.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh17.TabIndex = 489
        '
        'cmbLow17
        '
        Me.cmbLow17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow17.FormattingEnabled = True
        Me.cmbLow17.Location = New System.Drawing.Point(463, 268)
        Me.cmbLow17.Name = "cmbLow17"
        Me.cmbLow17.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow17.TabIndex = 488
        '
        'cmbHigh16
        '
        Me.cmbHigh16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh16.FormattingEnabled = True
        Me.cmbHigh16.Location = New System.Drawing.Point(555, 243)
        Me.cmbHigh16.Name = "cmbHigh16"
        Me.cmbHigh16.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh16.TabIndex = 487
        '
        'cmbLow16
        '
        Me.cmbLow16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow16.FormattingEnabled = True
        Me.cmbLow16.Location = New System.Drawing.Point(463, 243)
        Me.cmbLow16.Name = "cmbLow16"
        Me.cmbLow16.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow16.TabIndex = 486
        '
        'cmbHigh15
        '
        Me.cmbHigh15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh15.FormattingEnabled = True
        Me.cmbHigh15.Location = New System.Drawing.Point(555, 218)
        Me.cmbHigh15.Name = "cmbHigh15"
        Me.cmbHigh15.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh15.TabIndex = 485
        '
        'cmbLow15
        '
        Me.cmbLow15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow15.FormattingEnabled = True
        Me.cmbLow15.Location = New System.Drawing.Point(463, 218)
        Me.cmbLow15.Name = "cmbLow15"
        Me.cmbLow15.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow15.TabIndex = 484
        '
        'cmbHigh14
        '
        Me.cmbHigh14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh14.FormattingEnabled = True
        Me.cmbHigh14.Location = New System.Drawing.Point(555, 193)
        Me.cmbHigh14.Name = "cmbHigh14"
        Me.cmbHigh14.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh14.TabIndex = 483
        '
        'cmbLow14
        '
        Me.cmbLow14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow14.FormattingEnabled = True
        Me.cmbLow14.Location = New System.Drawing.Point(463, 193)
        Me.cmbLow14.Name = "cmbLow14"
        Me.cmbLow14.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow14.TabIndex = 482
        '
        'cmbHigh13
        '
        Me.cmbHigh13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh13.FormattingEnabled = True
        Me.cmbHigh13.Location = New System.Drawing.Point(555, 168)
        Me.cmbHigh13.Name = "cmbHigh13"
        Me.cmbHigh13.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh13.TabIndex = 481
        '
        'cmbLow13
        '
        Me.cmbLow13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow13.FormattingEnabled = True
        Me.cmbLow13.Location = New System.Drawing.Point(463, 168)
        Me.cmbLow13.Name = "cmbLow13"
        Me.cmbLow13.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow13.TabIndex = 480
        '
        'cmbHigh12
        '
        Me.cmbHigh12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh12.FormattingEnabled = True
        Me.cmbHigh12.Location = New System.Drawing.Point(555, 143)
        Me.cmbHigh12.Name = "cmbHigh12"
        Me.cmbHigh12.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh12.TabIndex = 479
        '
        'cmbLow12
        '
        Me.cmbLow12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow12.FormattingEnabled = True
        Me.cmbLow12.Location = New System.Drawing.Point(463, 143)
        Me.cmbLow12.Name = "cmbLow12"
        Me.cmbLow12.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow12.TabIndex = 478
        '
        'cmbHigh11
        '
        Me.cmbHigh11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh11.FormattingEnabled = True
        Me.cmbHigh11.Location = New System.Drawing.Point(555, 118)
        Me.cmbHigh11.Name = "cmbHigh11"
        Me.cmbHigh11.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh11.TabIndex = 477
        '
        'cmbLow11
        '
        Me.cmbLow11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow11.FormattingEnabled = True
        Me.cmbLow11.Location = New System.Drawing.Point(463, 118)
        Me.cmbLow11.Name = "cmbLow11"
        Me.cmbLow11.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow11.TabIndex = 476
        '
        'cmbHigh10
        '
        Me.cmbHigh10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh10.FormattingEnabled = True
        Me.cmbHigh10.Location = New System.Drawing.Point(249, 419)
        Me.cmbHigh10.Name = "cmbHigh10"
        Me.cmbHigh10.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh10.TabIndex = 475
        '
        'SearchGridSource
        '
        '
        'cmbLow10
        '
        Me.cmbLow10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow10.FormattingEnabled = True
        Me.cmbLow10.Location = New System.Drawing.Point(157, 419)
        Me.cmbLow10.Name = "cmbLow10"
        Me.cmbLow10.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow10.TabIndex = 474
        '
        'cmbHigh9
        '
        Me.cmbHigh9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh9.FormattingEnabled = True
        Me.cmbHigh9.Location = New System.Drawing.Point(249, 393)
        Me.cmbHigh9.Name = "cmbHigh9"
        Me.cmbHigh9.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh9.TabIndex = 473
        '
        'cmbLow9
        '
        Me.cmbLow9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow9.FormattingEnabled = True
        Me.cmbLow9.Location = New System.Drawing.Point(157, 393)
        Me.cmbLow9.Name = "cmbLow9"
        Me.cmbLow9.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow9.TabIndex = 472
        '
        'cmbHigh8
        '
        Me.cmbHigh8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh8.FormattingEnabled = True
        Me.cmbHigh8.Location = New System.Drawing.Point(249, 368)
        Me.cmbHigh8.Name = "cmbHigh8"
        Me.cmbHigh8.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh8.TabIndex = 471
        '
        'cmbLow8
        '
        Me.cmbLow8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow8.FormattingEnabled = True
        Me.cmbLow8.Location = New System.Drawing.Point(157, 368)
        Me.cmbLow8.Name = "cmbLow8"
        Me.cmbLow8.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow8.TabIndex = 470
        '
        'cmbHigh7
        '
        Me.cmbHigh7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh7.FormattingEnabled = True
        Me.cmbHigh7.Location = New System.Drawing.Point(249, 343)
        Me.cmbHigh7.Name = "cmbHigh7"
        Me.cmbHigh7.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh7.TabIndex = 469
        '
        'cmbLow7
        '
        Me.cmbLow7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow7.FormattingEnabled = True
        Me.cmbLow7.Location = New System.Drawing.Point(157, 343)
        Me.cmbLow7.Name = "cmbLow7"
        Me.cmbLow7.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow7.TabIndex = 468
        '
        'cmbHigh6
        '
        Me.cmbHigh6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh6.FormattingEnabled = True
        Me.cmbHigh6.Location = New System.Drawing.Point(249, 318)
        Me.cmbHigh6.Name = "cmbHigh6"
        Me.cmbHigh6.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh6.TabIndex = 467
        '
        'cmbLow6
        '
        Me.cmbLow6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow6.FormattingEnabled = True
        Me.cmbLow6.Location = New System.Drawing.Point(157, 318)
        Me.cmbLow6.Name = "cmbLow6"
        Me.cmbLow6.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow6.TabIndex = 466
        '
        'cmbHigh5
        '
        Me.cmbHigh5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh5.FormattingEnabled = True
        Me.cmbHigh5.Location = New System.Drawing.Point(249, 293)
        Me.cmbHigh5.Name = "cmbHigh5"
        Me.cmbHigh5.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh5.TabIndex = 465
        '
        'cmbLow5
        '
        Me.cmbLow5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow5.FormattingEnabled = True
        Me.cmbLow5.Location = New System.Drawing.Point(157, 293)
        Me.cmbLow5.Name = "cmbLow5"
        Me.cmbLow5.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow5.TabIndex = 464
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(154, 193)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(162, 20)
        Me.txtLastName.TabIndex = 461
        Me.txtLastName.Text = "MNL"
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(154, 169)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(162, 20)
        Me.txtFirstName.TabIndex = 460
        Me.txtFirstName.Text = "MNL"
        '
        'chkPosition5
        '
        Me.chkPosition5.AutoSize = True
        Me.chkPosition5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition5.Checked = True
        Me.chkPosition5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition5.Location = New System.Drawing.Point(289, 121)
        Me.chkPosition5.Name = "chkPosition5"
        Me.chkPosition5.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition5.TabIndex = 459
        Me.chkPosition5.UseVisualStyleBackColor = False
        '
        'chkPosition4
        '
        Me.chkPosition4.AutoSize = True
        Me.chkPosition4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition4.Checked = True
        Me.chkPosition4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition4.Location = New System.Drawing.Point(250, 121)
        Me.chkPosition4.Name = "chkPosition4"
        Me.chkPosition4.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition4.TabIndex = 458
        Me.chkPosition4.UseVisualStyleBackColor = False
        '
        'chkPosition3
        '
        Me.chkPosition3.AutoSize = True
        Me.chkPosition3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition3.Checked = True
        Me.chkPosition3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition3.Location = New System.Drawing.Point(211, 121)
        Me.chkPosition3.Name = "chkPosition3"
        Me.chkPosition3.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition3.TabIndex = 457
        Me.chkPosition3.UseVisualStyleBackColor = False
        '
        'chkPosition2
        '
        Me.chkPosition2.AutoSize = True
        Me.chkPosition2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition2.Checked = True
        Me.chkPosition2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition2.Location = New System.Drawing.Point(170, 121)
        Me.chkPosition2.Name = "chkPosition2"
        Me.chkPosition2.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition2.TabIndex = 456
        Me.chkPosition2.UseVisualStyleBackColor = False
        '
        'chkPosition1
        '
        Me.chkPosition1.AutoSize = True
        Me.chkPosition1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition1.Checked = True
        Me.chkPosition1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition1.Location = New System.Drawing.Point(129, 121)
        Me.chkPosition1.Name = "chkPosition1"
        Me.chkPosition1.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition1.TabIndex = 455
        Me.chkPosition1.UseVisualStyleBackColor = False
        '
        'cmbTeam
        '
        Me.cmbTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTeam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTeam.FormattingEnabled = True
        Me.cmbTeam.Location = New System.Drawing.Point(154, 242)
        Me.cmbTeam.Name = "cmbTeam"
        Me.cmbTeam.Size = New System.Drawing.Size(162, 22)
        Me.cmbTeam.TabIndex = 454
        '
        'SearchGrid
        '
        Me.SearchGrid.AllowUserToAddRows = False
        Me.SearchGrid.AllowUserToDeleteRows = False
        Me.SearchGrid.AllowUserToResizeColumns = False
        Me.SearchGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SearchGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.SearchGrid.BackgroundColor = System.Drawing.Color.Black
        Me.SearchGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.SearchGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.SearchGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SearchGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.SearchGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SearchGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SearchGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.SearchGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SearchGrid.Location = New System.Drawing.Point(632, 115)
        Me.SearchGrid.MultiSelect = False
        Me.SearchGrid.Name = "SearchGrid"
        Me.SearchGrid.ReadOnly = True
        Me.SearchGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SearchGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.SearchGrid.RowHeadersVisible = False
        Me.SearchGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.SearchGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.SearchGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SearchGrid.Size = New System.Drawing.Size(290, 335)
        Me.SearchGrid.TabIndex = 453
        '
        'butGo
        '
        Me.butGo.FlatAppearance.BorderSize = 0
        Me.butGo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butGo.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butGo.Location = New System.Drawing.Point(498, 424)
        Me.butGo.Name = "butGo"
        Me.butGo.Size = New System.Drawing.Size(101, 21)
        Me.butGo.TabIndex = 452
        Me.butGo.Text = "Begin Search"
        Me.butGo.UseVisualStyleBackColor = True
        '
        'cmbConferences
        '
        Me.cmbConferences.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbConferences.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbConferences.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbConferences.FormattingEnabled = True
        Me.cmbConferences.Location = New System.Drawing.Point(154, 218)
        Me.cmbConferences.Name = "cmbConferences"
        Me.cmbConferences.Size = New System.Drawing.Size(162, 22)
        Me.cmbConferences.TabIndex = 451
        '
        'chkYear5
        '
        Me.chkYear5.AutoSize = True
        Me.chkYear5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear5.Checked = True
        Me.chkYear5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear5.Location = New System.Drawing.Point(288, 146)
        Me.chkYear5.Name = "chkYear5"
        Me.chkYear5.Size = New System.Drawing.Size(15, 14)
        Me.chkYear5.TabIndex = 520
        Me.chkYear5.UseVisualStyleBackColor = False
        Me.chkYear5.Visible = False
        '
        'chkYear4
        '
        Me.chkYear4.AutoSize = True
        Me.chkYear4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear4.Checked = True
        Me.chkYear4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear4.Location = New System.Drawing.Point(250, 147)
        Me.chkYear4.Name = "chkYear4"
        Me.chkYear4.Size = New System.Drawing.Size(15, 14)
        Me.chkYear4.TabIndex = 519
        Me.chkYear4.UseVisualStyleBackColor = False
        '
        'chkYear3
        '
        Me.chkYear3.AutoSize = True
        Me.chkYear3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear3.Checked = True
        Me.chkYear3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear3.Location = New System.Drawing.Point(211, 147)
        Me.chkYear3.Name = "chkYear3"
        Me.chkYear3.Size = New System.Drawing.Size(15, 14)
        Me.chkYear3.TabIndex = 518
        Me.chkYear3.UseVisualStyleBackColor = False
        '
        'chkYear2
        '
        Me.chkYear2.AutoSize = True
        Me.chkYear2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear2.Checked = True
        Me.chkYear2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear2.Location = New System.Drawing.Point(170, 147)
        Me.chkYear2.Name = "chkYear2"
        Me.chkYear2.Size = New System.Drawing.Size(15, 14)
        Me.chkYear2.TabIndex = 517
        Me.chkYear2.UseVisualStyleBackColor = False
        '
        'chkYear1
        '
        Me.chkYear1.AutoSize = True
        Me.chkYear1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkYear1.Checked = True
        Me.chkYear1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkYear1.Location = New System.Drawing.Point(129, 147)
        Me.chkYear1.Name = "chkYear1"
        Me.chkYear1.Size = New System.Drawing.Size(15, 14)
        Me.chkYear1.TabIndex = 516
        Me.chkYear1.UseVisualStyleBackColor = False
        '
        'cmbHigh4
        '
        Me.cmbHigh4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHigh4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHigh4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHigh4.FormattingEnabled = True
        Me.cmbHigh4.Location = New System.Drawing.Point(249, 268)
        Me.cmbHigh4.Name = "cmbHigh4"
        Me.cmbHigh4.Size = New System.Drawing.Size(64, 22)
        Me.cmbHigh4.TabIndex = 522
        '
        'cmbLow4
        '
        Me.cmbLow4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLow4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbLow4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbLow4.FormattingEnabled = True
        Me.cmbLow4.Location = New System.Drawing.Point(157, 268)
        Me.cmbLow4.Name = "cmbLow4"
        Me.cmbLow4.Size = New System.Drawing.Size(64, 22)
        Me.cmbLow4.TabIndex = 521
        '
        'frmSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(948, 530)
        Me.Controls.Add(Me.cmbHigh4)
        Me.Controls.Add(Me.cmbLow4)
        Me.Controls.Add(Me.chkYear5)
        Me.Controls.Add(Me.chkYear4)
        Me.Controls.Add(Me.chkYear3)
        Me.Controls.Add(Me.chkYear2)
        Me.Controls.Add(Me.chkYear1)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.chkItem4)
        Me.Controls.Add(Me.chkItem19)
        Me.Controls.Add(Me.chkItem18)
        Me.Controls.Add(Me.chkItem17)
        Me.Controls.Add(Me.chkItem16)
        Me.Controls.Add(Me.chkItem15)
        Me.Controls.Add(Me.chkItem14)
        Me.Controls.Add(Me.chkItem13)
        Me.Controls.Add(Me.chkItem12)
        Me.Controls.Add(Me.chkItem11)
        Me.Controls.Add(Me.chkItem10)
        Me.Controls.Add(Me.chkItem9)
        Me.Controls.Add(Me.chkItem8)
        Me.Controls.Add(Me.chkItem7)
        Me.Controls.Add(Me.chkItem6)
        Me.Controls.Add(Me.chkItem5)
        Me.Controls.Add(Me.chkItem3)
        Me.Controls.Add(Me.chkItem2)
        Me.Controls.Add(Me.chkItem1)
        Me.Controls.Add(Me.chkItem0)
        Me.Controls.Add(Me.cmbHigh19)
        Me.Controls.Add(Me.cmbLow19)
        Me.Controls.Add(Me.cmbHigh18)
        Me.Controls.Add(Me.cmbLow18)
        Me.Controls.Add(Me.cmbHigh17)
        Me.Controls.Add(Me.cmbLow17)
        Me.Controls.Add(Me.cmbHigh16)
        Me.Controls.Add(Me.cmbLow16)
        Me.Controls.Add(Me.cmbHigh15)
        Me.Controls.Add(Me.cmbLow15)
        Me.Controls.Add(Me.cmbHigh14)
        Me.Controls.Add(Me.cmbLow14)
        Me.Controls.Add(Me.cmbHigh13)
        Me.Controls.Add(Me.cmbLow13)
        Me.Controls.Add(Me.cmbHigh12)
        Me.Controls.Add(Me.cmbLow12)
        Me.Controls.Add(Me.cmbHigh11)
        Me.Controls.Add(Me.cmbLow11)
        Me.Controls.Add(Me.cmbHigh10)
        Me.Controls.Add(Me.cmbLow10)
        Me.Controls.Add(Me.cmbHigh9)
        Me.Controls.Add(Me.cmbLow9)
        Me.Controls.Add(Me.cmbHigh8)
        Me.Controls.Add(Me.cmbLow8)
        Me.Controls.Add(Me.cmbHigh7)
        Me.Controls.Add(Me.cmbLow7)
        Me.Controls.Add(Me.cmbHigh6)
        Me.Controls.Add(Me.cmbLow6)
        Me.Controls.Add(Me.cmbHigh5)
        Me.Controls.Add(Me.cmbLow5)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.chkPosition5)
        Me.Controls.Add(Me.chkPosition4)
        Me.Controls.Add(Me.chkPosition3)
        Me.Controls.Add(Me.chkPosition2)
        Me.Controls.Add(Me.chkPosition1)
        Me.Controls.Add(Me.cmbTeam)
        Me.Controls.Add(Me.SearchGrid)
        Me.Controls.Add(Me.butGo)
        Me.Controls.Add(Me.cmbConferences)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Association Search"
        CType(Me.SearchGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents chkItem4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem19 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem18 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem17 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem16 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem15 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem14 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem12 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem9 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkItem0 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHigh19 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow19 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh18 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow18 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh17 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow17 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh16 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow16 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh15 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow15 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh14 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow14 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh13 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow13 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow12 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow11 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh10 As System.Windows.Forms.ComboBox
    Friend WithEvents SearchGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents cmbLow10 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow9 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow8 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow7 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow6 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHigh5 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow5 As System.Windows.Forms.ComboBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents chkPosition5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPosition1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbTeam As System.Windows.Forms.ComboBox
    Friend WithEvents SearchGrid As System.Windows.Forms.DataGridView
    Friend WithEvents butGo As System.Windows.Forms.Button
    Friend WithEvents cmbConferences As System.Windows.Forms.ComboBox
    Friend WithEvents chkYear5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkYear1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHigh4 As System.Windows.Forms.ComboBox
    Friend WithEvents cmbLow4 As System.Windows.Forms.ComboBox
End Class
