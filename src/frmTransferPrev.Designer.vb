<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransferPrev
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTransferPrev))
        Me.butNext = New System.Windows.Forms.Button()
        Me.butPrev = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.labPlayerName0 = New System.Windows.Forms.Label()
        Me.imgPlayer0 = New System.Windows.Forms.PictureBox()
        Me.labHometown0 = New System.Windows.Forms.Label()
        Me.labPosition0 = New System.Windows.Forms.Label()
        Me.labWeight0 = New System.Windows.Forms.Label()
        Me.labHeight0 = New System.Windows.Forms.Label()
        Me.labPPG0 = New System.Windows.Forms.Label()
        Me.labAPG0 = New System.Windows.Forms.Label()
        Me.labRPG0 = New System.Windows.Forms.Label()
        Me.labBPG0 = New System.Windows.Forms.Label()
        Me.labSPG0 = New System.Windows.Forms.Label()
        Me.labSchool4 = New System.Windows.Forms.Label()
        Me.labSchool3 = New System.Windows.Forms.Label()
        Me.labSchool2 = New System.Windows.Forms.Label()
        Me.labSchool1 = New System.Windows.Forms.Label()
        Me.labSchool0 = New System.Windows.Forms.Label()
        Me.labSchool9 = New System.Windows.Forms.Label()
        Me.labSchool8 = New System.Windows.Forms.Label()
        Me.labSchool7 = New System.Windows.Forms.Label()
        Me.labSchool6 = New System.Windows.Forms.Label()
        Me.labSchool5 = New System.Windows.Forms.Label()
        Me.labBPG1 = New System.Windows.Forms.Label()
        Me.labSPG1 = New System.Windows.Forms.Label()
        Me.labRPG1 = New System.Windows.Forms.Label()
        Me.labAPG1 = New System.Windows.Forms.Label()
        Me.labPPG1 = New System.Windows.Forms.Label()
        Me.labWeight1 = New System.Windows.Forms.Label()
        Me.labHeight1 = New System.Windows.Forms.Label()
        Me.labHometown1 = New System.Windows.Forms.Label()
        Me.labPosition1 = New System.Windows.Forms.Label()
        Me.labPlayerName1 = New System.Windows.Forms.Label()
        Me.imgPlayer1 = New System.Windows.Forms.PictureBox()
        Me.labSchool14 = New System.Windows.Forms.Label()
        Me.labSchool13 = New System.Windows.Forms.Label()
        Me.labSchool12 = New System.Windows.Forms.Label()
        Me.labSchool11 = New System.Windows.Forms.Label()
        Me.labSchool10 = New System.Windows.Forms.Label()
        Me.labBPG2 = New System.Windows.Forms.Label()
        Me.labSPG2 = New System.Windows.Forms.Label()
        Me.labRPG2 = New System.Windows.Forms.Label()
        Me.labAPG2 = New System.Windows.Forms.Label()
        Me.labPPG2 = New System.Windows.Forms.Label()
        Me.labWeight2 = New System.Windows.Forms.Label()
        Me.labHeight2 = New System.Windows.Forms.Label()
        Me.labHometown2 = New System.Windows.Forms.Label()
        Me.labPosition2 = New System.Windows.Forms.Label()
        Me.labPlayerName2 = New System.Windows.Forms.Label()
        Me.imgPlayer2 = New System.Windows.Forms.PictureBox()
        Me.labSchool19 = New System.Windows.Forms.Label()
        Me.labSchool18 = New System.Windows.Forms.Label()
        Me.labSchool17 = New System.Windows.Forms.Label()
        Me.labSchool16 = New System.Windows.Forms.Label()
        Me.labSchool15 = New System.Windows.Forms.Label()
        Me.labBPG3 = New System.Windows.Forms.Label()
        Me.labSPG3 = New System.Windows.Forms.Label()
        Me.labRPG3 = New System.Windows.Forms.Label()
        Me.labAPG3 = New System.Windows.Forms.Label()
        Me.labPPG3 = New System.Windows.Forms.Label()
        Me.labWeight3 = New System.Windows.Forms.Label()
        Me.labHeight3 = New System.Windows.Forms.Label()
        Me.labHometown3 = New System.Windows.Forms.Label()
        Me.labPosition3 = New System.Windows.Forms.Label()
        Me.labPlayerName3 = New System.Windows.Forms.Label()
        Me.imgPlayer3 = New System.Windows.Forms.PictureBox()
        Me.labSchool24 = New System.Windows.Forms.Label()
        Me.labSchool23 = New System.Windows.Forms.Label()
        Me.labSchool22 = New System.Windows.Forms.Label()
        Me.labSchool21 = New System.Windows.Forms.Label()
        Me.labSchool20 = New System.Windows.Forms.Label()
        Me.labBPG4 = New System.Windows.Forms.Label()
        Me.labSPG4 = New System.Windows.Forms.Label()
        Me.labRPG4 = New System.Windows.Forms.Label()
        Me.labAPG4 = New System.Windows.Forms.Label()
        Me.labPPG4 = New System.Windows.Forms.Label()
        Me.labWeight4 = New System.Windows.Forms.Label()
        Me.labHeight4 = New System.Windows.Forms.Label()
        Me.labHometown4 = New System.Windows.Forms.Label()
        Me.labPosition4 = New System.Windows.Forms.Label()
        Me.labPlayerName4 = New System.Windows.Forms.Label()
        Me.imgPlayer4 = New System.Windows.Forms.PictureBox()
        CType(Me.imgPlayer0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(65, 65, 65)
        Me.butNext.BackgroundImage = CType(resources.GetObject("butNext.BackgroundImage"), System.Drawing.Image)
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Location = New System.Drawing.Point(802, 27)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(20, 20)
        Me.butNext.TabIndex = 670
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butPrev
        '
        Me.butPrev.BackColor = System.Drawing.Color.FromArgb(65, 65, 65)
        Me.butPrev.BackgroundImage = CType(resources.GetObject("butPrev.BackgroundImage"), System.Drawing.Image)
        Me.butPrev.FlatAppearance.BorderSize = 0
        Me.butPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrev.Location = New System.Drawing.Point(766, 27)
        Me.butPrev.Name = "butPrev"
        Me.butPrev.Size = New System.Drawing.Size(20, 20)
        Me.butPrev.TabIndex = 669
        Me.butPrev.UseVisualStyleBackColor = False
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(62, 62, 62)
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(62, 62, 62)
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(255, 128, 0)
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(69, 69, 69)
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(900, 10)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 668
        Me.butClose.UseVisualStyleBackColor = False
        '
        'labPlayerName0
        '
        Me.labPlayerName0.AutoSize = True
        Me.labPlayerName0.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName0.ForeColor = System.Drawing.Color.White
        Me.labPlayerName0.Location = New System.Drawing.Point(31, 78)
        Me.labPlayerName0.Name = "labPlayerName0"
        Me.labPlayerName0.Size = New System.Drawing.Size(137, 16)
        Me.labPlayerName0.TabIndex = 674
        Me.labPlayerName0.Text = "Firstname Lastname"
        '
        'imgPlayer0
        '
        Me.imgPlayer0.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer0.Location = New System.Drawing.Point(34, 105)
        Me.imgPlayer0.Name = "imgPlayer0"
        Me.imgPlayer0.Size = New System.Drawing.Size(48, 67)
        Me.imgPlayer0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer0.TabIndex = 673
        Me.imgPlayer0.TabStop = False
        '
        'labHometown0
        '
        Me.labHometown0.AutoSize = True
        Me.labHometown0.BackColor = System.Drawing.Color.Transparent
        Me.labHometown0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHometown0.Location = New System.Drawing.Point(159, 158)
        Me.labHometown0.Name = "labHometown0"
        Me.labHometown0.Size = New System.Drawing.Size(39, 14)
        Me.labHometown0.TabIndex = 676
        Me.labHometown0.Text = "Home"
        '
        'labPosition0
        '
        Me.labPosition0.AutoSize = True
        Me.labPosition0.BackColor = System.Drawing.Color.Transparent
        Me.labPosition0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosition0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPosition0.Location = New System.Drawing.Point(159, 141)
        Me.labPosition0.Name = "labPosition0"
        Me.labPosition0.Size = New System.Drawing.Size(22, 14)
        Me.labPosition0.TabIndex = 675
        Me.labPosition0.Text = "PG"
        '
        'labWeight0
        '
        Me.labWeight0.AutoSize = True
        Me.labWeight0.BackColor = System.Drawing.Color.Transparent
        Me.labWeight0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labWeight0.Location = New System.Drawing.Point(159, 125)
        Me.labWeight0.Name = "labWeight0"
        Me.labWeight0.Size = New System.Drawing.Size(25, 14)
        Me.labWeight0.TabIndex = 678
        Me.labWeight0.Text = "275"
        '
        'labHeight0
        '
        Me.labHeight0.AutoSize = True
        Me.labHeight0.BackColor = System.Drawing.Color.Transparent
        Me.labHeight0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHeight0.Location = New System.Drawing.Point(159, 108)
        Me.labHeight0.Name = "labHeight0"
        Me.labHeight0.Size = New System.Drawing.Size(29, 14)
        Me.labHeight0.TabIndex = 677
        Me.labHeight0.Text = "6-11"
        '
        'labPPG0
        '
        Me.labPPG0.AutoSize = True
        Me.labPPG0.BackColor = System.Drawing.Color.Transparent
        Me.labPPG0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPPG0.Location = New System.Drawing.Point(373, 125)
        Me.labPPG0.Name = "labPPG0"
        Me.labPPG0.Size = New System.Drawing.Size(28, 14)
        Me.labPPG0.TabIndex = 679
        Me.labPPG0.Text = "10.0"
        '
        'labAPG0
        '
        Me.labAPG0.AutoSize = True
        Me.labAPG0.BackColor = System.Drawing.Color.Transparent
        Me.labAPG0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labAPG0.Location = New System.Drawing.Point(373, 141)
        Me.labAPG0.Name = "labAPG0"
        Me.labAPG0.Size = New System.Drawing.Size(28, 14)
        Me.labAPG0.TabIndex = 680
        Me.labAPG0.Text = "10.0"
        '
        'labRPG0
        '
        Me.labRPG0.AutoSize = True
        Me.labRPG0.BackColor = System.Drawing.Color.Transparent
        Me.labRPG0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labRPG0.Location = New System.Drawing.Point(373, 158)
        Me.labRPG0.Name = "labRPG0"
        Me.labRPG0.Size = New System.Drawing.Size(28, 14)
        Me.labRPG0.TabIndex = 681
        Me.labRPG0.Text = "10.0"
        '
        'labBPG0
        '
        Me.labBPG0.AutoSize = True
        Me.labBPG0.BackColor = System.Drawing.Color.Transparent
        Me.labBPG0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labBPG0.Location = New System.Drawing.Point(465, 141)
        Me.labBPG0.Name = "labBPG0"
        Me.labBPG0.Size = New System.Drawing.Size(28, 14)
        Me.labBPG0.TabIndex = 683
        Me.labBPG0.Text = "10.0"
        '
        'labSPG0
        '
        Me.labSPG0.AutoSize = True
        Me.labSPG0.BackColor = System.Drawing.Color.Transparent
        Me.labSPG0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSPG0.Location = New System.Drawing.Point(465, 125)
        Me.labSPG0.Name = "labSPG0"
        Me.labSPG0.Size = New System.Drawing.Size(28, 14)
        Me.labSPG0.TabIndex = 682
        Me.labSPG0.Text = "10.0"
        '
        'labSchool4
        '
        Me.labSchool4.AutoSize = True
        Me.labSchool4.BackColor = System.Drawing.Color.Transparent
        Me.labSchool4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool4.Location = New System.Drawing.Point(704, 142)
        Me.labSchool4.Name = "labSchool4"
        Me.labSchool4.Size = New System.Drawing.Size(140, 14)
        Me.labSchool4.TabIndex = 688
        Me.labSchool4.Text = "Schoolname Teamname"
        '
        'labSchool3
        '
        Me.labSchool3.AutoSize = True
        Me.labSchool3.BackColor = System.Drawing.Color.Transparent
        Me.labSchool3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool3.Location = New System.Drawing.Point(704, 126)
        Me.labSchool3.Name = "labSchool3"
        Me.labSchool3.Size = New System.Drawing.Size(140, 14)
        Me.labSchool3.TabIndex = 687
        Me.labSchool3.Text = "Schoolname Teamname"
        '
        'labSchool2
        '
        Me.labSchool2.AutoSize = True
        Me.labSchool2.BackColor = System.Drawing.Color.Transparent
        Me.labSchool2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool2.Location = New System.Drawing.Point(511, 159)
        Me.labSchool2.Name = "labSchool2"
        Me.labSchool2.Size = New System.Drawing.Size(140, 14)
        Me.labSchool2.TabIndex = 686
        Me.labSchool2.Text = "Schoolname Teamname"
        '
        'labSchool1
        '
        Me.labSchool1.AutoSize = True
        Me.labSchool1.BackColor = System.Drawing.Color.Transparent
        Me.labSchool1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool1.Location = New System.Drawing.Point(511, 142)
        Me.labSchool1.Name = "labSchool1"
        Me.labSchool1.Size = New System.Drawing.Size(140, 14)
        Me.labSchool1.TabIndex = 685
        Me.labSchool1.Text = "Schoolname Teamname"
        '
        'labSchool0
        '
        Me.labSchool0.AutoSize = True
        Me.labSchool0.BackColor = System.Drawing.Color.Transparent
        Me.labSchool0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool0.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool0.Location = New System.Drawing.Point(511, 126)
        Me.labSchool0.Name = "labSchool0"
        Me.labSchool0.Size = New System.Drawing.Size(140, 14)
        Me.labSchool0.TabIndex = 684
        Me.labSchool0.Text = "Schoolname Teamname"
        '
        'labSchool9
        '
        Me.labSchool9.AutoSize = True
        Me.labSchool9.BackColor = System.Drawing.Color.Transparent
        Me.labSchool9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool9.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool9.Location = New System.Drawing.Point(704, 252)
        Me.labSchool9.Name = "labSchool9"
        Me.labSchool9.Size = New System.Drawing.Size(140, 14)
        Me.labSchool9.TabIndex = 704
        Me.labSchool9.Text = "Schoolname Teamname"
        '
        'labSchool8
        '
        Me.labSchool8.AutoSize = True
        Me.labSchool8.BackColor = System.Drawing.Color.Transparent
        Me.labSchool8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool8.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool8.Location = New System.Drawing.Point(704, 236)
        Me.labSchool8.Name = "labSchool8"
        Me.labSchool8.Size = New System.Drawing.Size(140, 14)
        Me.labSchool8.TabIndex = 703
        Me.labSchool8.Text = "Schoolname Teamname"
        '
        'labSchool7
        '
        Me.labSchool7.AutoSize = True
        Me.labSchool7.BackColor = System.Drawing.Color.Transparent
        Me.labSchool7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool7.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool7.Location = New System.Drawing.Point(511, 269)
        Me.labSchool7.Name = "labSchool7"
        Me.labSchool7.Size = New System.Drawing.Size(140, 14)
        Me.labSchool7.TabIndex = 702
        Me.labSchool7.Text = "Schoolname Teamname"
        '
        'labSchool6
        '
        Me.labSchool6.AutoSize = True
        Me.labSchool6.BackColor = System.Drawing.Color.Transparent
        Me.labSchool6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool6.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool6.Location = New System.Drawing.Point(511, 252)
        Me.labSchool6.Name = "labSchool6"
        Me.labSchool6.Size = New System.Drawing.Size(140, 14)
        Me.labSchool6.TabIndex = 701
        Me.labSchool6.Text = "Schoolname Teamname"
        '
        'labSchool5
        '
        Me.labSchool5.AutoSize = True
        Me.labSchool5.BackColor = System.Drawing.Color.Transparent
        Me.labSchool5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool5.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool5.Location = New System.Drawing.Point(511, 236)
        Me.labSchool5.Name = "labSchool5"
        Me.labSchool5.Size = New System.Drawing.Size(140, 14)
        Me.labSchool5.TabIndex = 700
        Me.labSchool5.Text = "Schoolname Teamname"
        '
        'labBPG1
        '
        Me.labBPG1.AutoSize = True
        Me.labBPG1.BackColor = System.Drawing.Color.Transparent
        Me.labBPG1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labBPG1.Location = New System.Drawing.Point(465, 251)
        Me.labBPG1.Name = "labBPG1"
        Me.labBPG1.Size = New System.Drawing.Size(28, 14)
        Me.labBPG1.TabIndex = 699
        Me.labBPG1.Text = "10.0"
        '
        'labSPG1
        '
        Me.labSPG1.AutoSize = True
        Me.labSPG1.BackColor = System.Drawing.Color.Transparent
        Me.labSPG1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSPG1.Location = New System.Drawing.Point(465, 235)
        Me.labSPG1.Name = "labSPG1"
        Me.labSPG1.Size = New System.Drawing.Size(28, 14)
        Me.labSPG1.TabIndex = 698
        Me.labSPG1.Text = "10.0"
        '
        'labRPG1
        '
        Me.labRPG1.AutoSize = True
        Me.labRPG1.BackColor = System.Drawing.Color.Transparent
        Me.labRPG1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labRPG1.Location = New System.Drawing.Point(373, 268)
        Me.labRPG1.Name = "labRPG1"
        Me.labRPG1.Size = New System.Drawing.Size(28, 14)
        Me.labRPG1.TabIndex = 697
        Me.labRPG1.Text = "10.0"
        '
        'labAPG1
        '
        Me.labAPG1.AutoSize = True
        Me.labAPG1.BackColor = System.Drawing.Color.Transparent
        Me.labAPG1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labAPG1.Location = New System.Drawing.Point(373, 251)
        Me.labAPG1.Name = "labAPG1"
        Me.labAPG1.Size = New System.Drawing.Size(28, 14)
        Me.labAPG1.TabIndex = 696
        Me.labAPG1.Text = "10.0"
        '
        'labPPG1
        '
        Me.labPPG1.AutoSize = True
        Me.labPPG1.BackColor = System.Drawing.Color.Transparent
        Me.labPPG1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPPG1.Location = New System.Drawing.Point(373, 235)
        Me.labPPG1.Name = "labPPG1"
        Me.labPPG1.Size = New System.Drawing.Size(28, 14)
        Me.labPPG1.TabIndex = 695
        Me.labPPG1.Text = "10.0"
        '
        'labWeight1
        '
        Me.labWeight1.AutoSize = True
        Me.labWeight1.BackColor = System.Drawing.Color.Transparent
        Me.labWeight1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labWeight1.Location = New System.Drawing.Point(159, 235)
        Me.labWeight1.Name = "labWeight1"
        Me.labWeight1.Size = New System.Drawing.Size(25, 14)
        Me.labWeight1.TabIndex = 694
        Me.labWeight1.Text = "275"
        '
        'labHeight1
        '
        Me.labHeight1.AutoSize = True
        Me.labHeight1.BackColor = System.Drawing.Color.Transparent
        Me.labHeight1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHeight1.Location = New System.Drawing.Point(159, 218)
        Me.labHeight1.Name = "labHeight1"
        Me.labHeight1.Size = New System.Drawing.Size(29, 14)
        Me.labHeight1.TabIndex = 693
        Me.labHeight1.Text = "6-11"
        '
        'labHometown1
        '
        Me.labHometown1.AutoSize = True
        Me.labHometown1.BackColor = System.Drawing.Color.Transparent
        Me.labHometown1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHometown1.Location = New System.Drawing.Point(159, 268)
        Me.labHometown1.Name = "labHometown1"
        Me.labHometown1.Size = New System.Drawing.Size(39, 14)
        Me.labHometown1.TabIndex = 692
        Me.labHometown1.Text = "Home"
        '
        'labPosition1
        '
        Me.labPosition1.AutoSize = True
        Me.labPosition1.BackColor = System.Drawing.Color.Transparent
        Me.labPosition1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosition1.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPosition1.Location = New System.Drawing.Point(159, 251)
        Me.labPosition1.Name = "labPosition1"
        Me.labPosition1.Size = New System.Drawing.Size(22, 14)
        Me.labPosition1.TabIndex = 691
        Me.labPosition1.Text = "PG"
        '
        'labPlayerName1
        '
        Me.labPlayerName1.AutoSize = True
        Me.labPlayerName1.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName1.ForeColor = System.Drawing.Color.White
        Me.labPlayerName1.Location = New System.Drawing.Point(31, 188)
        Me.labPlayerName1.Name = "labPlayerName1"
        Me.labPlayerName1.Size = New System.Drawing.Size(137, 16)
        Me.labPlayerName1.TabIndex = 690
        Me.labPlayerName1.Text = "Firstname Lastname"
        '
        'imgPlayer1
        '
        Me.imgPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer1.Location = New System.Drawing.Point(34, 215)
        Me.imgPlayer1.Name = "imgPlayer1"
        Me.imgPlayer1.Size = New System.Drawing.Size(48, 67)
        Me.imgPlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer1.TabIndex = 689
        Me.imgPlayer1.TabStop = False
        '
        'labSchool14
        '
        Me.labSchool14.AutoSize = True
        Me.labSchool14.BackColor = System.Drawing.Color.Transparent
        Me.labSchool14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool14.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool14.Location = New System.Drawing.Point(704, 362)
        Me.labSchool14.Name = "labSchool14"
        Me.labSchool14.Size = New System.Drawing.Size(140, 14)
        Me.labSchool14.TabIndex = 720
        Me.labSchool14.Text = "Schoolname Teamname"
        '
        'labSchool13
        '
        Me.labSchool13.AutoSize = True
        Me.labSchool13.BackColor = System.Drawing.Color.Transparent
        Me.labSchool13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool13.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool13.Location = New System.Drawing.Point(704, 346)
        Me.labSchool13.Name = "labSchool13"
        Me.labSchool13.Size = New System.Drawing.Size(140, 14)
        Me.labSchool13.TabIndex = 719
        Me.labSchool13.Text = "Schoolname Teamname"
        '
        'labSchool12
        '
        Me.labSchool12.AutoSize = True
        Me.labSchool12.BackColor = System.Drawing.Color.Transparent
        Me.labSchool12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool12.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool12.Location = New System.Drawing.Point(511, 379)
        Me.labSchool12.Name = "labSchool12"
        Me.labSchool12.Size = New System.Drawing.Size(140, 14)
        Me.labSchool12.TabIndex = 718
        Me.labSchool12.Text = "Schoolname Teamname"
        '
        'labSchool11
        '
        Me.labSchool11.AutoSize = True
        Me.labSchool11.BackColor = System.Drawing.Color.Transparent
        Me.labSchool11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool11.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool11.Location = New System.Drawing.Point(511, 362)
        Me.labSchool11.Name = "labSchool11"
        Me.labSchool11.Size = New System.Drawing.Size(140, 14)
        Me.labSchool11.TabIndex = 717
        Me.labSchool11.Text = "Schoolname Teamname"
        '
        'labSchool10
        '
        Me.labSchool10.AutoSize = True
        Me.labSchool10.BackColor = System.Drawing.Color.Transparent
        Me.labSchool10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool10.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool10.Location = New System.Drawing.Point(511, 346)
        Me.labSchool10.Name = "labSchool10"
        Me.labSchool10.Size = New System.Drawing.Size(140, 14)
        Me.labSchool10.TabIndex = 716
        Me.labSchool10.Text = "Schoolname Teamname"
        '
        'labBPG2
        '
        Me.labBPG2.AutoSize = True
        Me.labBPG2.BackColor = System.Drawing.Color.Transparent
        Me.labBPG2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labBPG2.Location = New System.Drawing.Point(465, 361)
        Me.labBPG2.Name = "labBPG2"
        Me.labBPG2.Size = New System.Drawing.Size(28, 14)
        Me.labBPG2.TabIndex = 715
        Me.labBPG2.Text = "10.0"
        '
        'labSPG2
        '
        Me.labSPG2.AutoSize = True
        Me.labSPG2.BackColor = System.Drawing.Color.Transparent
        Me.labSPG2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSPG2.Location = New System.Drawing.Point(465, 345)
        Me.labSPG2.Name = "labSPG2"
        Me.labSPG2.Size = New System.Drawing.Size(28, 14)
        Me.labSPG2.TabIndex = 714
        Me.labSPG2.Text = "10.0"
        '
        'labRPG2
        '
        Me.labRPG2.AutoSize = True
        Me.labRPG2.BackColor = System.Drawing.Color.Transparent
        Me.labRPG2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labRPG2.Location = New System.Drawing.Point(373, 378)
        Me.labRPG2.Name = "labRPG2"
        Me.labRPG2.Size = New System.Drawing.Size(28, 14)
        Me.labRPG2.TabIndex = 713
        Me.labRPG2.Text = "10.0"
        '
        'labAPG2
        '
        Me.labAPG2.AutoSize = True
        Me.labAPG2.BackColor = System.Drawing.Color.Transparent
        Me.labAPG2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labAPG2.Location = New System.Drawing.Point(373, 361)
        Me.labAPG2.Name = "labAPG2"
        Me.labAPG2.Size = New System.Drawing.Size(28, 14)
        Me.labAPG2.TabIndex = 712
        Me.labAPG2.Text = "10.0"
        '
        'labPPG2
        '
        Me.labPPG2.AutoSize = True
        Me.labPPG2.BackColor = System.Drawing.Color.Transparent
        Me.labPPG2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPPG2.Location = New System.Drawing.Point(373, 345)
        Me.labPPG2.Name = "labPPG2"
        Me.labPPG2.Size = New System.Drawing.Size(28, 14)
        Me.labPPG2.TabIndex = 711
        Me.labPPG2.Text = "10.0"
        '
        'labWeight2
        '
        Me.labWeight2.AutoSize = True
        Me.labWeight2.BackColor = System.Drawing.Color.Transparent
        Me.labWeight2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labWeight2.Location = New System.Drawing.Point(159, 345)
        Me.labWeight2.Name = "labWeight2"
        Me.labWeight2.Size = New System.Drawing.Size(25, 14)
        Me.labWeight2.TabIndex = 710
        Me.labWeight2.Text = "275"
        '
        'labHeight2
        '
        Me.labHeight2.AutoSize = True
        Me.labHeight2.BackColor = System.Drawing.Color.Transparent
        Me.labHeight2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHeight2.Location = New System.Drawing.Point(159, 328)
        Me.labHeight2.Name = "labHeight2"
        Me.labHeight2.Size = New System.Drawing.Size(29, 14)
        Me.labHeight2.TabIndex = 709
        Me.labHeight2.Text = "6-11"
        '
        'labHometown2
        '
        Me.labHometown2.AutoSize = True
        Me.labHometown2.BackColor = System.Drawing.Color.Transparent
        Me.labHometown2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHometown2.Location = New System.Drawing.Point(159, 378)
        Me.labHometown2.Name = "labHometown2"
        Me.labHometown2.Size = New System.Drawing.Size(39, 14)
        Me.labHometown2.TabIndex = 708
        Me.labHometown2.Text = "Home"
        '
        'labPosition2
        '
        Me.labPosition2.AutoSize = True
        Me.labPosition2.BackColor = System.Drawing.Color.Transparent
        Me.labPosition2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosition2.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPosition2.Location = New System.Drawing.Point(159, 361)
        Me.labPosition2.Name = "labPosition2"
        Me.labPosition2.Size = New System.Drawing.Size(22, 14)
        Me.labPosition2.TabIndex = 707
        Me.labPosition2.Text = "PG"
        '
        'labPlayerName2
        '
        Me.labPlayerName2.AutoSize = True
        Me.labPlayerName2.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName2.ForeColor = System.Drawing.Color.White
        Me.labPlayerName2.Location = New System.Drawing.Point(31, 298)
        Me.labPlayerName2.Name = "labPlayerName2"
        Me.labPlayerName2.Size = New System.Drawing.Size(137, 16)
        Me.labPlayerName2.TabIndex = 706
        Me.labPlayerName2.Text = "Firstname Lastname"
        '
        'imgPlayer2
        '
        Me.imgPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer2.Location = New System.Drawing.Point(34, 325)
        Me.imgPlayer2.Name = "imgPlayer2"
        Me.imgPlayer2.Size = New System.Drawing.Size(48, 67)
        Me.imgPlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer2.TabIndex = 705
        Me.imgPlayer2.TabStop = False
        '
        'labSchool19
        '
        Me.labSchool19.AutoSize = True
        Me.labSchool19.BackColor = System.Drawing.Color.Transparent
        Me.labSchool19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool19.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool19.Location = New System.Drawing.Point(704, 471)
        Me.labSchool19.Name = "labSchool19"
        Me.labSchool19.Size = New System.Drawing.Size(140, 14)
        Me.labSchool19.TabIndex = 736
        Me.labSchool19.Text = "Schoolname Teamname"
        '
        'labSchool18
        '
        Me.labSchool18.AutoSize = True
        Me.labSchool18.BackColor = System.Drawing.Color.Transparent
        Me.labSchool18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool18.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool18.Location = New System.Drawing.Point(704, 455)
        Me.labSchool18.Name = "labSchool18"
        Me.labSchool18.Size = New System.Drawing.Size(140, 14)
        Me.labSchool18.TabIndex = 735
        Me.labSchool18.Text = "Schoolname Teamname"
        '
        'labSchool17
        '
        Me.labSchool17.AutoSize = True
        Me.labSchool17.BackColor = System.Drawing.Color.Transparent
        Me.labSchool17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool17.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool17.Location = New System.Drawing.Point(511, 488)
        Me.labSchool17.Name = "labSchool17"
        Me.labSchool17.Size = New System.Drawing.Size(140, 14)
        Me.labSchool17.TabIndex = 734
        Me.labSchool17.Text = "Schoolname Teamname"
        '
        'labSchool16
        '
        Me.labSchool16.AutoSize = True
        Me.labSchool16.BackColor = System.Drawing.Color.Transparent
        Me.labSchool16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool16.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool16.Location = New System.Drawing.Point(511, 471)
        Me.labSchool16.Name = "labSchool16"
        Me.labSchool16.Size = New System.Drawing.Size(140, 14)
        Me.labSchool16.TabIndex = 733
        Me.labSchool16.Text = "Schoolname Teamname"
        '
        'labSchool15
        '
        Me.labSchool15.AutoSize = True
        Me.labSchool15.BackColor = System.Drawing.Color.Transparent
        Me.labSchool15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool15.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool15.Location = New System.Drawing.Point(511, 455)
        Me.labSchool15.Name = "labSchool15"
        Me.labSchool15.Size = New System.Drawing.Size(140, 14)
        Me.labSchool15.TabIndex = 732
        Me.labSchool15.Text = "Schoolname Teamname"
        '
        'labBPG3
        '
        Me.labBPG3.AutoSize = True
        Me.labBPG3.BackColor = System.Drawing.Color.Transparent
        Me.labBPG3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labBPG3.Location = New System.Drawing.Point(465, 470)
        Me.labBPG3.Name = "labBPG3"
        Me.labBPG3.Size = New System.Drawing.Size(28, 14)
        Me.labBPG3.TabIndex = 731
        Me.labBPG3.Text = "10.0"
        '
        'labSPG3
        '
        Me.labSPG3.AutoSize = True
        Me.labSPG3.BackColor = System.Drawing.Color.Transparent
        Me.labSPG3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSPG3.Location = New System.Drawing.Point(465, 454)
        Me.labSPG3.Name = "labSPG3"
        Me.labSPG3.Size = New System.Drawing.Size(28, 14)
        Me.labSPG3.TabIndex = 730
        Me.labSPG3.Text = "10.0"
        '
        'labRPG3
        '
        Me.labRPG3.AutoSize = True
        Me.labRPG3.BackColor = System.Drawing.Color.Transparent
        Me.labRPG3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labRPG3.Location = New System.Drawing.Point(373, 487)
        Me.labRPG3.Name = "labRPG3"
        Me.labRPG3.Size = New System.Drawing.Size(28, 14)
        Me.labRPG3.TabIndex = 729
        Me.labRPG3.Text = "10.0"
        '
        'labAPG3
        '
        Me.labAPG3.AutoSize = True
        Me.labAPG3.BackColor = System.Drawing.Color.Transparent
        Me.labAPG3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labAPG3.Location = New System.Drawing.Point(373, 470)
        Me.labAPG3.Name = "labAPG3"
        Me.labAPG3.Size = New System.Drawing.Size(28, 14)
        Me.labAPG3.TabIndex = 728
        Me.labAPG3.Text = "10.0"
        '
        'labPPG3
        '
        Me.labPPG3.AutoSize = True
        Me.labPPG3.BackColor = System.Drawing.Color.Transparent
        Me.labPPG3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPPG3.Location = New System.Drawing.Point(373, 454)
        Me.labPPG3.Name = "labPPG3"
        Me.labPPG3.Size = New System.Drawing.Size(28, 14)
        Me.labPPG3.TabIndex = 727
        Me.labPPG3.Text = "10.0"
        '
        'labWeight3
        '
        Me.labWeight3.AutoSize = True
        Me.labWeight3.BackColor = System.Drawing.Color.Transparent
        Me.labWeight3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labWeight3.Location = New System.Drawing.Point(159, 454)
        Me.labWeight3.Name = "labWeight3"
        Me.labWeight3.Size = New System.Drawing.Size(25, 14)
        Me.labWeight3.TabIndex = 726
        Me.labWeight3.Text = "275"
        '
        'labHeight3
        '
        Me.labHeight3.AutoSize = True
        Me.labHeight3.BackColor = System.Drawing.Color.Transparent
        Me.labHeight3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHeight3.Location = New System.Drawing.Point(159, 437)
        Me.labHeight3.Name = "labHeight3"
        Me.labHeight3.Size = New System.Drawing.Size(29, 14)
        Me.labHeight3.TabIndex = 725
        Me.labHeight3.Text = "6-11"
        '
        'labHometown3
        '
        Me.labHometown3.AutoSize = True
        Me.labHometown3.BackColor = System.Drawing.Color.Transparent
        Me.labHometown3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHometown3.Location = New System.Drawing.Point(159, 487)
        Me.labHometown3.Name = "labHometown3"
        Me.labHometown3.Size = New System.Drawing.Size(39, 14)
        Me.labHometown3.TabIndex = 724
        Me.labHometown3.Text = "Home"
        '
        'labPosition3
        '
        Me.labPosition3.AutoSize = True
        Me.labPosition3.BackColor = System.Drawing.Color.Transparent
        Me.labPosition3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosition3.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPosition3.Location = New System.Drawing.Point(159, 470)
        Me.labPosition3.Name = "labPosition3"
        Me.labPosition3.Size = New System.Drawing.Size(22, 14)
        Me.labPosition3.TabIndex = 723
        Me.labPosition3.Text = "PG"
        '
        'labPlayerName3
        '
        Me.labPlayerName3.AutoSize = True
        Me.labPlayerName3.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName3.ForeColor = System.Drawing.Color.White
        Me.labPlayerName3.Location = New System.Drawing.Point(31, 407)
        Me.labPlayerName3.Name = "labPlayerName3"
        Me.labPlayerName3.Size = New System.Drawing.Size(137, 16)
        Me.labPlayerName3.TabIndex = 722
        Me.labPlayerName3.Text = "Firstname Lastname"
        '
        'imgPlayer3
        '
        Me.imgPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer3.Location = New System.Drawing.Point(34, 434)
        Me.imgPlayer3.Name = "imgPlayer3"
        Me.imgPlayer3.Size = New System.Drawing.Size(48, 67)
        Me.imgPlayer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer3.TabIndex = 721
        Me.imgPlayer3.TabStop = False
        '
        'labSchool24
        '
        Me.labSchool24.AutoSize = True
        Me.labSchool24.BackColor = System.Drawing.Color.Transparent
        Me.labSchool24.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool24.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool24.Location = New System.Drawing.Point(704, 582)
        Me.labSchool24.Name = "labSchool24"
        Me.labSchool24.Size = New System.Drawing.Size(140, 14)
        Me.labSchool24.TabIndex = 752
        Me.labSchool24.Text = "Schoolname Teamname"
        '
        'labSchool23
        '
        Me.labSchool23.AutoSize = True
        Me.labSchool23.BackColor = System.Drawing.Color.Transparent
        Me.labSchool23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool23.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool23.Location = New System.Drawing.Point(704, 565)
        Me.labSchool23.Name = "labSchool23"
        Me.labSchool23.Size = New System.Drawing.Size(140, 14)
        Me.labSchool23.TabIndex = 751
        Me.labSchool23.Text = "Schoolname Teamname"
        '
        'labSchool22
        '
        Me.labSchool22.AutoSize = True
        Me.labSchool22.BackColor = System.Drawing.Color.Transparent
        Me.labSchool22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool22.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool22.Location = New System.Drawing.Point(511, 599)
        Me.labSchool22.Name = "labSchool22"
        Me.labSchool22.Size = New System.Drawing.Size(140, 14)
        Me.labSchool22.TabIndex = 750
        Me.labSchool22.Text = "Schoolname Teamname"
        '
        'labSchool21
        '
        Me.labSchool21.AutoSize = True
        Me.labSchool21.BackColor = System.Drawing.Color.Transparent
        Me.labSchool21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool21.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool21.Location = New System.Drawing.Point(511, 581)
        Me.labSchool21.Name = "labSchool21"
        Me.labSchool21.Size = New System.Drawing.Size(140, 14)
        Me.labSchool21.TabIndex = 749
        Me.labSchool21.Text = "Schoolname Teamname"
        '
        'labSchool20
        '
        Me.labSchool20.AutoSize = True
        Me.labSchool20.BackColor = System.Drawing.Color.Transparent
        Me.labSchool20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchool20.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSchool20.Location = New System.Drawing.Point(511, 565)
        Me.labSchool20.Name = "labSchool20"
        Me.labSchool20.Size = New System.Drawing.Size(140, 14)
        Me.labSchool20.TabIndex = 748
        Me.labSchool20.Text = "Schoolname Teamname"
        '
        'labBPG4
        '
        Me.labBPG4.AutoSize = True
        Me.labBPG4.BackColor = System.Drawing.Color.Transparent
        Me.labBPG4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labBPG4.Location = New System.Drawing.Point(465, 580)
        Me.labBPG4.Name = "labBPG4"
        Me.labBPG4.Size = New System.Drawing.Size(28, 14)
        Me.labBPG4.TabIndex = 747
        Me.labBPG4.Text = "10.0"
        '
        'labSPG4
        '
        Me.labSPG4.AutoSize = True
        Me.labSPG4.BackColor = System.Drawing.Color.Transparent
        Me.labSPG4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labSPG4.Location = New System.Drawing.Point(465, 564)
        Me.labSPG4.Name = "labSPG4"
        Me.labSPG4.Size = New System.Drawing.Size(28, 14)
        Me.labSPG4.TabIndex = 746
        Me.labSPG4.Text = "10.0"
        '
        'labRPG4
        '
        Me.labRPG4.AutoSize = True
        Me.labRPG4.BackColor = System.Drawing.Color.Transparent
        Me.labRPG4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labRPG4.Location = New System.Drawing.Point(373, 598)
        Me.labRPG4.Name = "labRPG4"
        Me.labRPG4.Size = New System.Drawing.Size(28, 14)
        Me.labRPG4.TabIndex = 745
        Me.labRPG4.Text = "10.0"
        '
        'labAPG4
        '
        Me.labAPG4.AutoSize = True
        Me.labAPG4.BackColor = System.Drawing.Color.Transparent
        Me.labAPG4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labAPG4.Location = New System.Drawing.Point(373, 581)
        Me.labAPG4.Name = "labAPG4"
        Me.labAPG4.Size = New System.Drawing.Size(28, 14)
        Me.labAPG4.TabIndex = 744
        Me.labAPG4.Text = "10.0"
        '
        'labPPG4
        '
        Me.labPPG4.AutoSize = True
        Me.labPPG4.BackColor = System.Drawing.Color.Transparent
        Me.labPPG4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPPG4.Location = New System.Drawing.Point(373, 564)
        Me.labPPG4.Name = "labPPG4"
        Me.labPPG4.Size = New System.Drawing.Size(28, 14)
        Me.labPPG4.TabIndex = 743
        Me.labPPG4.Text = "10.0"
        '
        'labWeight4
        '
        Me.labWeight4.AutoSize = True
        Me.labWeight4.BackColor = System.Drawing.Color.Transparent
        Me.labWeight4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labWeight4.Location = New System.Drawing.Point(159, 565)
        Me.labWeight4.Name = "labWeight4"
        Me.labWeight4.Size = New System.Drawing.Size(25, 14)
        Me.labWeight4.TabIndex = 742
        Me.labWeight4.Text = "275"
        '
        'labHeight4
        '
        Me.labHeight4.AutoSize = True
        Me.labHeight4.BackColor = System.Drawing.Color.Transparent
        Me.labHeight4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHeight4.Location = New System.Drawing.Point(159, 548)
        Me.labHeight4.Name = "labHeight4"
        Me.labHeight4.Size = New System.Drawing.Size(29, 14)
        Me.labHeight4.TabIndex = 741
        Me.labHeight4.Text = "6-11"
        '
        'labHometown4
        '
        Me.labHometown4.AutoSize = True
        Me.labHometown4.BackColor = System.Drawing.Color.Transparent
        Me.labHometown4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labHometown4.Location = New System.Drawing.Point(159, 598)
        Me.labHometown4.Name = "labHometown4"
        Me.labHometown4.Size = New System.Drawing.Size(39, 14)
        Me.labHometown4.TabIndex = 740
        Me.labHometown4.Text = "Home"
        '
        'labPosition4
        '
        Me.labPosition4.AutoSize = True
        Me.labPosition4.BackColor = System.Drawing.Color.Transparent
        Me.labPosition4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosition4.ForeColor = System.Drawing.Color.FromArgb(255, 225, 0)
        Me.labPosition4.Location = New System.Drawing.Point(159, 581)
        Me.labPosition4.Name = "labPosition4"
        Me.labPosition4.Size = New System.Drawing.Size(22, 14)
        Me.labPosition4.TabIndex = 739
        Me.labPosition4.Text = "PG"
        '
        'labPlayerName4
        '
        Me.labPlayerName4.AutoSize = True
        Me.labPlayerName4.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName4.ForeColor = System.Drawing.Color.White
        Me.labPlayerName4.Location = New System.Drawing.Point(31, 517)
        Me.labPlayerName4.Name = "labPlayerName4"
        Me.labPlayerName4.Size = New System.Drawing.Size(137, 16)
        Me.labPlayerName4.TabIndex = 738
        Me.labPlayerName4.Text = "Firstname Lastname"
        '
        'imgPlayer4
        '
        Me.imgPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer4.Location = New System.Drawing.Point(34, 544)
        Me.imgPlayer4.Name = "imgPlayer4"
        Me.imgPlayer4.Size = New System.Drawing.Size(48, 67)
        Me.imgPlayer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPlayer4.TabIndex = 737
        Me.imgPlayer4.TabStop = False
        '
        'frmTransferPrev
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.labSchool24)
        Me.Controls.Add(Me.labSchool23)
        Me.Controls.Add(Me.labSchool22)
        Me.Controls.Add(Me.labSchool21)
        Me.Controls.Add(Me.labSchool20)
        Me.Controls.Add(Me.labBPG4)
        Me.Controls.Add(Me.labSPG4)
        Me.Controls.Add(Me.labRPG4)
        Me.Controls.Add(Me.labAPG4)
        Me.Controls.Add(Me.labPPG4)
        Me.Controls.Add(Me.labWeight4)
        Me.Controls.Add(Me.labHeight4)
        Me.Controls.Add(Me.labHometown4)
        Me.Controls.Add(Me.labPosition4)
        Me.Controls.Add(Me.labPlayerName4)
        Me.Controls.Add(Me.imgPlayer4)
        Me.Controls.Add(Me.labSchool19)
        Me.Controls.Add(Me.labSchool18)
        Me.Controls.Add(Me.labSchool17)
        Me.Controls.Add(Me.labSchool16)
        Me.Controls.Add(Me.labSchool15)
        Me.Controls.Add(Me.labBPG3)
        Me.Controls.Add(Me.labSPG3)
        Me.Controls.Add(Me.labRPG3)
        Me.Controls.Add(Me.labAPG3)
        Me.Controls.Add(Me.labPPG3)
        Me.Controls.Add(Me.labWeight3)
        Me.Controls.Add(Me.labHeight3)
        Me.Controls.Add(Me.labHometown3)
        Me.Controls.Add(Me.labPosition3)
        Me.Controls.Add(Me.labPlayerName3)
        Me.Controls.Add(Me.imgPlayer3)
        Me.Controls.Add(Me.labSchool14)
        Me.Controls.Add(Me.labSchool13)
        Me.Controls.Add(Me.labSchool12)
        Me.Controls.Add(Me.labSchool11)
        Me.Controls.Add(Me.labSchool10)
        Me.Controls.Add(Me.labBPG2)
        Me.Controls.Add(Me.labSPG2)
        Me.Controls.Add(Me.labRPG2)
        Me.Controls.Add(Me.labAPG2)
        Me.Controls.Add(Me.labPPG2)
        Me.Controls.Add(Me.labWeight2)
        Me.Controls.Add(Me.labHeight2)
        Me.Controls.Add(Me.labHometown2)
        Me.Controls.Add(Me.labPosition2)
        Me.Controls.Add(Me.labPlayerName2)
        Me.Controls.Add(Me.imgPlayer2)
        Me.Controls.Add(Me.labSchool9)
        Me.Controls.Add(Me.labSchool8)
        Me.Controls.Add(Me.labSchool7)
        Me.Controls.Add(Me.labSchool6)
        Me.Controls.Add(Me.labSchool5)
        Me.Controls.Add(Me.labBPG1)
        Me.Controls.Add(Me.labSPG1)
        Me.Controls.Add(Me.labRPG1)
        Me.Controls.Add(Me.labAPG1)
        Me.Controls.Add(Me.labPPG1)
        Me.Controls.Add(Me.labWeight1)
        Me.Controls.Add(Me.labHeight1)
        Me.Controls.Add(Me.labHometown1)
        Me.Controls.Add(Me.labPosition1)
        Me.Controls.Add(Me.labPlayerName1)
        Me.Controls.Add(Me.imgPlayer1)
        Me.Controls.Add(Me.labSchool4)
        Me.Controls.Add(Me.labSchool3)
        Me.Controls.Add(Me.labSchool2)
        Me.Controls.Add(Me.labSchool1)
        Me.Controls.Add(Me.labSchool0)
        Me.Controls.Add(Me.labBPG0)
        Me.Controls.Add(Me.labSPG0)
        Me.Controls.Add(Me.labRPG0)
        Me.Controls.Add(Me.labAPG0)
        Me.Controls.Add(Me.labPPG0)
        Me.Controls.Add(Me.labWeight0)
        Me.Controls.Add(Me.labHeight0)
        Me.Controls.Add(Me.labHometown0)
        Me.Controls.Add(Me.labPosition0)
        Me.Controls.Add(Me.labPlayerName0)
        Me.Controls.Add(Me.imgPlayer0)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butPrev)
        Me.Controls.Add(Me.butClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTransferPrev"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgPlayer0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butPrev As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents labPlayerName0 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer0 As System.Windows.Forms.PictureBox
    Friend WithEvents labHometown0 As System.Windows.Forms.Label
    Friend WithEvents labPosition0 As System.Windows.Forms.Label
    Friend WithEvents labWeight0 As System.Windows.Forms.Label
    Friend WithEvents labHeight0 As System.Windows.Forms.Label
    Friend WithEvents labPPG0 As System.Windows.Forms.Label
    Friend WithEvents labAPG0 As System.Windows.Forms.Label
    Friend WithEvents labRPG0 As System.Windows.Forms.Label
    Friend WithEvents labBPG0 As System.Windows.Forms.Label
    Friend WithEvents labSPG0 As System.Windows.Forms.Label
    Friend WithEvents labSchool4 As System.Windows.Forms.Label
    Friend WithEvents labSchool3 As System.Windows.Forms.Label
    Friend WithEvents labSchool2 As System.Windows.Forms.Label
    Friend WithEvents labSchool1 As System.Windows.Forms.Label
    Friend WithEvents labSchool0 As System.Windows.Forms.Label
    Friend WithEvents labSchool9 As System.Windows.Forms.Label
    Friend WithEvents labSchool8 As System.Windows.Forms.Label
    Friend WithEvents labSchool7 As System.Windows.Forms.Label
    Friend WithEvents labSchool6 As System.Windows.Forms.Label
    Friend WithEvents labSchool5 As System.Windows.Forms.Label
    Friend WithEvents labBPG1 As System.Windows.Forms.Label
    Friend WithEvents labSPG1 As System.Windows.Forms.Label
    Friend WithEvents labRPG1 As System.Windows.Forms.Label
    Friend WithEvents labAPG1 As System.Windows.Forms.Label
    Friend WithEvents labPPG1 As System.Windows.Forms.Label
    Friend WithEvents labWeight1 As System.Windows.Forms.Label
    Friend WithEvents labHeight1 As System.Windows.Forms.Label
    Friend WithEvents labHometown1 As System.Windows.Forms.Label
    Friend WithEvents labPosition1 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName1 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer1 As System.Windows.Forms.PictureBox
    Friend WithEvents labSchool14 As System.Windows.Forms.Label
    Friend WithEvents labSchool13 As System.Windows.Forms.Label
    Friend WithEvents labSchool12 As System.Windows.Forms.Label
    Friend WithEvents labSchool11 As System.Windows.Forms.Label
    Friend WithEvents labSchool10 As System.Windows.Forms.Label
    Friend WithEvents labBPG2 As System.Windows.Forms.Label
    Friend WithEvents labSPG2 As System.Windows.Forms.Label
    Friend WithEvents labRPG2 As System.Windows.Forms.Label
    Friend WithEvents labAPG2 As System.Windows.Forms.Label
    Friend WithEvents labPPG2 As System.Windows.Forms.Label
    Friend WithEvents labWeight2 As System.Windows.Forms.Label
    Friend WithEvents labHeight2 As System.Windows.Forms.Label
    Friend WithEvents labHometown2 As System.Windows.Forms.Label
    Friend WithEvents labPosition2 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName2 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer2 As System.Windows.Forms.PictureBox
    Friend WithEvents labSchool19 As System.Windows.Forms.Label
    Friend WithEvents labSchool18 As System.Windows.Forms.Label
    Friend WithEvents labSchool17 As System.Windows.Forms.Label
    Friend WithEvents labSchool16 As System.Windows.Forms.Label
    Friend WithEvents labSchool15 As System.Windows.Forms.Label
    Friend WithEvents labBPG3 As System.Windows.Forms.Label
    Friend WithEvents labSPG3 As System.Windows.Forms.Label
    Friend WithEvents labRPG3 As System.Windows.Forms.Label
    Friend WithEvents labAPG3 As System.Windows.Forms.Label
    Friend WithEvents labPPG3 As System.Windows.Forms.Label
    Friend WithEvents labWeight3 As System.Windows.Forms.Label
    Friend WithEvents labHeight3 As System.Windows.Forms.Label
    Friend WithEvents labHometown3 As System.Windows.Forms.Label
    Friend WithEvents labPosition3 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName3 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer3 As System.Windows.Forms.PictureBox
    Friend WithEvents labSchool24 As System.Windows.Forms.Label
    Friend WithEvents labSchool23 As System.Windows.Forms.Label
    Friend WithEvents labSchool22 As System.Windows.Forms.Label
    Friend WithEvents labSchool21 As System.Windows.Forms.Label
    Friend WithEvents labSchool20 As System.Windows.Forms.Label
    Friend WithEvents labBPG4 As System.Windows.Forms.Label
    Friend WithEvents labSPG4 As System.Windows.Forms.Label
    Friend WithEvents labRPG4 As System.Windows.Forms.Label
    Friend WithEvents labAPG4 As System.Windows.Forms.Label
    Friend WithEvents labPPG4 As System.Windows.Forms.Label
    Friend WithEvents labWeight4 As System.Windows.Forms.Label
    Friend WithEvents labHeight4 As System.Windows.Forms.Label
    Friend WithEvents labHometown4 As System.Windows.Forms.Label
    Friend WithEvents labPosition4 As System.Windows.Forms.Label
    Friend WithEvents labPlayerName4 As System.Windows.Forms.Label
    Friend WithEvents imgPlayer4 As System.Windows.Forms.PictureBox
End Class
