<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPreGame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPreGame))
        Me.imgTourn = New System.Windows.Forms.PictureBox()
        Me.imgBBS = New System.Windows.Forms.PictureBox()
        Me.labHomeLN5 = New System.Windows.Forms.Label()
        Me.labPos10 = New System.Windows.Forms.Label()
        Me.labHomeFN5 = New System.Windows.Forms.Label()
        Me.labHomeNum5 = New System.Windows.Forms.Label()
        Me.labHomeLN4 = New System.Windows.Forms.Label()
        Me.labPos9 = New System.Windows.Forms.Label()
        Me.labHomeFN4 = New System.Windows.Forms.Label()
        Me.labHomeNum4 = New System.Windows.Forms.Label()
        Me.labHomeLN3 = New System.Windows.Forms.Label()
        Me.labPos8 = New System.Windows.Forms.Label()
        Me.labHomeFN3 = New System.Windows.Forms.Label()
        Me.labHomeNum3 = New System.Windows.Forms.Label()
        Me.labHomeLN2 = New System.Windows.Forms.Label()
        Me.labPos7 = New System.Windows.Forms.Label()
        Me.labHomeFN2 = New System.Windows.Forms.Label()
        Me.labHomeNum2 = New System.Windows.Forms.Label()
        Me.labHomeLN1 = New System.Windows.Forms.Label()
        Me.labPos6 = New System.Windows.Forms.Label()
        Me.labHomeFN1 = New System.Windows.Forms.Label()
        Me.labHomeNum1 = New System.Windows.Forms.Label()
        Me.imgHomePlayer5 = New System.Windows.Forms.PictureBox()
        Me.imgHomePlayer4 = New System.Windows.Forms.PictureBox()
        Me.imgHomePlayer3 = New System.Windows.Forms.PictureBox()
        Me.imgHomePlayer2 = New System.Windows.Forms.PictureBox()
        Me.imgHomePlayer1 = New System.Windows.Forms.PictureBox()
        Me.labAwayLN5 = New System.Windows.Forms.Label()
        Me.labPos5 = New System.Windows.Forms.Label()
        Me.labAwayFN5 = New System.Windows.Forms.Label()
        Me.labAwayNum5 = New System.Windows.Forms.Label()
        Me.labAwayLN4 = New System.Windows.Forms.Label()
        Me.labPos4 = New System.Windows.Forms.Label()
        Me.labAwayFN4 = New System.Windows.Forms.Label()
        Me.labAwayNum4 = New System.Windows.Forms.Label()
        Me.labAwayLN3 = New System.Windows.Forms.Label()
        Me.labPos3 = New System.Windows.Forms.Label()
        Me.labAwayFN3 = New System.Windows.Forms.Label()
        Me.labAwayNum3 = New System.Windows.Forms.Label()
        Me.labAwayLN2 = New System.Windows.Forms.Label()
        Me.labPos2 = New System.Windows.Forms.Label()
        Me.labAwayFN2 = New System.Windows.Forms.Label()
        Me.labAwayNum2 = New System.Windows.Forms.Label()
        Me.labAwayLN1 = New System.Windows.Forms.Label()
        Me.labPos1 = New System.Windows.Forms.Label()
        Me.labAwayFN1 = New System.Windows.Forms.Label()
        Me.labAwayNum1 = New System.Windows.Forms.Label()
        Me.imgAwayPlayer5 = New System.Windows.Forms.PictureBox()
        Me.imgAwayPlayer4 = New System.Windows.Forms.PictureBox()
        Me.imgAwayPlayer3 = New System.Windows.Forms.PictureBox()
        Me.imgAwayPlayer2 = New System.Windows.Forms.PictureBox()
        Me.imgAwayPlayer1 = New System.Windows.Forms.PictureBox()
        Me.labHomeTeam1 = New System.Windows.Forms.Label()
        Me.labAwayTeam1 = New System.Windows.Forms.Label()
        Me.labHomeTeam0 = New System.Windows.Forms.Label()
        Me.labAwayTeam0 = New System.Windows.Forms.Label()
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox()
        Me.imgAwayLogo = New System.Windows.Forms.PictureBox()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butTipOff = New System.Windows.Forms.Button()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.imgKeys = New System.Windows.Forms.PictureBox()
        Me.labAwaySchool = New System.Windows.Forms.Label()
        Me.labHomeSchool = New System.Windows.Forms.Label()
        Me.labVisitorKey1 = New System.Windows.Forms.Label()
        Me.labVisitorKey2 = New System.Windows.Forms.Label()
        Me.labVisitorKey3 = New System.Windows.Forms.Label()
        Me.labHomeKey1 = New System.Windows.Forms.Label()
        Me.labHomeKey2 = New System.Windows.Forms.Label()
        Me.labHomeKey3 = New System.Windows.Forms.Label()
        CType(Me.imgTourn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBBS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomePlayer5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomePlayer4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomePlayer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomePlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomePlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayPlayer5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayPlayer4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayPlayer3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgTourn
        '
        Me.imgTourn.BackColor = System.Drawing.Color.Transparent
        Me.imgTourn.Image = CType(resources.GetObject("imgTourn.Image"), System.Drawing.Image)
        Me.imgTourn.Location = New System.Drawing.Point(0, 0)
        Me.imgTourn.Name = "imgTourn"
        Me.imgTourn.Size = New System.Drawing.Size(357, 55)
        Me.imgTourn.TabIndex = 2
        Me.imgTourn.TabStop = False
        Me.imgTourn.Visible = False
        '
        'imgBBS
        '
        Me.imgBBS.BackColor = System.Drawing.Color.Transparent
        Me.imgBBS.Image = CType(resources.GetObject("imgBBS.Image"), System.Drawing.Image)
        Me.imgBBS.Location = New System.Drawing.Point(0, 0)
        Me.imgBBS.Name = "imgBBS"
        Me.imgBBS.Size = New System.Drawing.Size(357, 55)
        Me.imgBBS.TabIndex = 3
        Me.imgBBS.TabStop = False
        Me.imgBBS.Visible = False
        '
        'labHomeLN5
        '
        Me.labHomeLN5.AutoSize = True
        Me.labHomeLN5.BackColor = System.Drawing.Color.Transparent
        Me.labHomeLN5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeLN5.ForeColor = System.Drawing.Color.White
        Me.labHomeLN5.Location = New System.Drawing.Point(761, 473)
        Me.labHomeLN5.Name = "labHomeLN5"
        Me.labHomeLN5.Size = New System.Drawing.Size(66, 22)
        Me.labHomeLN5.TabIndex = 376
        Me.labHomeLN5.Text = "lname"
        '
        'labPos10
        '
        Me.labPos10.AutoSize = True
        Me.labPos10.BackColor = System.Drawing.Color.Transparent
        Me.labPos10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos10.ForeColor = System.Drawing.Color.White
        Me.labPos10.Location = New System.Drawing.Point(721, 497)
        Me.labPos10.Name = "labPos10"
        Me.labPos10.Size = New System.Drawing.Size(54, 18)
        Me.labPos10.TabIndex = 375
        Me.labPos10.Text = "center"
        '
        'labHomeFN5
        '
        Me.labHomeFN5.AutoSize = True
        Me.labHomeFN5.BackColor = System.Drawing.Color.Transparent
        Me.labHomeFN5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeFN5.ForeColor = System.Drawing.Color.White
        Me.labHomeFN5.Location = New System.Drawing.Point(698, 473)
        Me.labHomeFN5.Name = "labHomeFN5"
        Me.labHomeFN5.Size = New System.Drawing.Size(67, 22)
        Me.labHomeFN5.TabIndex = 374
        Me.labHomeFN5.Text = "fname"
        '
        'labHomeNum5
        '
        Me.labHomeNum5.AutoSize = True
        Me.labHomeNum5.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNum5.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeNum5.ForeColor = System.Drawing.Color.White
        Me.labHomeNum5.Location = New System.Drawing.Point(619, 467)
        Me.labHomeNum5.Name = "labHomeNum5"
        Me.labHomeNum5.Size = New System.Drawing.Size(78, 56)
        Me.labHomeNum5.TabIndex = 373
        Me.labHomeNum5.Text = "55"
        '
        'labHomeLN4
        '
        Me.labHomeLN4.AutoSize = True
        Me.labHomeLN4.BackColor = System.Drawing.Color.Transparent
        Me.labHomeLN4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeLN4.ForeColor = System.Drawing.Color.White
        Me.labHomeLN4.Location = New System.Drawing.Point(761, 395)
        Me.labHomeLN4.Name = "labHomeLN4"
        Me.labHomeLN4.Size = New System.Drawing.Size(66, 22)
        Me.labHomeLN4.TabIndex = 372
        Me.labHomeLN4.Text = "lname"
        '
        'labPos9
        '
        Me.labPos9.AutoSize = True
        Me.labPos9.BackColor = System.Drawing.Color.Transparent
        Me.labPos9.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos9.ForeColor = System.Drawing.Color.White
        Me.labPos9.Location = New System.Drawing.Point(698, 419)
        Me.labPos9.Name = "labPos9"
        Me.labPos9.Size = New System.Drawing.Size(110, 18)
        Me.labPos9.TabIndex = 371
        Me.labPos9.Text = "power forward"
        '
        'labHomeFN4
        '
        Me.labHomeFN4.AutoSize = True
        Me.labHomeFN4.BackColor = System.Drawing.Color.Transparent
        Me.labHomeFN4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeFN4.ForeColor = System.Drawing.Color.White
        Me.labHomeFN4.Location = New System.Drawing.Point(698, 395)
        Me.labHomeFN4.Name = "labHomeFN4"
        Me.labHomeFN4.Size = New System.Drawing.Size(67, 22)
        Me.labHomeFN4.TabIndex = 370
        Me.labHomeFN4.Text = "fname"
        '
        'labHomeNum4
        '
        Me.labHomeNum4.AutoSize = True
        Me.labHomeNum4.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNum4.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeNum4.ForeColor = System.Drawing.Color.White
        Me.labHomeNum4.Location = New System.Drawing.Point(619, 389)
        Me.labHomeNum4.Name = "labHomeNum4"
        Me.labHomeNum4.Size = New System.Drawing.Size(78, 56)
        Me.labHomeNum4.TabIndex = 369
        Me.labHomeNum4.Text = "55"
        '
        'labHomeLN3
        '
        Me.labHomeLN3.AutoSize = True
        Me.labHomeLN3.BackColor = System.Drawing.Color.Transparent
        Me.labHomeLN3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeLN3.ForeColor = System.Drawing.Color.White
        Me.labHomeLN3.Location = New System.Drawing.Point(761, 317)
        Me.labHomeLN3.Name = "labHomeLN3"
        Me.labHomeLN3.Size = New System.Drawing.Size(66, 22)
        Me.labHomeLN3.TabIndex = 368
        Me.labHomeLN3.Text = "lname"
        '
        'labPos8
        '
        Me.labPos8.AutoSize = True
        Me.labPos8.BackColor = System.Drawing.Color.Transparent
        Me.labPos8.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos8.ForeColor = System.Drawing.Color.White
        Me.labPos8.Location = New System.Drawing.Point(698, 341)
        Me.labPos8.Name = "labPos8"
        Me.labPos8.Size = New System.Drawing.Size(102, 18)
        Me.labPos8.TabIndex = 367
        Me.labPos8.Text = "small forward"
        '
        'labHomeFN3
        '
        Me.labHomeFN3.AutoSize = True
        Me.labHomeFN3.BackColor = System.Drawing.Color.Transparent
        Me.labHomeFN3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeFN3.ForeColor = System.Drawing.Color.White
        Me.labHomeFN3.Location = New System.Drawing.Point(698, 317)
        Me.labHomeFN3.Name = "labHomeFN3"
        Me.labHomeFN3.Size = New System.Drawing.Size(67, 22)
        Me.labHomeFN3.TabIndex = 366
        Me.labHomeFN3.Text = "fname"
        '
        'labHomeNum3
        '
        Me.labHomeNum3.AutoSize = True
        Me.labHomeNum3.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNum3.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeNum3.ForeColor = System.Drawing.Color.White
        Me.labHomeNum3.Location = New System.Drawing.Point(619, 311)
        Me.labHomeNum3.Name = "labHomeNum3"
        Me.labHomeNum3.Size = New System.Drawing.Size(78, 56)
        Me.labHomeNum3.TabIndex = 365
        Me.labHomeNum3.Text = "55"
        '
        'labHomeLN2
        '
        Me.labHomeLN2.AutoSize = True
        Me.labHomeLN2.BackColor = System.Drawing.Color.Transparent
        Me.labHomeLN2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeLN2.ForeColor = System.Drawing.Color.White
        Me.labHomeLN2.Location = New System.Drawing.Point(761, 239)
        Me.labHomeLN2.Name = "labHomeLN2"
        Me.labHomeLN2.Size = New System.Drawing.Size(66, 22)
        Me.labHomeLN2.TabIndex = 364
        Me.labHomeLN2.Text = "lname"
        '
        'labPos7
        '
        Me.labPos7.AutoSize = True
        Me.labPos7.BackColor = System.Drawing.Color.Transparent
        Me.labPos7.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos7.ForeColor = System.Drawing.Color.White
        Me.labPos7.Location = New System.Drawing.Point(698, 263)
        Me.labPos7.Name = "labPos7"
        Me.labPos7.Size = New System.Drawing.Size(115, 18)
        Me.labPos7.TabIndex = 363
        Me.labPos7.Text = "shooting guard"
        '
        'labHomeFN2
        '
        Me.labHomeFN2.AutoSize = True
        Me.labHomeFN2.BackColor = System.Drawing.Color.Transparent
        Me.labHomeFN2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeFN2.ForeColor = System.Drawing.Color.White
        Me.labHomeFN2.Location = New System.Drawing.Point(698, 239)
        Me.labHomeFN2.Name = "labHomeFN2"
        Me.labHomeFN2.Size = New System.Drawing.Size(67, 22)
        Me.labHomeFN2.TabIndex = 362
        Me.labHomeFN2.Text = "fname"
        '
        'labHomeNum2
        '
        Me.labHomeNum2.AutoSize = True
        Me.labHomeNum2.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNum2.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeNum2.ForeColor = System.Drawing.Color.White
        Me.labHomeNum2.Location = New System.Drawing.Point(619, 233)
        Me.labHomeNum2.Name = "labHomeNum2"
        Me.labHomeNum2.Size = New System.Drawing.Size(78, 56)
        Me.labHomeNum2.TabIndex = 361
        Me.labHomeNum2.Text = "55"
        '
        'labHomeLN1
        '
        Me.labHomeLN1.AutoSize = True
        Me.labHomeLN1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeLN1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeLN1.ForeColor = System.Drawing.Color.White
        Me.labHomeLN1.Location = New System.Drawing.Point(761, 161)
        Me.labHomeLN1.Name = "labHomeLN1"
        Me.labHomeLN1.Size = New System.Drawing.Size(66, 22)
        Me.labHomeLN1.TabIndex = 360
        Me.labHomeLN1.Text = "lname"
        '
        'labPos6
        '
        Me.labPos6.AutoSize = True
        Me.labPos6.BackColor = System.Drawing.Color.Transparent
        Me.labPos6.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos6.ForeColor = System.Drawing.Color.White
        Me.labPos6.Location = New System.Drawing.Point(698, 185)
        Me.labPos6.Name = "labPos6"
        Me.labPos6.Size = New System.Drawing.Size(89, 18)
        Me.labPos6.TabIndex = 359
        Me.labPos6.Text = "point guard"
        '
        'labHomeFN1
        '
        Me.labHomeFN1.AutoSize = True
        Me.labHomeFN1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeFN1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeFN1.ForeColor = System.Drawing.Color.White
        Me.labHomeFN1.Location = New System.Drawing.Point(698, 161)
        Me.labHomeFN1.Name = "labHomeFN1"
        Me.labHomeFN1.Size = New System.Drawing.Size(67, 22)
        Me.labHomeFN1.TabIndex = 358
        Me.labHomeFN1.Text = "fname"
        '
        'labHomeNum1
        '
        Me.labHomeNum1.AutoSize = True
        Me.labHomeNum1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeNum1.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeNum1.ForeColor = System.Drawing.Color.White
        Me.labHomeNum1.Location = New System.Drawing.Point(619, 155)
        Me.labHomeNum1.Name = "labHomeNum1"
        Me.labHomeNum1.Size = New System.Drawing.Size(78, 56)
        Me.labHomeNum1.TabIndex = 357
        Me.labHomeNum1.Text = "55"
        '
        'imgHomePlayer5
        '
        Me.imgHomePlayer5.BackColor = System.Drawing.Color.Transparent
        Me.imgHomePlayer5.Location = New System.Drawing.Point(561, 459)
        Me.imgHomePlayer5.Name = "imgHomePlayer5"
        Me.imgHomePlayer5.Size = New System.Drawing.Size(52, 72)
        Me.imgHomePlayer5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomePlayer5.TabIndex = 356
        Me.imgHomePlayer5.TabStop = False
        '
        'imgHomePlayer4
        '
        Me.imgHomePlayer4.BackColor = System.Drawing.Color.Transparent
        Me.imgHomePlayer4.Location = New System.Drawing.Point(561, 381)
        Me.imgHomePlayer4.Name = "imgHomePlayer4"
        Me.imgHomePlayer4.Size = New System.Drawing.Size(52, 72)
        Me.imgHomePlayer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomePlayer4.TabIndex = 355
        Me.imgHomePlayer4.TabStop = False
        '
        'imgHomePlayer3
        '
        Me.imgHomePlayer3.BackColor = System.Drawing.Color.Transparent
        Me.imgHomePlayer3.Location = New System.Drawing.Point(561, 303)
        Me.imgHomePlayer3.Name = "imgHomePlayer3"
        Me.imgHomePlayer3.Size = New System.Drawing.Size(52, 72)
        Me.imgHomePlayer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomePlayer3.TabIndex = 354
        Me.imgHomePlayer3.TabStop = False
        '
        'imgHomePlayer2
        '
        Me.imgHomePlayer2.BackColor = System.Drawing.Color.Transparent
        Me.imgHomePlayer2.Location = New System.Drawing.Point(561, 225)
        Me.imgHomePlayer2.Name = "imgHomePlayer2"
        Me.imgHomePlayer2.Size = New System.Drawing.Size(52, 72)
        Me.imgHomePlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomePlayer2.TabIndex = 353
        Me.imgHomePlayer2.TabStop = False
        '
        'imgHomePlayer1
        '
        Me.imgHomePlayer1.BackColor = System.Drawing.Color.Transparent
        Me.imgHomePlayer1.Location = New System.Drawing.Point(561, 147)
        Me.imgHomePlayer1.Name = "imgHomePlayer1"
        Me.imgHomePlayer1.Size = New System.Drawing.Size(52, 72)
        Me.imgHomePlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomePlayer1.TabIndex = 352
        Me.imgHomePlayer1.TabStop = False
        '
        'labAwayLN5
        '
        Me.labAwayLN5.AutoSize = True
        Me.labAwayLN5.BackColor = System.Drawing.Color.Transparent
        Me.labAwayLN5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayLN5.ForeColor = System.Drawing.Color.White
        Me.labAwayLN5.Location = New System.Drawing.Point(309, 473)
        Me.labAwayLN5.Name = "labAwayLN5"
        Me.labAwayLN5.Size = New System.Drawing.Size(66, 22)
        Me.labAwayLN5.TabIndex = 351
        Me.labAwayLN5.Text = "lname"
        '
        'labPos5
        '
        Me.labPos5.AutoSize = True
        Me.labPos5.BackColor = System.Drawing.Color.Transparent
        Me.labPos5.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos5.ForeColor = System.Drawing.Color.White
        Me.labPos5.Location = New System.Drawing.Point(268, 497)
        Me.labPos5.Name = "labPos5"
        Me.labPos5.Size = New System.Drawing.Size(54, 18)
        Me.labPos5.TabIndex = 350
        Me.labPos5.Text = "center"
        '
        'labAwayFN5
        '
        Me.labAwayFN5.AutoSize = True
        Me.labAwayFN5.BackColor = System.Drawing.Color.Transparent
        Me.labAwayFN5.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayFN5.ForeColor = System.Drawing.Color.White
        Me.labAwayFN5.Location = New System.Drawing.Point(246, 473)
        Me.labAwayFN5.Name = "labAwayFN5"
        Me.labAwayFN5.Size = New System.Drawing.Size(67, 22)
        Me.labAwayFN5.TabIndex = 349
        Me.labAwayFN5.Text = "fname"
        '
        'labAwayNum5
        '
        Me.labAwayNum5.AutoSize = True
        Me.labAwayNum5.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNum5.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayNum5.ForeColor = System.Drawing.Color.White
        Me.labAwayNum5.Location = New System.Drawing.Point(167, 467)
        Me.labAwayNum5.Name = "labAwayNum5"
        Me.labAwayNum5.Size = New System.Drawing.Size(78, 56)
        Me.labAwayNum5.TabIndex = 348
        Me.labAwayNum5.Text = "55"
        '
        'labAwayLN4
        '
        Me.labAwayLN4.AutoSize = True
        Me.labAwayLN4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayLN4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayLN4.ForeColor = System.Drawing.Color.White
        Me.labAwayLN4.Location = New System.Drawing.Point(309, 395)
        Me.labAwayLN4.Name = "labAwayLN4"
        Me.labAwayLN4.Size = New System.Drawing.Size(66, 22)
        Me.labAwayLN4.TabIndex = 347
        Me.labAwayLN4.Text = "lname"
        '
        'labPos4
        '
        Me.labPos4.AutoSize = True
        Me.labPos4.BackColor = System.Drawing.Color.Transparent
        Me.labPos4.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos4.ForeColor = System.Drawing.Color.White
        Me.labPos4.Location = New System.Drawing.Point(246, 419)
        Me.labPos4.Name = "labPos4"
        Me.labPos4.Size = New System.Drawing.Size(110, 18)
        Me.labPos4.TabIndex = 346
        Me.labPos4.Text = "power forward"
        '
        'labAwayFN4
        '
        Me.labAwayFN4.AutoSize = True
        Me.labAwayFN4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayFN4.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayFN4.ForeColor = System.Drawing.Color.White
        Me.labAwayFN4.Location = New System.Drawing.Point(246, 395)
        Me.labAwayFN4.Name = "labAwayFN4"
        Me.labAwayFN4.Size = New System.Drawing.Size(67, 22)
        Me.labAwayFN4.TabIndex = 345
        Me.labAwayFN4.Text = "fname"
        '
        'labAwayNum4
        '
        Me.labAwayNum4.AutoSize = True
        Me.labAwayNum4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNum4.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayNum4.ForeColor = System.Drawing.Color.White
        Me.labAwayNum4.Location = New System.Drawing.Point(167, 389)
        Me.labAwayNum4.Name = "labAwayNum4"
        Me.labAwayNum4.Size = New System.Drawing.Size(78, 56)
        Me.labAwayNum4.TabIndex = 344
        Me.labAwayNum4.Text = "55"
        '
        'labAwayLN3
        '
        Me.labAwayLN3.AutoSize = True
        Me.labAwayLN3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayLN3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayLN3.ForeColor = System.Drawing.Color.White
        Me.labAwayLN3.Location = New System.Drawing.Point(309, 317)
        Me.labAwayLN3.Name = "labAwayLN3"
        Me.labAwayLN3.Size = New System.Drawing.Size(66, 22)
        Me.labAwayLN3.TabIndex = 343
        Me.labAwayLN3.Text = "lname"
        '
        'labPos3
        '
        Me.labPos3.AutoSize = True
        Me.labPos3.BackColor = System.Drawing.Color.Transparent
        Me.labPos3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos3.ForeColor = System.Drawing.Color.White
        Me.labPos3.Location = New System.Drawing.Point(246, 341)
        Me.labPos3.Name = "labPos3"
        Me.labPos3.Size = New System.Drawing.Size(102, 18)
        Me.labPos3.TabIndex = 342
        Me.labPos3.Text = "small forward"
        '
        'labAwayFN3
        '
        Me.labAwayFN3.AutoSize = True
        Me.labAwayFN3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayFN3.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayFN3.ForeColor = System.Drawing.Color.White
        Me.labAwayFN3.Location = New System.Drawing.Point(246, 317)
        Me.labAwayFN3.Name = "labAwayFN3"
        Me.labAwayFN3.Size = New System.Drawing.Size(67, 22)
        Me.labAwayFN3.TabIndex = 341
        Me.labAwayFN3.Text = "fname"
        '
        'labAwayNum3
        '
        Me.labAwayNum3.AutoSize = True
        Me.labAwayNum3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNum3.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayNum3.ForeColor = System.Drawing.Color.White
        Me.labAwayNum3.Location = New System.Drawing.Point(167, 311)
        Me.labAwayNum3.Name = "labAwayNum3"
        Me.labAwayNum3.Size = New System.Drawing.Size(78, 56)
        Me.labAwayNum3.TabIndex = 340
        Me.labAwayNum3.Text = "55"
        '
        'labAwayLN2
        '
        Me.labAwayLN2.AutoSize = True
        Me.labAwayLN2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayLN2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayLN2.ForeColor = System.Drawing.Color.White
        Me.labAwayLN2.Location = New System.Drawing.Point(309, 239)
        Me.labAwayLN2.Name = "labAwayLN2"
        Me.labAwayLN2.Size = New System.Drawing.Size(66, 22)
        Me.labAwayLN2.TabIndex = 339
        Me.labAwayLN2.Text = "lname"
        '
        'labPos2
        '
        Me.labPos2.AutoSize = True
        Me.labPos2.BackColor = System.Drawing.Color.Transparent
        Me.labPos2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos2.ForeColor = System.Drawing.Color.White
        Me.labPos2.Location = New System.Drawing.Point(246, 263)
        Me.labPos2.Name = "labPos2"
        Me.labPos2.Size = New System.Drawing.Size(115, 18)
        Me.labPos2.TabIndex = 338
        Me.labPos2.Text = "shooting guard"
        '
        'labAwayFN2
        '
        Me.labAwayFN2.AutoSize = True
        Me.labAwayFN2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayFN2.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayFN2.ForeColor = System.Drawing.Color.White
        Me.labAwayFN2.Location = New System.Drawing.Point(246, 239)
        Me.labAwayFN2.Name = "labAwayFN2"
        Me.labAwayFN2.Size = New System.Drawing.Size(67, 22)
        Me.labAwayFN2.TabIndex = 337
        Me.labAwayFN2.Text = "fname"
        '
        'labAwayNum2
        '
        Me.labAwayNum2.AutoSize = True
        Me.labAwayNum2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNum2.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayNum2.ForeColor = System.Drawing.Color.White
        Me.labAwayNum2.Location = New System.Drawing.Point(167, 233)
        Me.labAwayNum2.Name = "labAwayNum2"
        Me.labAwayNum2.Size = New System.Drawing.Size(78, 56)
        Me.labAwayNum2.TabIndex = 336
        Me.labAwayNum2.Text = "55"
        '
        'labAwayLN1
        '
        Me.labAwayLN1.AutoSize = True
        Me.labAwayLN1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayLN1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayLN1.ForeColor = System.Drawing.Color.White
        Me.labAwayLN1.Location = New System.Drawing.Point(309, 161)
        Me.labAwayLN1.Name = "labAwayLN1"
        Me.labAwayLN1.Size = New System.Drawing.Size(66, 22)
        Me.labAwayLN1.TabIndex = 335
        Me.labAwayLN1.Text = "lname"
        '
        'labPos1
        '
        Me.labPos1.AutoSize = True
        Me.labPos1.BackColor = System.Drawing.Color.Transparent
        Me.labPos1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPos1.ForeColor = System.Drawing.Color.White
        Me.labPos1.Location = New System.Drawing.Point(246, 185)
        Me.labPos1.Name = "labPos1"
        Me.labPos1.Size = New System.Drawing.Size(89, 18)
        Me.labPos1.TabIndex = 334
        Me.labPos1.Text = "point guard"
        '
        'labAwayFN1
        '
        Me.labAwayFN1.AutoSize = True
        Me.labAwayFN1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayFN1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayFN1.ForeColor = System.Drawing.Color.White
        Me.labAwayFN1.Location = New System.Drawing.Point(246, 161)
        Me.labAwayFN1.Name = "labAwayFN1"
        Me.labAwayFN1.Size = New System.Drawing.Size(67, 22)
        Me.labAwayFN1.TabIndex = 333
        Me.labAwayFN1.Text = "fname"
        '
        'labAwayNum1
        '
        Me.labAwayNum1.AutoSize = True
        Me.labAwayNum1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayNum1.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayNum1.ForeColor = System.Drawing.Color.White
        Me.labAwayNum1.Location = New System.Drawing.Point(167, 155)
        Me.labAwayNum1.Name = "labAwayNum1"
        Me.labAwayNum1.Size = New System.Drawing.Size(78, 56)
        Me.labAwayNum1.TabIndex = 332
        Me.labAwayNum1.Text = "55"
        '
        'imgAwayPlayer5
        '
        Me.imgAwayPlayer5.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayPlayer5.Location = New System.Drawing.Point(109, 459)
        Me.imgAwayPlayer5.Name = "imgAwayPlayer5"
        Me.imgAwayPlayer5.Size = New System.Drawing.Size(52, 72)
        Me.imgAwayPlayer5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayPlayer5.TabIndex = 331
        Me.imgAwayPlayer5.TabStop = False
        '
        'imgAwayPlayer4
        '
        Me.imgAwayPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayPlayer4.Location = New System.Drawing.Point(109, 381)
        Me.imgAwayPlayer4.Name = "imgAwayPlayer4"
        Me.imgAwayPlayer4.Size = New System.Drawing.Size(52, 72)
        Me.imgAwayPlayer4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayPlayer4.TabIndex = 330
        Me.imgAwayPlayer4.TabStop = False
        '
        'imgAwayPlayer3
        '
        Me.imgAwayPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayPlayer3.Location = New System.Drawing.Point(109, 303)
        Me.imgAwayPlayer3.Name = "imgAwayPlayer3"
        Me.imgAwayPlayer3.Size = New System.Drawing.Size(52, 72)
        Me.imgAwayPlayer3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayPlayer3.TabIndex = 329
        Me.imgAwayPlayer3.TabStop = False
        '
        'imgAwayPlayer2
        '
        Me.imgAwayPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayPlayer2.Location = New System.Drawing.Point(109, 225)
        Me.imgAwayPlayer2.Name = "imgAwayPlayer2"
        Me.imgAwayPlayer2.Size = New System.Drawing.Size(52, 72)
        Me.imgAwayPlayer2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayPlayer2.TabIndex = 328
        Me.imgAwayPlayer2.TabStop = False
        '
        'imgAwayPlayer1
        '
        Me.imgAwayPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayPlayer1.Location = New System.Drawing.Point(109, 147)
        Me.imgAwayPlayer1.Name = "imgAwayPlayer1"
        Me.imgAwayPlayer1.Size = New System.Drawing.Size(52, 72)
        Me.imgAwayPlayer1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayPlayer1.TabIndex = 327
        Me.imgAwayPlayer1.TabStop = False
        '
        'labHomeTeam1
        '
        Me.labHomeTeam1.AutoSize = True
        Me.labHomeTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam1.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam1.Location = New System.Drawing.Point(681, 92)
        Me.labHomeTeam1.Name = "labHomeTeam1"
        Me.labHomeTeam1.Size = New System.Drawing.Size(130, 24)
        Me.labHomeTeam1.TabIndex = 326
        Me.labHomeTeam1.Text = "HOMETEAM"
        '
        'labAwayTeam1
        '
        Me.labAwayTeam1.AutoSize = True
        Me.labAwayTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam1.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam1.Location = New System.Drawing.Point(232, 92)
        Me.labAwayTeam1.Name = "labAwayTeam1"
        Me.labAwayTeam1.Size = New System.Drawing.Size(133, 24)
        Me.labAwayTeam1.TabIndex = 325
        Me.labAwayTeam1.Text = "AWAYTEAM"
        '
        'labHomeTeam0
        '
        Me.labHomeTeam0.AutoSize = True
        Me.labHomeTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam0.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam0.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam0.Location = New System.Drawing.Point(681, 68)
        Me.labHomeTeam0.Name = "labHomeTeam0"
        Me.labHomeTeam0.Size = New System.Drawing.Size(102, 24)
        Me.labHomeTeam0.TabIndex = 324
        Me.labHomeTeam0.Text = "homecity"
        '
        'labAwayTeam0
        '
        Me.labAwayTeam0.AutoSize = True
        Me.labAwayTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam0.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam0.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam0.Location = New System.Drawing.Point(232, 68)
        Me.labAwayTeam0.Name = "labAwayTeam0"
        Me.labAwayTeam0.Size = New System.Drawing.Size(95, 24)
        Me.labAwayTeam0.TabIndex = 323
        Me.labAwayTeam0.Text = "awaycity"
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.Location = New System.Drawing.Point(600, 58)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(75, 75)
        Me.imgHomeLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo.TabIndex = 322
        Me.imgHomeLogo.TabStop = False
        '
        'imgAwayLogo
        '
        Me.imgAwayLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo.Location = New System.Drawing.Point(151, 58)
        Me.imgAwayLogo.Name = "imgAwayLogo"
        Me.imgAwayLogo.Size = New System.Drawing.Size(75, 75)
        Me.imgAwayLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayLogo.TabIndex = 321
        Me.imgAwayLogo.TabStop = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butCancel.Location = New System.Drawing.Point(510, 556)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(101, 21)
        Me.butCancel.TabIndex = 320
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butTipOff
        '
        Me.butTipOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.butTipOff.FlatAppearance.BorderSize = 0
        Me.butTipOff.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butTipOff.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butTipOff.Location = New System.Drawing.Point(409, 556)
        Me.butTipOff.Name = "butTipOff"
        Me.butTipOff.Size = New System.Drawing.Size(101, 21)
        Me.butTipOff.TabIndex = 319
        Me.butTipOff.Text = "Tip Off"
        Me.butTipOff.UseVisualStyleBackColor = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(84, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(846, 591)
        Me.imgBase.TabIndex = 378
        Me.imgBase.TabStop = False
        '
        'imgKeys
        '
        Me.imgKeys.BackColor = System.Drawing.Color.Transparent
        Me.imgKeys.Image = CType(resources.GetObject("imgKeys.Image"), System.Drawing.Image)
        Me.imgKeys.Location = New System.Drawing.Point(1022, 0)
        Me.imgKeys.Name = "imgKeys"
        Me.imgKeys.Size = New System.Drawing.Size(400, 591)
        Me.imgKeys.TabIndex = 379
        Me.imgKeys.TabStop = False
        '
        'labAwaySchool
        '
        Me.labAwaySchool.AutoSize = True
        Me.labAwaySchool.BackColor = System.Drawing.Color.Transparent
        Me.labAwaySchool.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwaySchool.ForeColor = System.Drawing.Color.White
        Me.labAwaySchool.Location = New System.Drawing.Point(1044, 140)
        Me.labAwaySchool.Name = "labAwaySchool"
        Me.labAwaySchool.Size = New System.Drawing.Size(133, 24)
        Me.labAwaySchool.TabIndex = 326
        Me.labAwaySchool.Text = "AWAYTEAM"
        '
        'labHomeSchool
        '
        Me.labHomeSchool.AutoSize = True
        Me.labHomeSchool.BackColor = System.Drawing.Color.Transparent
        Me.labHomeSchool.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeSchool.ForeColor = System.Drawing.Color.White
        Me.labHomeSchool.Location = New System.Drawing.Point(1044, 343)
        Me.labHomeSchool.Name = "labHomeSchool"
        Me.labHomeSchool.Size = New System.Drawing.Size(130, 24)
        Me.labHomeSchool.TabIndex = 327
        Me.labHomeSchool.Text = "HOMETEAM"
        '
        'labVisitorKey1
        '
        Me.labVisitorKey1.BackColor = System.Drawing.Color.Transparent
        Me.labVisitorKey1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitorKey1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVisitorKey1.Location = New System.Drawing.Point(1075, 185)
        Me.labVisitorKey1.Name = "labVisitorKey1"
        Me.labVisitorKey1.Size = New System.Drawing.Size(320, 30)
        Me.labVisitorKey1.TabIndex = 328
        Me.labVisitorKey1.Text = "Key"
        '
        'labVisitorKey2
        '
        Me.labVisitorKey2.BackColor = System.Drawing.Color.Transparent
        Me.labVisitorKey2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitorKey2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVisitorKey2.Location = New System.Drawing.Point(1075, 225)
        Me.labVisitorKey2.Name = "labVisitorKey2"
        Me.labVisitorKey2.Size = New System.Drawing.Size(320, 30)
        Me.labVisitorKey2.TabIndex = 329
        Me.labVisitorKey2.Text = "Key"
        '
        'labVisitorKey3
        '
        Me.labVisitorKey3.BackColor = System.Drawing.Color.Transparent
        Me.labVisitorKey3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitorKey3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVisitorKey3.Location = New System.Drawing.Point(1075, 265)
        Me.labVisitorKey3.Name = "labVisitorKey3"
        Me.labVisitorKey3.Size = New System.Drawing.Size(320, 30)
        Me.labVisitorKey3.TabIndex = 330
        Me.labVisitorKey3.Text = "Key"
        '
        'labHomeKey1
        '
        Me.labHomeKey1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeKey1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeKey1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeKey1.Location = New System.Drawing.Point(1075, 389)
        Me.labHomeKey1.Name = "labHomeKey1"
        Me.labHomeKey1.Size = New System.Drawing.Size(320, 30)
        Me.labHomeKey1.TabIndex = 331
        Me.labHomeKey1.Text = "Key"
        '
        'labHomeKey2
        '
        Me.labHomeKey2.BackColor = System.Drawing.Color.Transparent
        Me.labHomeKey2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeKey2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeKey2.Location = New System.Drawing.Point(1075, 429)
        Me.labHomeKey2.Name = "labHomeKey2"
        Me.labHomeKey2.Size = New System.Drawing.Size(320, 30)
        Me.labHomeKey2.TabIndex = 332
        Me.labHomeKey2.Text = "Key"
        '
        'labHomeKey3
        '
        Me.labHomeKey3.BackColor = System.Drawing.Color.Transparent
        Me.labHomeKey3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeKey3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeKey3.Location = New System.Drawing.Point(1075, 469)
        Me.labHomeKey3.Name = "labHomeKey3"
        Me.labHomeKey3.Size = New System.Drawing.Size(320, 30)
        Me.labHomeKey3.TabIndex = 333
        Me.labHomeKey3.Text = "Key"
        '
        'frmPreGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.imgBBS)
        Me.Controls.Add(Me.imgTourn)
        Me.Controls.Add(Me.labHomeKey3)
        Me.Controls.Add(Me.labHomeKey2)
        Me.Controls.Add(Me.labHomeKey1)
        Me.Controls.Add(Me.labHomeLN5)
        Me.Controls.Add(Me.labVisitorKey3)
        Me.Controls.Add(Me.labPos10)
        Me.Controls.Add(Me.labVisitorKey2)
        Me.Controls.Add(Me.labHomeFN5)
        Me.Controls.Add(Me.labVisitorKey1)
        Me.Controls.Add(Me.labHomeNum5)
        Me.Controls.Add(Me.labHomeSchool)
        Me.Controls.Add(Me.labAwaySchool)
        Me.Controls.Add(Me.labHomeLN4)
        Me.Controls.Add(Me.labPos9)
        Me.Controls.Add(Me.labHomeFN4)
        Me.Controls.Add(Me.labHomeNum4)
        Me.Controls.Add(Me.labHomeLN3)
        Me.Controls.Add(Me.labPos8)
        Me.Controls.Add(Me.labHomeFN3)
        Me.Controls.Add(Me.labHomeNum3)
        Me.Controls.Add(Me.labHomeLN2)
        Me.Controls.Add(Me.labPos7)
        Me.Controls.Add(Me.labHomeFN2)
        Me.Controls.Add(Me.labHomeNum2)
        Me.Controls.Add(Me.labHomeLN1)
        Me.Controls.Add(Me.labPos6)
        Me.Controls.Add(Me.labHomeFN1)
        Me.Controls.Add(Me.labHomeNum1)
        Me.Controls.Add(Me.imgHomePlayer5)
        Me.Controls.Add(Me.imgHomePlayer4)
        Me.Controls.Add(Me.imgHomePlayer3)
        Me.Controls.Add(Me.imgHomePlayer2)
        Me.Controls.Add(Me.imgHomePlayer1)
        Me.Controls.Add(Me.labAwayLN5)
        Me.Controls.Add(Me.labPos5)
        Me.Controls.Add(Me.labAwayFN5)
        Me.Controls.Add(Me.labAwayNum5)
        Me.Controls.Add(Me.labAwayLN4)
        Me.Controls.Add(Me.labPos4)
        Me.Controls.Add(Me.labAwayFN4)
        Me.Controls.Add(Me.labAwayNum4)
        Me.Controls.Add(Me.labAwayLN3)
        Me.Controls.Add(Me.labPos3)
        Me.Controls.Add(Me.labAwayFN3)
        Me.Controls.Add(Me.labAwayNum3)
        Me.Controls.Add(Me.labAwayLN2)
        Me.Controls.Add(Me.labPos2)
        Me.Controls.Add(Me.labAwayFN2)
        Me.Controls.Add(Me.labAwayNum2)
        Me.Controls.Add(Me.labAwayLN1)
        Me.Controls.Add(Me.labPos1)
        Me.Controls.Add(Me.labAwayFN1)
        Me.Controls.Add(Me.labAwayNum1)
        Me.Controls.Add(Me.imgAwayPlayer5)
        Me.Controls.Add(Me.imgAwayPlayer4)
        Me.Controls.Add(Me.imgAwayPlayer3)
        Me.Controls.Add(Me.imgAwayPlayer2)
        Me.Controls.Add(Me.imgAwayPlayer1)
        Me.Controls.Add(Me.labHomeTeam1)
        Me.Controls.Add(Me.labAwayTeam1)
        Me.Controls.Add(Me.labHomeTeam0)
        Me.Controls.Add(Me.labAwayTeam0)
        Me.Controls.Add(Me.imgHomeLogo)
        Me.Controls.Add(Me.imgAwayLogo)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butTipOff)
        Me.Controls.Add(Me.imgBase)
        Me.Controls.Add(Me.imgKeys)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmPreGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgTourn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBBS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomePlayer5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomePlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomePlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomePlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomePlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayPlayer5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayPlayer4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayPlayer3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgTourn As System.Windows.Forms.PictureBox
    Friend WithEvents imgBBS As System.Windows.Forms.PictureBox
    Friend WithEvents labHomeLN5 As System.Windows.Forms.Label
    Friend WithEvents labPos10 As System.Windows.Forms.Label
    Friend WithEvents labHomeFN5 As System.Windows.Forms.Label
    Friend WithEvents labHomeNum5 As System.Windows.Forms.Label
    Friend WithEvents labHomeLN4 As System.Windows.Forms.Label
    Friend WithEvents labPos9 As System.Windows.Forms.Label
    Friend WithEvents labHomeFN4 As System.Windows.Forms.Label
    Friend WithEvents labHomeNum4 As System.Windows.Forms.Label
    Friend WithEvents labHomeLN3 As System.Windows.Forms.Label
    Friend WithEvents labPos8 As System.Windows.Forms.Label
    Friend WithEvents labHomeFN3 As System.Windows.Forms.Label
    Friend WithEvents labHomeNum3 As System.Windows.Forms.Label
    Friend WithEvents labHomeLN2 As System.Windows.Forms.Label
    Friend WithEvents labPos7 As System.Windows.Forms.Label
    Friend WithEvents labHomeFN2 As System.Windows.Forms.Label
    Friend WithEvents labHomeNum2 As System.Windows.Forms.Label
    Friend WithEvents labHomeLN1 As System.Windows.Forms.Label
    Friend WithEvents labPos6 As System.Windows.Forms.Label
    Friend WithEvents labHomeFN1 As System.Windows.Forms.Label
    Friend WithEvents labHomeNum1 As System.Windows.Forms.Label
    Friend WithEvents imgHomePlayer5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomePlayer4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomePlayer3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomePlayer2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomePlayer1 As System.Windows.Forms.PictureBox
    Friend WithEvents labAwayLN5 As System.Windows.Forms.Label
    Friend WithEvents labPos5 As System.Windows.Forms.Label
    Friend WithEvents labAwayFN5 As System.Windows.Forms.Label
    Friend WithEvents labAwayNum5 As System.Windows.Forms.Label
    Friend WithEvents labAwayLN4 As System.Windows.Forms.Label
    Friend WithEvents labPos4 As System.Windows.Forms.Label
    Friend WithEvents labAwayFN4 As System.Windows.Forms.Label
    Friend WithEvents labAwayNum4 As System.Windows.Forms.Label
    Friend WithEvents labAwayLN3 As System.Windows.Forms.Label
    Friend WithEvents labPos3 As System.Windows.Forms.Label
    Friend WithEvents labAwayFN3 As System.Windows.Forms.Label
    Friend WithEvents labAwayNum3 As System.Windows.Forms.Label
    Friend WithEvents labAwayLN2 As System.Windows.Forms.Label
    Friend WithEvents labPos2 As System.Windows.Forms.Label
    Friend WithEvents labAwayFN2 As System.Windows.Forms.Label
    Friend WithEvents labAwayNum2 As System.Windows.Forms.Label
    Friend WithEvents labAwayLN1 As System.Windows.Forms.Label
    Friend WithEvents labPos1 As System.Windows.Forms.Label
    Friend WithEvents labAwayFN1 As System.Windows.Forms.Label
    Friend WithEvents labAwayNum1 As System.Windows.Forms.Label
    Friend WithEvents imgAwayPlayer5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayPlayer4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayPlayer3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayPlayer2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayPlayer1 As System.Windows.Forms.PictureBox
    Friend WithEvents labHomeTeam1 As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam1 As System.Windows.Forms.Label
    Friend WithEvents labHomeTeam0 As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam0 As System.Windows.Forms.Label
    Friend WithEvents imgHomeLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayLogo As System.Windows.Forms.PictureBox
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butTipOff As System.Windows.Forms.Button
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgKeys As System.Windows.Forms.PictureBox
    Friend WithEvents labAwaySchool As System.Windows.Forms.Label
    Friend WithEvents labHomeSchool As System.Windows.Forms.Label
    Friend WithEvents labVisitorKey1 As System.Windows.Forms.Label
    Friend WithEvents labVisitorKey2 As System.Windows.Forms.Label
    Friend WithEvents labVisitorKey3 As System.Windows.Forms.Label
    Friend WithEvents labHomeKey1 As System.Windows.Forms.Label
    Friend WithEvents labHomeKey2 As System.Windows.Forms.Label
    Friend WithEvents labHomeKey3 As System.Windows.Forms.Label
End Class
