<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBuyReports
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuyReports))
        Me.chkReport11 = New System.Windows.Forms.CheckBox()
        Me.chkReport10 = New System.Windows.Forms.CheckBox()
        Me.chkReport9 = New System.Windows.Forms.CheckBox()
        Me.chkReport8 = New System.Windows.Forms.CheckBox()
        Me.chkReport5 = New System.Windows.Forms.CheckBox()
        Me.chkReport4 = New System.Windows.Forms.CheckBox()
        Me.chkReport3 = New System.Windows.Forms.CheckBox()
        Me.chkReport2 = New System.Windows.Forms.CheckBox()
        Me.PictureBox17 = New System.Windows.Forms.PictureBox()
        Me.PictureBox14 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox16 = New System.Windows.Forms.PictureBox()
        Me.PictureBox13 = New System.Windows.Forms.PictureBox()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox15 = New System.Windows.Forms.PictureBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.chkReport1 = New System.Windows.Forms.CheckBox()
        Me.chkReport7 = New System.Windows.Forms.CheckBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.chkReport6 = New System.Windows.Forms.CheckBox()
        Me.chkReport12 = New System.Windows.Forms.CheckBox()
        Me.fraHeaderR = New System.Windows.Forms.Panel()
        Me.butExport = New System.Windows.Forms.Button()
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.labBudget = New System.Windows.Forms.Label()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox0 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraHeaderR.SuspendLayout()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkReport11
        '
        Me.chkReport11.AutoSize = True
        Me.chkReport11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport11.Location = New System.Drawing.Point(19, 546)
        Me.chkReport11.Name = "chkReport11"
        Me.chkReport11.Size = New System.Drawing.Size(15, 14)
        Me.chkReport11.TabIndex = 425
        Me.chkReport11.UseVisualStyleBackColor = False
        '
        'chkReport10
        '
        Me.chkReport10.AutoSize = True
        Me.chkReport10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport10.Location = New System.Drawing.Point(19, 490)
        Me.chkReport10.Name = "chkReport10"
        Me.chkReport10.Size = New System.Drawing.Size(15, 14)
        Me.chkReport10.TabIndex = 424
        Me.chkReport10.UseVisualStyleBackColor = False
        '
        'chkReport9
        '
        Me.chkReport9.AutoSize = True
        Me.chkReport9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport9.Location = New System.Drawing.Point(19, 434)
        Me.chkReport9.Name = "chkReport9"
        Me.chkReport9.Size = New System.Drawing.Size(15, 14)
        Me.chkReport9.TabIndex = 423
        Me.chkReport9.UseVisualStyleBackColor = False
        '
        'chkReport8
        '
        Me.chkReport8.AutoSize = True
        Me.chkReport8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport8.Location = New System.Drawing.Point(19, 377)
        Me.chkReport8.Name = "chkReport8"
        Me.chkReport8.Size = New System.Drawing.Size(15, 14)
        Me.chkReport8.TabIndex = 422
        Me.chkReport8.UseVisualStyleBackColor = False
        '
        'chkReport5
        '
        Me.chkReport5.AutoSize = True
        Me.chkReport5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport5.Location = New System.Drawing.Point(19, 522)
        Me.chkReport5.Name = "chkReport5"
        Me.chkReport5.Size = New System.Drawing.Size(15, 14)
        Me.chkReport5.TabIndex = 419
        Me.chkReport5.UseVisualStyleBackColor = False
        '
        'chkReport4
        '
        Me.chkReport4.AutoSize = True
        Me.chkReport4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport4.Location = New System.Drawing.Point(19, 466)
        Me.chkReport4.Name = "chkReport4"
        Me.chkReport4.Size = New System.Drawing.Size(15, 14)
        Me.chkReport4.TabIndex = 418
        Me.chkReport4.UseVisualStyleBackColor = False
        '
        'chkReport3
        '
        Me.chkReport3.AutoSize = True
        Me.chkReport3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport3.Location = New System.Drawing.Point(19, 410)
        Me.chkReport3.Name = "chkReport3"
        Me.chkReport3.Size = New System.Drawing.Size(15, 14)
        Me.chkReport3.TabIndex = 417
        Me.chkReport3.UseVisualStyleBackColor = False
        '
        'chkReport2
        '
        Me.chkReport2.AutoSize = True
        Me.chkReport2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport2.Location = New System.Drawing.Point(19, 353)
        Me.chkReport2.Name = "chkReport2"
        Me.chkReport2.Size = New System.Drawing.Size(15, 14)
        Me.chkReport2.TabIndex = 416
        Me.chkReport2.UseVisualStyleBackColor = False
        '
        'PictureBox17
        '
        Me.PictureBox17.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox17.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(0, 513)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox17.TabIndex = 446
        Me.PictureBox17.TabStop = False
        '
        'PictureBox14
        '
        Me.PictureBox14.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox14.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(0, 457)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox14.TabIndex = 445
        Me.PictureBox14.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(0, 401)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox11.TabIndex = 444
        Me.PictureBox11.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 345)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox8.TabIndex = 443
        Me.PictureBox8.TabStop = False
        '
        'PictureBox16
        '
        Me.PictureBox16.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox16.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(0, 513)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox16.TabIndex = 442
        Me.PictureBox16.TabStop = False
        '
        'PictureBox13
        '
        Me.PictureBox13.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox13.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(0, 457)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox13.TabIndex = 441
        Me.PictureBox13.TabStop = False
        '
        'PictureBox10
        '
        Me.PictureBox10.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(0, 401)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox10.TabIndex = 440
        Me.PictureBox10.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 345)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox7.TabIndex = 439
        Me.PictureBox7.TabStop = False
        '
        'PictureBox15
        '
        Me.PictureBox15.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox15.BackgroundImage = CType(resources.GetObject("PictureBox15.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox15.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox15.Location = New System.Drawing.Point(0, 513)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox15.TabIndex = 438
        Me.PictureBox15.TabStop = False
        '
        'PictureBox12
        '
        Me.PictureBox12.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox12.BackgroundImage = CType(resources.GetObject("PictureBox12.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox12.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox12.Location = New System.Drawing.Point(0, 457)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox12.TabIndex = 437
        Me.PictureBox12.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.BackgroundImage = CType(resources.GetObject("PictureBox9.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox9.Location = New System.Drawing.Point(0, 401)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox9.TabIndex = 436
        Me.PictureBox9.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.BackgroundImage = CType(resources.GetObject("PictureBox6.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox6.Location = New System.Drawing.Point(0, 345)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox6.TabIndex = 435
        Me.PictureBox6.TabStop = False
        '
        'chkReport1
        '
        Me.chkReport1.AutoSize = True
        Me.chkReport1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport1.Location = New System.Drawing.Point(19, 298)
        Me.chkReport1.Name = "chkReport1"
        Me.chkReport1.Size = New System.Drawing.Size(15, 14)
        Me.chkReport1.TabIndex = 421
        Me.chkReport1.UseVisualStyleBackColor = False
        '
        'chkReport7
        '
        Me.chkReport7.AutoSize = True
        Me.chkReport7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport7.Location = New System.Drawing.Point(19, 322)
        Me.chkReport7.Name = "chkReport7"
        Me.chkReport7.Size = New System.Drawing.Size(15, 14)
        Me.chkReport7.TabIndex = 415
        Me.chkReport7.UseVisualStyleBackColor = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 289)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox5.TabIndex = 433
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 289)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox4.TabIndex = 432
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Location = New System.Drawing.Point(0, 289)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox3.TabIndex = 434
        Me.PictureBox3.TabStop = False
        '
        'chkReport6
        '
        Me.chkReport6.AutoSize = True
        Me.chkReport6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport6.Location = New System.Drawing.Point(19, 241)
        Me.chkReport6.Name = "chkReport6"
        Me.chkReport6.Size = New System.Drawing.Size(15, 14)
        Me.chkReport6.TabIndex = 420
        Me.chkReport6.UseVisualStyleBackColor = False
        '
        'chkReport12
        '
        Me.chkReport12.AutoSize = True
        Me.chkReport12.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkReport12.Location = New System.Drawing.Point(19, 264)
        Me.chkReport12.Name = "chkReport12"
        Me.chkReport12.Size = New System.Drawing.Size(15, 14)
        Me.chkReport12.TabIndex = 426
        Me.chkReport12.UseVisualStyleBackColor = False
        '
        'fraHeaderR
        '
        Me.fraHeaderR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraHeaderR.BackgroundImage = CType(resources.GetObject("fraHeaderR.BackgroundImage"), System.Drawing.Image)
        Me.fraHeaderR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraHeaderR.Controls.Add(Me.butExport)
        Me.fraHeaderR.Location = New System.Drawing.Point(484, 0)
        Me.fraHeaderR.Name = "fraHeaderR"
        Me.fraHeaderR.Size = New System.Drawing.Size(533, 232)
        Me.fraHeaderR.TabIndex = 428
        '
        'butExport
        '
        Me.butExport.FlatAppearance.BorderSize = 0
        Me.butExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butExport.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butExport.Location = New System.Drawing.Point(387, 91)
        Me.butExport.Name = "butExport"
        Me.butExport.Size = New System.Drawing.Size(105, 22)
        Me.butExport.TabIndex = 377
        Me.butExport.Text = "Export"
        Me.butExport.UseVisualStyleBackColor = True
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamLogo.Location = New System.Drawing.Point(13, 81)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgTeamLogo.TabIndex = 414
        Me.imgTeamLogo.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.White
        Me.labTeamName.Location = New System.Drawing.Point(144, 87)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(122, 24)
        Me.labTeamName.TabIndex = 413
        Me.labTeamName.Text = "Teamname"
        Me.labTeamName.UseMnemonic = False
        '
        'labBudget
        '
        Me.labBudget.AutoSize = True
        Me.labBudget.BackColor = System.Drawing.Color.Transparent
        Me.labBudget.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBudget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBudget.Location = New System.Drawing.Point(225, 174)
        Me.labBudget.Name = "labBudget"
        Me.labBudget.Size = New System.Drawing.Size(166, 32)
        Me.labBudget.TabIndex = 412
        Me.labBudget.Text = "$10,000,000"
        '
        'imgHeader
        '
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 232)
        Me.imgHeader.TabIndex = 427
        Me.imgHeader.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 233)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox2.TabIndex = 430
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 233)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox1.TabIndex = 429
        Me.PictureBox1.TabStop = False
        '
        'PictureBox0
        '
        Me.PictureBox0.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox0.BackgroundImage = CType(resources.GetObject("PictureBox0.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox0.Location = New System.Drawing.Point(0, 233)
        Me.PictureBox0.Name = "PictureBox0"
        Me.PictureBox0.Size = New System.Drawing.Size(1014, 55)
        Me.PictureBox0.TabIndex = 431
        Me.PictureBox0.TabStop = False
        '
        'frmBuyReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.chkReport11)
        Me.Controls.Add(Me.chkReport10)
        Me.Controls.Add(Me.chkReport9)
        Me.Controls.Add(Me.chkReport8)
        Me.Controls.Add(Me.chkReport5)
        Me.Controls.Add(Me.chkReport4)
        Me.Controls.Add(Me.chkReport3)
        Me.Controls.Add(Me.chkReport2)
        Me.Controls.Add(Me.PictureBox17)
        Me.Controls.Add(Me.PictureBox14)
        Me.Controls.Add(Me.PictureBox11)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox16)
        Me.Controls.Add(Me.PictureBox13)
        Me.Controls.Add(Me.PictureBox10)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox15)
        Me.Controls.Add(Me.PictureBox12)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.chkReport1)
        Me.Controls.Add(Me.chkReport7)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.chkReport6)
        Me.Controls.Add(Me.chkReport12)
        Me.Controls.Add(Me.fraHeaderR)
        Me.Controls.Add(Me.imgTeamLogo)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.labBudget)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.PictureBox0)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmBuyReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraHeaderR.ResumeLayout(False)
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkReport11 As CheckBox
    Friend WithEvents chkReport10 As CheckBox
    Friend WithEvents chkReport9 As CheckBox
    Friend WithEvents chkReport8 As CheckBox
    Friend WithEvents chkReport5 As CheckBox
    Friend WithEvents chkReport4 As CheckBox
    Friend WithEvents chkReport3 As CheckBox
    Friend WithEvents chkReport2 As CheckBox
    Friend WithEvents PictureBox17 As PictureBox
    Friend WithEvents PictureBox14 As PictureBox
    Friend WithEvents PictureBox11 As PictureBox
    Friend WithEvents PictureBox8 As PictureBox
    Friend WithEvents PictureBox16 As PictureBox
    Friend WithEvents PictureBox13 As PictureBox
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents PictureBox7 As PictureBox
    Friend WithEvents PictureBox15 As PictureBox
    Friend WithEvents PictureBox12 As PictureBox
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox
    Friend WithEvents chkReport1 As CheckBox
    Friend WithEvents chkReport7 As CheckBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents chkReport6 As CheckBox
    Friend WithEvents chkReport12 As CheckBox
    Friend WithEvents fraHeaderR As Panel
    Friend WithEvents butExport As Button
    Friend WithEvents imgTeamLogo As PictureBox
    Friend WithEvents labTeamName As Label
    Friend WithEvents labBudget As Label
    Friend WithEvents imgHeader As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox0 As PictureBox
End Class
