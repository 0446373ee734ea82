<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoutReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoutReport))
        Me.labHomePlayer4 = New System.Windows.Forms.Label()
        Me.labHomePlayer3 = New System.Windows.Forms.Label()
        Me.labHomePlayer2 = New System.Windows.Forms.Label()
        Me.labHomePlayer1 = New System.Windows.Forms.Label()
        Me.labHomePlayer0 = New System.Windows.Forms.Label()
        Me.labHomeStat5 = New System.Windows.Forms.Label()
        Me.labHomeStat4 = New System.Windows.Forms.Label()
        Me.labHomeStat3 = New System.Windows.Forms.Label()
        Me.labHomeStat2 = New System.Windows.Forms.Label()
        Me.labHomeStat1 = New System.Windows.Forms.Label()
        Me.labHomeStat0 = New System.Windows.Forms.Label()
        Me.labAwayPlayer4 = New System.Windows.Forms.Label()
        Me.labAwayPlayer3 = New System.Windows.Forms.Label()
        Me.labAwayPlayer2 = New System.Windows.Forms.Label()
        Me.labAwayPlayer1 = New System.Windows.Forms.Label()
        Me.labAwayPlayer0 = New System.Windows.Forms.Label()
        Me.labAwayStat5 = New System.Windows.Forms.Label()
        Me.labAwayStat4 = New System.Windows.Forms.Label()
        Me.labAwayStat3 = New System.Windows.Forms.Label()
        Me.labAwayStat2 = New System.Windows.Forms.Label()
        Me.labAwayStat1 = New System.Windows.Forms.Label()
        Me.labAwayStat0 = New System.Windows.Forms.Label()
        Me.imgHomeAdv5 = New System.Windows.Forms.PictureBox()
        Me.imgEqual5 = New System.Windows.Forms.PictureBox()
        Me.imgAwayAdv5 = New System.Windows.Forms.PictureBox()
        Me.imgHomeAdv4 = New System.Windows.Forms.PictureBox()
        Me.imgEqual4 = New System.Windows.Forms.PictureBox()
        Me.imgAwayAdv4 = New System.Windows.Forms.PictureBox()
        Me.imgHomeAdv3 = New System.Windows.Forms.PictureBox()
        Me.imgEqual3 = New System.Windows.Forms.PictureBox()
        Me.imgAwayAdv3 = New System.Windows.Forms.PictureBox()
        Me.imgHomeAdv2 = New System.Windows.Forms.PictureBox()
        Me.imgEqual2 = New System.Windows.Forms.PictureBox()
        Me.imgAwayAdv2 = New System.Windows.Forms.PictureBox()
        Me.imgHomeAdv1 = New System.Windows.Forms.PictureBox()
        Me.imgEqual1 = New System.Windows.Forms.PictureBox()
        Me.imgAwayAdv1 = New System.Windows.Forms.PictureBox()
        Me.imgHomeAdv0 = New System.Windows.Forms.PictureBox()
        Me.imgEqual0 = New System.Windows.Forms.PictureBox()
        Me.imgAwayAdv0 = New System.Windows.Forms.PictureBox()
        Me.labTeamReport = New System.Windows.Forms.Label()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgTeamLogo = New System.Windows.Forms.PictureBox()
        Me.labOpponent4 = New System.Windows.Forms.Label()
        Me.labOpponent3 = New System.Windows.Forms.Label()
        Me.labOpponent2 = New System.Windows.Forms.Label()
        Me.labOpponent1 = New System.Windows.Forms.Label()
        Me.labOpponent0 = New System.Windows.Forms.Label()
        Me.labHomeRec = New System.Windows.Forms.Label()
        Me.labAwayRec = New System.Windows.Forms.Label()
        Me.labHome = New System.Windows.Forms.Label()
        Me.labAway = New System.Windows.Forms.Label()
        Me.labDate = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        CType(Me.imgHomeAdv5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEqual5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayAdv5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeAdv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEqual4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayAdv4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeAdv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEqual3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayAdv3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeAdv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEqual2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayAdv2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEqual1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayAdv1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeAdv0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgEqual0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayAdv0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labHomePlayer4
        '
        Me.labHomePlayer4.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlayer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomePlayer4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomePlayer4.Location = New System.Drawing.Point(409, 330)
        Me.labHomePlayer4.Name = "labHomePlayer4"
        Me.labHomePlayer4.Size = New System.Drawing.Size(230, 16)
        Me.labHomePlayer4.TabIndex = 458
        Me.labHomePlayer4.Text = "## FirstName LastName"
        '
        'labHomePlayer3
        '
        Me.labHomePlayer3.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlayer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomePlayer3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomePlayer3.Location = New System.Drawing.Point(409, 293)
        Me.labHomePlayer3.Name = "labHomePlayer3"
        Me.labHomePlayer3.Size = New System.Drawing.Size(230, 16)
        Me.labHomePlayer3.TabIndex = 457
        Me.labHomePlayer3.Text = "## FirstName LastName"
        '
        'labHomePlayer2
        '
        Me.labHomePlayer2.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlayer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomePlayer2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomePlayer2.Location = New System.Drawing.Point(409, 254)
        Me.labHomePlayer2.Name = "labHomePlayer2"
        Me.labHomePlayer2.Size = New System.Drawing.Size(230, 16)
        Me.labHomePlayer2.TabIndex = 456
        Me.labHomePlayer2.Text = "## FirstName LastName"
        '
        'labHomePlayer1
        '
        Me.labHomePlayer1.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlayer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomePlayer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomePlayer1.Location = New System.Drawing.Point(409, 215)
        Me.labHomePlayer1.Name = "labHomePlayer1"
        Me.labHomePlayer1.Size = New System.Drawing.Size(230, 16)
        Me.labHomePlayer1.TabIndex = 455
        Me.labHomePlayer1.Text = "## FirstName LastName"
        '
        'labHomePlayer0
        '
        Me.labHomePlayer0.BackColor = System.Drawing.Color.Transparent
        Me.labHomePlayer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomePlayer0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomePlayer0.Location = New System.Drawing.Point(409, 178)
        Me.labHomePlayer0.Name = "labHomePlayer0"
        Me.labHomePlayer0.Size = New System.Drawing.Size(230, 16)
        Me.labHomePlayer0.TabIndex = 454
        Me.labHomePlayer0.Text = "## FirstName LastName"
        '
        'labHomeStat5
        '
        Me.labHomeStat5.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStat5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeStat5.ForeColor = System.Drawing.Color.White
        Me.labHomeStat5.Location = New System.Drawing.Point(409, 383)
        Me.labHomeStat5.Name = "labHomeStat5"
        Me.labHomeStat5.Size = New System.Drawing.Size(230, 16)
        Me.labHomeStat5.TabIndex = 453
        Me.labHomeStat5.Text = "0-0 (0-0)"
        '
        'labHomeStat4
        '
        Me.labHomeStat4.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStat4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeStat4.ForeColor = System.Drawing.Color.White
        Me.labHomeStat4.Location = New System.Drawing.Point(409, 344)
        Me.labHomeStat4.Name = "labHomeStat4"
        Me.labHomeStat4.Size = New System.Drawing.Size(230, 16)
        Me.labHomeStat4.TabIndex = 452
        Me.labHomeStat4.Text = "0-0 (0-0)"
        '
        'labHomeStat3
        '
        Me.labHomeStat3.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStat3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeStat3.ForeColor = System.Drawing.Color.White
        Me.labHomeStat3.Location = New System.Drawing.Point(409, 307)
        Me.labHomeStat3.Name = "labHomeStat3"
        Me.labHomeStat3.Size = New System.Drawing.Size(230, 16)
        Me.labHomeStat3.TabIndex = 451
        Me.labHomeStat3.Text = "0-0 (0-0)"
        '
        'labHomeStat2
        '
        Me.labHomeStat2.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStat2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeStat2.ForeColor = System.Drawing.Color.White
        Me.labHomeStat2.Location = New System.Drawing.Point(409, 268)
        Me.labHomeStat2.Name = "labHomeStat2"
        Me.labHomeStat2.Size = New System.Drawing.Size(230, 16)
        Me.labHomeStat2.TabIndex = 450
        Me.labHomeStat2.Text = "0-0 (0-0)"
        '
        'labHomeStat1
        '
        Me.labHomeStat1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStat1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeStat1.ForeColor = System.Drawing.Color.White
        Me.labHomeStat1.Location = New System.Drawing.Point(409, 229)
        Me.labHomeStat1.Name = "labHomeStat1"
        Me.labHomeStat1.Size = New System.Drawing.Size(230, 16)
        Me.labHomeStat1.TabIndex = 449
        Me.labHomeStat1.Text = "0-0 (0-0)"
        '
        'labHomeStat0
        '
        Me.labHomeStat0.BackColor = System.Drawing.Color.Transparent
        Me.labHomeStat0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeStat0.ForeColor = System.Drawing.Color.White
        Me.labHomeStat0.Location = New System.Drawing.Point(409, 192)
        Me.labHomeStat0.Name = "labHomeStat0"
        Me.labHomeStat0.Size = New System.Drawing.Size(230, 16)
        Me.labHomeStat0.TabIndex = 448
        Me.labHomeStat0.Text = "0-0 (0-0)"
        '
        'labAwayPlayer4
        '
        Me.labAwayPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlayer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayPlayer4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayPlayer4.Location = New System.Drawing.Point(84, 330)
        Me.labAwayPlayer4.Name = "labAwayPlayer4"
        Me.labAwayPlayer4.Size = New System.Drawing.Size(230, 16)
        Me.labAwayPlayer4.TabIndex = 447
        Me.labAwayPlayer4.Text = "## FirstName LastName"
        Me.labAwayPlayer4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayPlayer3
        '
        Me.labAwayPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlayer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayPlayer3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayPlayer3.Location = New System.Drawing.Point(84, 293)
        Me.labAwayPlayer3.Name = "labAwayPlayer3"
        Me.labAwayPlayer3.Size = New System.Drawing.Size(230, 16)
        Me.labAwayPlayer3.TabIndex = 446
        Me.labAwayPlayer3.Text = "## FirstName LastName"
        Me.labAwayPlayer3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayPlayer2
        '
        Me.labAwayPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlayer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayPlayer2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayPlayer2.Location = New System.Drawing.Point(84, 254)
        Me.labAwayPlayer2.Name = "labAwayPlayer2"
        Me.labAwayPlayer2.Size = New System.Drawing.Size(230, 16)
        Me.labAwayPlayer2.TabIndex = 445
        Me.labAwayPlayer2.Text = "## FirstName LastName"
        Me.labAwayPlayer2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayPlayer1
        '
        Me.labAwayPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlayer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayPlayer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayPlayer1.Location = New System.Drawing.Point(84, 215)
        Me.labAwayPlayer1.Name = "labAwayPlayer1"
        Me.labAwayPlayer1.Size = New System.Drawing.Size(230, 16)
        Me.labAwayPlayer1.TabIndex = 444
        Me.labAwayPlayer1.Text = "## FirstName LastName"
        Me.labAwayPlayer1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayPlayer0
        '
        Me.labAwayPlayer0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayPlayer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayPlayer0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayPlayer0.Location = New System.Drawing.Point(84, 178)
        Me.labAwayPlayer0.Name = "labAwayPlayer0"
        Me.labAwayPlayer0.Size = New System.Drawing.Size(230, 16)
        Me.labAwayPlayer0.TabIndex = 443
        Me.labAwayPlayer0.Text = "## FirstName LastName"
        Me.labAwayPlayer0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayStat5
        '
        Me.labAwayStat5.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStat5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayStat5.ForeColor = System.Drawing.Color.White
        Me.labAwayStat5.Location = New System.Drawing.Point(84, 383)
        Me.labAwayStat5.Name = "labAwayStat5"
        Me.labAwayStat5.Size = New System.Drawing.Size(230, 16)
        Me.labAwayStat5.TabIndex = 442
        Me.labAwayStat5.Text = "0-0 (0-0)"
        Me.labAwayStat5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayStat4
        '
        Me.labAwayStat4.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStat4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayStat4.ForeColor = System.Drawing.Color.White
        Me.labAwayStat4.Location = New System.Drawing.Point(84, 344)
        Me.labAwayStat4.Name = "labAwayStat4"
        Me.labAwayStat4.Size = New System.Drawing.Size(230, 16)
        Me.labAwayStat4.TabIndex = 441
        Me.labAwayStat4.Text = "0-0 (0-0)"
        Me.labAwayStat4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayStat3
        '
        Me.labAwayStat3.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStat3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayStat3.ForeColor = System.Drawing.Color.White
        Me.labAwayStat3.Location = New System.Drawing.Point(84, 307)
        Me.labAwayStat3.Name = "labAwayStat3"
        Me.labAwayStat3.Size = New System.Drawing.Size(230, 16)
        Me.labAwayStat3.TabIndex = 440
        Me.labAwayStat3.Text = "0-0 (0-0)"
        Me.labAwayStat3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayStat2
        '
        Me.labAwayStat2.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStat2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayStat2.ForeColor = System.Drawing.Color.White
        Me.labAwayStat2.Location = New System.Drawing.Point(84, 268)
        Me.labAwayStat2.Name = "labAwayStat2"
        Me.labAwayStat2.Size = New System.Drawing.Size(230, 16)
        Me.labAwayStat2.TabIndex = 439
        Me.labAwayStat2.Text = "0-0 (0-0)"
        Me.labAwayStat2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayStat1
        '
        Me.labAwayStat1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStat1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayStat1.ForeColor = System.Drawing.Color.White
        Me.labAwayStat1.Location = New System.Drawing.Point(84, 229)
        Me.labAwayStat1.Name = "labAwayStat1"
        Me.labAwayStat1.Size = New System.Drawing.Size(230, 16)
        Me.labAwayStat1.TabIndex = 438
        Me.labAwayStat1.Text = "0-0 (0-0)"
        Me.labAwayStat1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'labAwayStat0
        '
        Me.labAwayStat0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayStat0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayStat0.ForeColor = System.Drawing.Color.White
        Me.labAwayStat0.Location = New System.Drawing.Point(84, 192)
        Me.labAwayStat0.Name = "labAwayStat0"
        Me.labAwayStat0.Size = New System.Drawing.Size(230, 16)
        Me.labAwayStat0.TabIndex = 437
        Me.labAwayStat0.Text = "0-0 (0-0)"
        Me.labAwayStat0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'imgHomeAdv5
        '
        Me.imgHomeAdv5.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeAdv5.BackgroundImage = CType(resources.GetObject("imgHomeAdv5.BackgroundImage"), System.Drawing.Image)
        Me.imgHomeAdv5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgHomeAdv5.Location = New System.Drawing.Point(376, 376)
        Me.imgHomeAdv5.Name = "imgHomeAdv5"
        Me.imgHomeAdv5.Size = New System.Drawing.Size(14, 15)
        Me.imgHomeAdv5.TabIndex = 436
        Me.imgHomeAdv5.TabStop = False
        Me.imgHomeAdv5.Visible = False
        '
        'imgEqual5
        '
        Me.imgEqual5.BackColor = System.Drawing.Color.Transparent
        Me.imgEqual5.BackgroundImage = CType(resources.GetObject("imgEqual5.BackgroundImage"), System.Drawing.Image)
        Me.imgEqual5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgEqual5.Location = New System.Drawing.Point(356, 376)
        Me.imgEqual5.Name = "imgEqual5"
        Me.imgEqual5.Size = New System.Drawing.Size(14, 15)
        Me.imgEqual5.TabIndex = 435
        Me.imgEqual5.TabStop = False
        Me.imgEqual5.Visible = False
        '
        'imgAwayAdv5
        '
        Me.imgAwayAdv5.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayAdv5.BackgroundImage = CType(resources.GetObject("imgAwayAdv5.BackgroundImage"), System.Drawing.Image)
        Me.imgAwayAdv5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAwayAdv5.Location = New System.Drawing.Point(336, 376)
        Me.imgAwayAdv5.Name = "imgAwayAdv5"
        Me.imgAwayAdv5.Size = New System.Drawing.Size(14, 15)
        Me.imgAwayAdv5.TabIndex = 434
        Me.imgAwayAdv5.TabStop = False
        Me.imgAwayAdv5.Visible = False
        '
        'imgHomeAdv4
        '
        Me.imgHomeAdv4.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeAdv4.BackgroundImage = CType(resources.GetObject("imgHomeAdv4.BackgroundImage"), System.Drawing.Image)
        Me.imgHomeAdv4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgHomeAdv4.Location = New System.Drawing.Point(376, 338)
        Me.imgHomeAdv4.Name = "imgHomeAdv4"
        Me.imgHomeAdv4.Size = New System.Drawing.Size(14, 15)
        Me.imgHomeAdv4.TabIndex = 433
        Me.imgHomeAdv4.TabStop = False
        Me.imgHomeAdv4.Visible = False
        '
        'imgEqual4
        '
        Me.imgEqual4.BackColor = System.Drawing.Color.Transparent
        Me.imgEqual4.BackgroundImage = CType(resources.GetObject("imgEqual4.BackgroundImage"), System.Drawing.Image)
        Me.imgEqual4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgEqual4.Location = New System.Drawing.Point(356, 338)
        Me.imgEqual4.Name = "imgEqual4"
        Me.imgEqual4.Size = New System.Drawing.Size(14, 15)
        Me.imgEqual4.TabIndex = 432
        Me.imgEqual4.TabStop = False
        Me.imgEqual4.Visible = False
        '
        'imgAwayAdv4
        '
        Me.imgAwayAdv4.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayAdv4.BackgroundImage = CType(resources.GetObject("imgAwayAdv4.BackgroundImage"), System.Drawing.Image)
        Me.imgAwayAdv4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAwayAdv4.Location = New System.Drawing.Point(336, 338)
        Me.imgAwayAdv4.Name = "imgAwayAdv4"
        Me.imgAwayAdv4.Size = New System.Drawing.Size(14, 15)
        Me.imgAwayAdv4.TabIndex = 431
        Me.imgAwayAdv4.TabStop = False
        Me.imgAwayAdv4.Visible = False
        '
        'imgHomeAdv3
        '
        Me.imgHomeAdv3.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeAdv3.BackgroundImage = CType(resources.GetObject("imgHomeAdv3.BackgroundImage"), System.Drawing.Image)
        Me.imgHomeAdv3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgHomeAdv3.Location = New System.Drawing.Point(376, 300)
        Me.imgHomeAdv3.Name = "imgHomeAdv3"
        Me.imgHomeAdv3.Size = New System.Drawing.Size(14, 15)
        Me.imgHomeAdv3.TabIndex = 430
        Me.imgHomeAdv3.TabStop = False
        Me.imgHomeAdv3.Visible = False
        '
        'imgEqual3
        '
        Me.imgEqual3.BackColor = System.Drawing.Color.Transparent
        Me.imgEqual3.BackgroundImage = CType(resources.GetObject("imgEqual3.BackgroundImage"), System.Drawing.Image)
        Me.imgEqual3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgEqual3.Location = New System.Drawing.Point(356, 300)
        Me.imgEqual3.Name = "imgEqual3"
        Me.imgEqual3.Size = New System.Drawing.Size(14, 15)
        Me.imgEqual3.TabIndex = 429
        Me.imgEqual3.TabStop = False
        Me.imgEqual3.Visible = False
        '
        'imgAwayAdv3
        '
        Me.imgAwayAdv3.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayAdv3.BackgroundImage = CType(resources.GetObject("imgAwayAdv3.BackgroundImage"), System.Drawing.Image)
        Me.imgAwayAdv3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAwayAdv3.Location = New System.Drawing.Point(336, 300)
        Me.imgAwayAdv3.Name = "imgAwayAdv3"
        Me.imgAwayAdv3.Size = New System.Drawing.Size(14, 15)
        Me.imgAwayAdv3.TabIndex = 428
        Me.imgAwayAdv3.TabStop = False
        Me.imgAwayAdv3.Visible = False
        '
        'imgHomeAdv2
        '
        Me.imgHomeAdv2.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeAdv2.BackgroundImage = CType(resources.GetObject("imgHomeAdv2.BackgroundImage"), System.Drawing.Image)
        Me.imgHomeAdv2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgHomeAdv2.Location = New System.Drawing.Point(376, 262)
        Me.imgHomeAdv2.Name = "imgHomeAdv2"
        Me.imgHomeAdv2.Size = New System.Drawing.Size(14, 15)
        Me.imgHomeAdv2.TabIndex = 427
        Me.imgHomeAdv2.TabStop = False
        Me.imgHomeAdv2.Visible = False
        '
        'imgEqual2
        '
        Me.imgEqual2.BackColor = System.Drawing.Color.Transparent
        Me.imgEqual2.BackgroundImage = CType(resources.GetObject("imgEqual2.BackgroundImage"), System.Drawing.Image)
        Me.imgEqual2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgEqual2.Location = New System.Drawing.Point(356, 262)
        Me.imgEqual2.Name = "imgEqual2"
        Me.imgEqual2.Size = New System.Drawing.Size(14, 15)
        Me.imgEqual2.TabIndex = 426
        Me.imgEqual2.TabStop = False
        Me.imgEqual2.Visible = False
        '
        'imgAwayAdv2
        '
        Me.imgAwayAdv2.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayAdv2.BackgroundImage = CType(resources.GetObject("imgAwayAdv2.BackgroundImage"), System.Drawing.Image)
        Me.imgAwayAdv2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAwayAdv2.Location = New System.Drawing.Point(336, 262)
        Me.imgAwayAdv2.Name = "imgAwayAdv2"
        Me.imgAwayAdv2.Size = New System.Drawing.Size(14, 15)
        Me.imgAwayAdv2.TabIndex = 425
        Me.imgAwayAdv2.TabStop = False
        Me.imgAwayAdv2.Visible = False
        '
        'imgHomeAdv1
        '
        Me.imgHomeAdv1.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeAdv1.BackgroundImage = CType(resources.GetObject("imgHomeAdv1.BackgroundImage"), System.Drawing.Image)
        Me.imgHomeAdv1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgHomeAdv1.Location = New System.Drawing.Point(376, 224)
        Me.imgHomeAdv1.Name = "imgHomeAdv1"
        Me.imgHomeAdv1.Size = New System.Drawing.Size(14, 15)
        Me.imgHomeAdv1.TabIndex = 424
        Me.imgHomeAdv1.TabStop = False
        Me.imgHomeAdv1.Visible = False
        '
        'imgEqual1
        '
        Me.imgEqual1.BackColor = System.Drawing.Color.Transparent
        Me.imgEqual1.BackgroundImage = CType(resources.GetObject("imgEqual1.BackgroundImage"), System.Drawing.Image)
        Me.imgEqual1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgEqual1.Location = New System.Drawing.Point(356, 224)
        Me.imgEqual1.Name = "imgEqual1"
        Me.imgEqual1.Size = New System.Drawing.Size(14, 15)
        Me.imgEqual1.TabIndex = 423
        Me.imgEqual1.TabStop = False
        Me.imgEqual1.Visible = False
        '
        'imgAwayAdv1
        '
        Me.imgAwayAdv1.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayAdv1.BackgroundImage = CType(resources.GetObject("imgAwayAdv1.BackgroundImage"), System.Drawing.Image)
        Me.imgAwayAdv1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAwayAdv1.Location = New System.Drawing.Point(336, 224)
        Me.imgAwayAdv1.Name = "imgAwayAdv1"
        Me.imgAwayAdv1.Size = New System.Drawing.Size(14, 15)
        Me.imgAwayAdv1.TabIndex = 422
        Me.imgAwayAdv1.TabStop = False
        Me.imgAwayAdv1.Visible = False
        '
        'imgHomeAdv0
        '
        Me.imgHomeAdv0.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeAdv0.BackgroundImage = CType(resources.GetObject("imgHomeAdv0.BackgroundImage"), System.Drawing.Image)
        Me.imgHomeAdv0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgHomeAdv0.Location = New System.Drawing.Point(376, 186)
        Me.imgHomeAdv0.Name = "imgHomeAdv0"
        Me.imgHomeAdv0.Size = New System.Drawing.Size(14, 15)
        Me.imgHomeAdv0.TabIndex = 421
        Me.imgHomeAdv0.TabStop = False
        Me.imgHomeAdv0.Visible = False
        '
        'imgEqual0
        '
        Me.imgEqual0.BackColor = System.Drawing.Color.Transparent
        Me.imgEqual0.BackgroundImage = CType(resources.GetObject("imgEqual0.BackgroundImage"), System.Drawing.Image)
        Me.imgEqual0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgEqual0.Location = New System.Drawing.Point(356, 186)
        Me.imgEqual0.Name = "imgEqual0"
        Me.imgEqual0.Size = New System.Drawing.Size(14, 15)
        Me.imgEqual0.TabIndex = 420
        Me.imgEqual0.TabStop = False
        Me.imgEqual0.Visible = False
        '
        'imgAwayAdv0
        '
        Me.imgAwayAdv0.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayAdv0.BackgroundImage = CType(resources.GetObject("imgAwayAdv0.BackgroundImage"), System.Drawing.Image)
        Me.imgAwayAdv0.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgAwayAdv0.Location = New System.Drawing.Point(336, 186)
        Me.imgAwayAdv0.Name = "imgAwayAdv0"
        Me.imgAwayAdv0.Size = New System.Drawing.Size(14, 15)
        Me.imgAwayAdv0.TabIndex = 419
        Me.imgAwayAdv0.TabStop = False
        Me.imgAwayAdv0.Visible = False
        '
        'labTeamReport
        '
        Me.labTeamReport.BackColor = System.Drawing.Color.Transparent
        Me.labTeamReport.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamReport.ForeColor = System.Drawing.Color.White
        Me.labTeamReport.Location = New System.Drawing.Point(658, 190)
        Me.labTeamReport.Name = "labTeamReport"
        Me.labTeamReport.Size = New System.Drawing.Size(259, 215)
        Me.labTeamReport.TabIndex = 418
        '
        'labTeamName
        '
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(772, 126)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(146, 42)
        Me.labTeamName.TabIndex = 417
        Me.labTeamName.Text = "Schoolname Teamname"
        Me.labTeamName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgTeamLogo
        '
        Me.imgTeamLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgTeamLogo.Location = New System.Drawing.Point(692, 103)
        Me.imgTeamLogo.Name = "imgTeamLogo"
        Me.imgTeamLogo.Size = New System.Drawing.Size(85, 85)
        Me.imgTeamLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTeamLogo.TabIndex = 416
        Me.imgTeamLogo.TabStop = False
        '
        'labOpponent4
        '
        Me.labOpponent4.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent4.ForeColor = System.Drawing.Color.White
        Me.labOpponent4.Location = New System.Drawing.Point(23, 599)
        Me.labOpponent4.Name = "labOpponent4"
        Me.labOpponent4.Size = New System.Drawing.Size(893, 36)
        Me.labOpponent4.TabIndex = 415
        '
        'labOpponent3
        '
        Me.labOpponent3.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent3.ForeColor = System.Drawing.Color.White
        Me.labOpponent3.Location = New System.Drawing.Point(23, 559)
        Me.labOpponent3.Name = "labOpponent3"
        Me.labOpponent3.Size = New System.Drawing.Size(893, 36)
        Me.labOpponent3.TabIndex = 414
        '
        'labOpponent2
        '
        Me.labOpponent2.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent2.ForeColor = System.Drawing.Color.White
        Me.labOpponent2.Location = New System.Drawing.Point(23, 519)
        Me.labOpponent2.Name = "labOpponent2"
        Me.labOpponent2.Size = New System.Drawing.Size(893, 36)
        Me.labOpponent2.TabIndex = 413
        '
        'labOpponent1
        '
        Me.labOpponent1.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent1.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent1.ForeColor = System.Drawing.Color.White
        Me.labOpponent1.Location = New System.Drawing.Point(23, 479)
        Me.labOpponent1.Name = "labOpponent1"
        Me.labOpponent1.Size = New System.Drawing.Size(893, 36)
        Me.labOpponent1.TabIndex = 412
        '
        'labOpponent0
        '
        Me.labOpponent0.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent0.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent0.ForeColor = System.Drawing.Color.White
        Me.labOpponent0.Location = New System.Drawing.Point(23, 439)
        Me.labOpponent0.Name = "labOpponent0"
        Me.labOpponent0.Size = New System.Drawing.Size(893, 36)
        Me.labOpponent0.TabIndex = 411
        '
        'labHomeRec
        '
        Me.labHomeRec.BackColor = System.Drawing.Color.Transparent
        Me.labHomeRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeRec.ForeColor = System.Drawing.Color.White
        Me.labHomeRec.Location = New System.Drawing.Point(349, 121)
        Me.labHomeRec.Name = "labHomeRec"
        Me.labHomeRec.Size = New System.Drawing.Size(290, 16)
        Me.labHomeRec.TabIndex = 410
        Me.labHomeRec.Text = "0-0 (0-0)"
        Me.labHomeRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAwayRec
        '
        Me.labAwayRec.BackColor = System.Drawing.Color.Transparent
        Me.labAwayRec.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayRec.ForeColor = System.Drawing.Color.White
        Me.labAwayRec.Location = New System.Drawing.Point(24, 121)
        Me.labAwayRec.Name = "labAwayRec"
        Me.labAwayRec.Size = New System.Drawing.Size(290, 16)
        Me.labAwayRec.TabIndex = 409
        Me.labAwayRec.Text = "0-0 (0-0)"
        Me.labAwayRec.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHome
        '
        Me.labHome.BackColor = System.Drawing.Color.Transparent
        Me.labHome.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHome.Location = New System.Drawing.Point(349, 103)
        Me.labHome.Name = "labHome"
        Me.labHome.Size = New System.Drawing.Size(290, 16)
        Me.labHome.TabIndex = 408
        Me.labHome.Text = "Teamname"
        Me.labHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAway
        '
        Me.labAway.BackColor = System.Drawing.Color.Transparent
        Me.labAway.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAway.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAway.Location = New System.Drawing.Point(24, 103)
        Me.labAway.Name = "labAway"
        Me.labAway.Size = New System.Drawing.Size(290, 16)
        Me.labAway.TabIndex = 407
        Me.labAway.Text = "Teamname"
        Me.labAway.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDate.Location = New System.Drawing.Point(501, 80)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(31, 14)
        Me.labDate.TabIndex = 406
        Me.labDate.Text = "Date"
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(899, 10)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 459
        Me.butClose.UseVisualStyleBackColor = False
        '
        'frmScoutReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.labHomePlayer4)
        Me.Controls.Add(Me.labHomePlayer3)
        Me.Controls.Add(Me.labHomePlayer2)
        Me.Controls.Add(Me.labHomePlayer1)
        Me.Controls.Add(Me.labHomePlayer0)
        Me.Controls.Add(Me.labHomeStat5)
        Me.Controls.Add(Me.labHomeStat4)
        Me.Controls.Add(Me.labHomeStat3)
        Me.Controls.Add(Me.labHomeStat2)
        Me.Controls.Add(Me.labHomeStat1)
        Me.Controls.Add(Me.labHomeStat0)
        Me.Controls.Add(Me.labAwayPlayer4)
        Me.Controls.Add(Me.labAwayPlayer3)
        Me.Controls.Add(Me.labAwayPlayer2)
        Me.Controls.Add(Me.labAwayPlayer1)
        Me.Controls.Add(Me.labAwayPlayer0)
        Me.Controls.Add(Me.labAwayStat5)
        Me.Controls.Add(Me.labAwayStat4)
        Me.Controls.Add(Me.labAwayStat3)
        Me.Controls.Add(Me.labAwayStat2)
        Me.Controls.Add(Me.labAwayStat1)
        Me.Controls.Add(Me.labAwayStat0)
        Me.Controls.Add(Me.imgHomeAdv5)
        Me.Controls.Add(Me.imgEqual5)
        Me.Controls.Add(Me.imgAwayAdv5)
        Me.Controls.Add(Me.imgHomeAdv4)
        Me.Controls.Add(Me.imgEqual4)
        Me.Controls.Add(Me.imgAwayAdv4)
        Me.Controls.Add(Me.imgHomeAdv3)
        Me.Controls.Add(Me.imgEqual3)
        Me.Controls.Add(Me.imgAwayAdv3)
        Me.Controls.Add(Me.imgHomeAdv2)
        Me.Controls.Add(Me.imgEqual2)
        Me.Controls.Add(Me.imgAwayAdv2)
        Me.Controls.Add(Me.imgHomeAdv1)
        Me.Controls.Add(Me.imgEqual1)
        Me.Controls.Add(Me.imgAwayAdv1)
        Me.Controls.Add(Me.imgHomeAdv0)
        Me.Controls.Add(Me.imgEqual0)
        Me.Controls.Add(Me.imgAwayAdv0)
        Me.Controls.Add(Me.labTeamReport)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgTeamLogo)
        Me.Controls.Add(Me.labOpponent4)
        Me.Controls.Add(Me.labOpponent3)
        Me.Controls.Add(Me.labOpponent2)
        Me.Controls.Add(Me.labOpponent1)
        Me.Controls.Add(Me.labOpponent0)
        Me.Controls.Add(Me.labHomeRec)
        Me.Controls.Add(Me.labAwayRec)
        Me.Controls.Add(Me.labHome)
        Me.Controls.Add(Me.labAway)
        Me.Controls.Add(Me.labDate)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmScoutReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgHomeAdv5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEqual5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayAdv5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeAdv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEqual4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayAdv4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeAdv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEqual3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayAdv3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeAdv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEqual2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayAdv2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEqual1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayAdv1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeAdv0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgEqual0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayAdv0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTeamLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labHomePlayer4 As System.Windows.Forms.Label
    Friend WithEvents labHomePlayer3 As System.Windows.Forms.Label
    Friend WithEvents labHomePlayer2 As System.Windows.Forms.Label
    Friend WithEvents labHomePlayer1 As System.Windows.Forms.Label
    Friend WithEvents labHomePlayer0 As System.Windows.Forms.Label
    Friend WithEvents labHomeStat5 As System.Windows.Forms.Label
    Friend WithEvents labHomeStat4 As System.Windows.Forms.Label
    Friend WithEvents labHomeStat3 As System.Windows.Forms.Label
    Friend WithEvents labHomeStat2 As System.Windows.Forms.Label
    Friend WithEvents labHomeStat1 As System.Windows.Forms.Label
    Friend WithEvents labHomeStat0 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlayer4 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlayer3 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlayer2 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlayer1 As System.Windows.Forms.Label
    Friend WithEvents labAwayPlayer0 As System.Windows.Forms.Label
    Friend WithEvents labAwayStat5 As System.Windows.Forms.Label
    Friend WithEvents labAwayStat4 As System.Windows.Forms.Label
    Friend WithEvents labAwayStat3 As System.Windows.Forms.Label
    Friend WithEvents labAwayStat2 As System.Windows.Forms.Label
    Friend WithEvents labAwayStat1 As System.Windows.Forms.Label
    Friend WithEvents labAwayStat0 As System.Windows.Forms.Label
    Friend WithEvents imgHomeAdv5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEqual5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayAdv5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeAdv4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEqual4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayAdv4 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeAdv3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEqual3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayAdv3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeAdv2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEqual2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayAdv2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeAdv1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEqual1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayAdv1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeAdv0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgEqual0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayAdv0 As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamReport As System.Windows.Forms.Label
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgTeamLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labOpponent4 As System.Windows.Forms.Label
    Friend WithEvents labOpponent3 As System.Windows.Forms.Label
    Friend WithEvents labOpponent2 As System.Windows.Forms.Label
    Friend WithEvents labOpponent1 As System.Windows.Forms.Label
    Friend WithEvents labOpponent0 As System.Windows.Forms.Label
    Friend WithEvents labHomeRec As System.Windows.Forms.Label
    Friend WithEvents labAwayRec As System.Windows.Forms.Label
    Friend WithEvents labHome As System.Windows.Forms.Label
    Friend WithEvents labAway As System.Windows.Forms.Label
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
