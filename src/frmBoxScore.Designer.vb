<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBoxScore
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBoxScore))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.labStl1 = New System.Windows.Forms.Label()
        Me.labBlk1 = New System.Windows.Forms.Label()
        Me.labReb1 = New System.Windows.Forms.Label()
        Me.AwayGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labAst1 = New System.Windows.Forms.Label()
        Me.labPts1 = New System.Windows.Forms.Label()
        Me.imgPOTGTeam = New System.Windows.Forms.PictureBox()
        Me.labPOTGTeam = New System.Windows.Forms.Label()
        Me.labPOTGPosition = New System.Windows.Forms.Label()
        Me.labPOTGLast = New System.Windows.Forms.Label()
        Me.labPOTGFirst = New System.Windows.Forms.Label()
        Me.imgPOTG = New System.Windows.Forms.PictureBox()
        Me.labDate = New System.Windows.Forms.Label()
        Me.labArena = New System.Windows.Forms.Label()
        Me.labHQOT = New System.Windows.Forms.Label()
        Me.labVQOT = New System.Windows.Forms.Label()
        Me.labHQ2 = New System.Windows.Forms.Label()
        Me.labVQ2 = New System.Windows.Forms.Label()
        Me.labHQ1 = New System.Windows.Forms.Label()
        Me.labVQ1 = New System.Windows.Forms.Label()
        Me.lblTeamHome = New System.Windows.Forms.Label()
        Me.lblTeamAway = New System.Windows.Forms.Label()
        Me.labHFinal = New System.Windows.Forms.Label()
        Me.labVFinal = New System.Windows.Forms.Label()
        Me.labTies = New System.Windows.Forms.Label()
        Me.labLeadChanges = New System.Windows.Forms.Label()
        Me.labBiggestLead0 = New System.Windows.Forms.Label()
        Me.labFastBreak0 = New System.Windows.Forms.Label()
        Me.labSecondChance0 = New System.Windows.Forms.Label()
        Me.labPointsInPaint0 = New System.Windows.Forms.Label()
        Me.labBiggestLead1 = New System.Windows.Forms.Label()
        Me.labFastBreak1 = New System.Windows.Forms.Label()
        Me.labSecondChance1 = New System.Windows.Forms.Label()
        Me.labPointsInPaint1 = New System.Windows.Forms.Label()
        Me.imgHome = New System.Windows.Forms.PictureBox()
        Me.labHomeScore = New System.Windows.Forms.Label()
        Me.imgVisitor = New System.Windows.Forms.PictureBox()
        Me.HomeGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labVisitorScore = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.HomeStatsGrid = New System.Windows.Forms.DataGridView()
        Me.AwayStatsGrid = New System.Windows.Forms.DataGridView()
        Me.labHFT = New System.Windows.Forms.Label()
        Me.labH3P = New System.Windows.Forms.Label()
        Me.labHFG = New System.Windows.Forms.Label()
        Me.labVFT = New System.Windows.Forms.Label()
        Me.labV3P = New System.Windows.Forms.Label()
        Me.labVFG = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labHomeTeam = New System.Windows.Forms.Label()
        Me.labAwayTeam = New System.Windows.Forms.Label()
        Me.imgRightBase = New System.Windows.Forms.PictureBox()
        Me.imgLeftBase = New System.Windows.Forms.PictureBox()
        CType(Me.AwayGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTGTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgPOTG, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgVisitor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AwayStatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgRightBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLeftBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labStl1
        '
        Me.labStl1.BackColor = System.Drawing.Color.Transparent
        Me.labStl1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStl1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labStl1.Location = New System.Drawing.Point(248, 530)
        Me.labStl1.Name = "labStl1"
        Me.labStl1.Size = New System.Drawing.Size(21, 15)
        Me.labStl1.TabIndex = 329
        Me.labStl1.Text = "5"
        Me.labStl1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBlk1
        '
        Me.labBlk1.BackColor = System.Drawing.Color.Transparent
        Me.labBlk1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBlk1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBlk1.Location = New System.Drawing.Point(209, 530)
        Me.labBlk1.Name = "labBlk1"
        Me.labBlk1.Size = New System.Drawing.Size(21, 15)
        Me.labBlk1.TabIndex = 328
        Me.labBlk1.Text = "5"
        Me.labBlk1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labReb1
        '
        Me.labReb1.BackColor = System.Drawing.Color.Transparent
        Me.labReb1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labReb1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labReb1.Location = New System.Drawing.Point(169, 530)
        Me.labReb1.Name = "labReb1"
        Me.labReb1.Size = New System.Drawing.Size(21, 15)
        Me.labReb1.TabIndex = 327
        Me.labReb1.Text = "50"
        Me.labReb1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAst1
        '
        Me.labAst1.BackColor = System.Drawing.Color.Transparent
        Me.labAst1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAst1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAst1.Location = New System.Drawing.Point(128, 530)
        Me.labAst1.Name = "labAst1"
        Me.labAst1.Size = New System.Drawing.Size(21, 15)
        Me.labAst1.TabIndex = 326
        Me.labAst1.Text = "50"
        Me.labAst1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPts1
        '
        Me.labPts1.BackColor = System.Drawing.Color.Transparent
        Me.labPts1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPts1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPts1.Location = New System.Drawing.Point(86, 530)
        Me.labPts1.Name = "labPts1"
        Me.labPts1.Size = New System.Drawing.Size(21, 15)
        Me.labPts1.TabIndex = 325
        Me.labPts1.Text = "50"
        Me.labPts1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgPOTGTeam
        '
        Me.imgPOTGTeam.BackColor = System.Drawing.Color.Transparent
        Me.imgPOTGTeam.Location = New System.Drawing.Point(234, 435)
        Me.imgPOTGTeam.Name = "imgPOTGTeam"
        Me.imgPOTGTeam.Size = New System.Drawing.Size(35, 35)
        Me.imgPOTGTeam.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgPOTGTeam.TabIndex = 324
        Me.imgPOTGTeam.TabStop = False
        '
        'labPOTGTeam
        '
        Me.labPOTGTeam.AutoSize = True
        Me.labPOTGTeam.BackColor = System.Drawing.Color.Transparent
        Me.labPOTGTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPOTGTeam.ForeColor = System.Drawing.Color.White
        Me.labPOTGTeam.Location = New System.Drawing.Point(90, 498)
        Me.labPOTGTeam.Name = "labPOTGTeam"
        Me.labPOTGTeam.Size = New System.Drawing.Size(69, 14)
        Me.labPOTGTeam.TabIndex = 323
        Me.labPOTGTeam.Text = "TeamName"
        '
        'labPOTGPosition
        '
        Me.labPOTGPosition.AutoSize = True
        Me.labPOTGPosition.BackColor = System.Drawing.Color.Transparent
        Me.labPOTGPosition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPOTGPosition.ForeColor = System.Drawing.Color.White
        Me.labPOTGPosition.Location = New System.Drawing.Point(90, 483)
        Me.labPOTGPosition.Name = "labPOTGPosition"
        Me.labPOTGPosition.Size = New System.Drawing.Size(52, 14)
        Me.labPOTGPosition.TabIndex = 322
        Me.labPOTGPosition.Text = "Position"
        '
        'labPOTGLast
        '
        Me.labPOTGLast.AutoSize = True
        Me.labPOTGLast.BackColor = System.Drawing.Color.Transparent
        Me.labPOTGLast.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPOTGLast.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPOTGLast.Location = New System.Drawing.Point(90, 465)
        Me.labPOTGLast.Name = "labPOTGLast"
        Me.labPOTGLast.Size = New System.Drawing.Size(89, 18)
        Me.labPOTGLast.TabIndex = 321
        Me.labPOTGLast.Text = "LASTNAME"
        '
        'labPOTGFirst
        '
        Me.labPOTGFirst.AutoSize = True
        Me.labPOTGFirst.BackColor = System.Drawing.Color.Transparent
        Me.labPOTGFirst.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPOTGFirst.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labPOTGFirst.Location = New System.Drawing.Point(90, 450)
        Me.labPOTGFirst.Name = "labPOTGFirst"
        Me.labPOTGFirst.Size = New System.Drawing.Size(64, 15)
        Me.labPOTGFirst.TabIndex = 320
        Me.labPOTGFirst.Text = "Firstname"
        '
        'imgPOTG
        '
        Me.imgPOTG.BackColor = System.Drawing.Color.Transparent
        Me.imgPOTG.Location = New System.Drawing.Point(13, 452)
        Me.imgPOTG.Name = "imgPOTG"
        Me.imgPOTG.Size = New System.Drawing.Size(65, 90)
        Me.imgPOTG.TabIndex = 319
        Me.imgPOTG.TabStop = False
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDate.Location = New System.Drawing.Point(57, 402)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(124, 14)
        Me.labDate.TabIndex = 318
        Me.labDate.Text = "DAY ### - SEASON ###"
        '
        'labArena
        '
        Me.labArena.AutoSize = True
        Me.labArena.BackColor = System.Drawing.Color.Transparent
        Me.labArena.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArena.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labArena.Location = New System.Drawing.Point(78, 381)
        Me.labArena.Name = "labArena"
        Me.labArena.Size = New System.Drawing.Size(77, 14)
        Me.labArena.TabIndex = 317
        Me.labArena.Text = "ARENA NAME"
        '
        'labHQOT
        '
        Me.labHQOT.AutoSize = True
        Me.labHQOT.BackColor = System.Drawing.Color.Transparent
        Me.labHQOT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHQOT.ForeColor = System.Drawing.Color.White
        Me.labHQOT.Location = New System.Drawing.Point(187, 226)
        Me.labHQOT.Name = "labHQOT"
        Me.labHQOT.Size = New System.Drawing.Size(22, 16)
        Me.labHQOT.TabIndex = 316
        Me.labHQOT.Text = "50"
        Me.labHQOT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVQOT
        '
        Me.labVQOT.AutoSize = True
        Me.labVQOT.BackColor = System.Drawing.Color.Transparent
        Me.labVQOT.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVQOT.ForeColor = System.Drawing.Color.White
        Me.labVQOT.Location = New System.Drawing.Point(187, 210)
        Me.labVQOT.Name = "labVQOT"
        Me.labVQOT.Size = New System.Drawing.Size(22, 16)
        Me.labVQOT.TabIndex = 315
        Me.labVQOT.Text = "50"
        Me.labVQOT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHQ2
        '
        Me.labHQ2.AutoSize = True
        Me.labHQ2.BackColor = System.Drawing.Color.Transparent
        Me.labHQ2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHQ2.ForeColor = System.Drawing.Color.White
        Me.labHQ2.Location = New System.Drawing.Point(148, 226)
        Me.labHQ2.Name = "labHQ2"
        Me.labHQ2.Size = New System.Drawing.Size(22, 16)
        Me.labHQ2.TabIndex = 314
        Me.labHQ2.Text = "50"
        Me.labHQ2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVQ2
        '
        Me.labVQ2.AutoSize = True
        Me.labVQ2.BackColor = System.Drawing.Color.Transparent
        Me.labVQ2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVQ2.ForeColor = System.Drawing.Color.White
        Me.labVQ2.Location = New System.Drawing.Point(148, 210)
        Me.labVQ2.Name = "labVQ2"
        Me.labVQ2.Size = New System.Drawing.Size(22, 16)
        Me.labVQ2.TabIndex = 313
        Me.labVQ2.Text = "50"
        Me.labVQ2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHQ1
        '
        Me.labHQ1.AutoSize = True
        Me.labHQ1.BackColor = System.Drawing.Color.Transparent
        Me.labHQ1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHQ1.ForeColor = System.Drawing.Color.White
        Me.labHQ1.Location = New System.Drawing.Point(119, 226)
        Me.labHQ1.Name = "labHQ1"
        Me.labHQ1.Size = New System.Drawing.Size(22, 16)
        Me.labHQ1.TabIndex = 312
        Me.labHQ1.Text = "50"
        Me.labHQ1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVQ1
        '
        Me.labVQ1.AutoSize = True
        Me.labVQ1.BackColor = System.Drawing.Color.Transparent
        Me.labVQ1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVQ1.ForeColor = System.Drawing.Color.White
        Me.labVQ1.Location = New System.Drawing.Point(119, 210)
        Me.labVQ1.Name = "labVQ1"
        Me.labVQ1.Size = New System.Drawing.Size(22, 16)
        Me.labVQ1.TabIndex = 311
        Me.labVQ1.Text = "50"
        Me.labVQ1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTeamHome
        '
        Me.lblTeamHome.AutoSize = True
        Me.lblTeamHome.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamHome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamHome.ForeColor = System.Drawing.Color.White
        Me.lblTeamHome.Location = New System.Drawing.Point(13, 228)
        Me.lblTeamHome.Name = "lblTeamHome"
        Me.lblTeamHome.Size = New System.Drawing.Size(32, 14)
        Me.lblTeamHome.TabIndex = 310
        Me.lblTeamHome.Text = "HOM"
        '
        'lblTeamAway
        '
        Me.lblTeamAway.AutoSize = True
        Me.lblTeamAway.BackColor = System.Drawing.Color.Transparent
        Me.lblTeamAway.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTeamAway.ForeColor = System.Drawing.Color.White
        Me.lblTeamAway.Location = New System.Drawing.Point(12, 211)
        Me.lblTeamAway.Name = "lblTeamAway"
        Me.lblTeamAway.Size = New System.Drawing.Size(33, 14)
        Me.lblTeamAway.TabIndex = 309
        Me.lblTeamAway.Text = "AWA"
        '
        'labHFinal
        '
        Me.labHFinal.AutoSize = True
        Me.labHFinal.BackColor = System.Drawing.Color.Transparent
        Me.labHFinal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHFinal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHFinal.Location = New System.Drawing.Point(225, 226)
        Me.labHFinal.Name = "labHFinal"
        Me.labHFinal.Size = New System.Drawing.Size(29, 16)
        Me.labHFinal.TabIndex = 308
        Me.labHFinal.Text = "100"
        Me.labHFinal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVFinal
        '
        Me.labVFinal.AutoSize = True
        Me.labVFinal.BackColor = System.Drawing.Color.Transparent
        Me.labVFinal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVFinal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVFinal.Location = New System.Drawing.Point(225, 210)
        Me.labVFinal.Name = "labVFinal"
        Me.labVFinal.Size = New System.Drawing.Size(29, 16)
        Me.labVFinal.TabIndex = 307
        Me.labVFinal.Text = "100"
        Me.labVFinal.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labTies
        '
        Me.labTies.AutoSize = True
        Me.labTies.BackColor = System.Drawing.Color.Transparent
        Me.labTies.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTies.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTies.Location = New System.Drawing.Point(251, 248)
        Me.labTies.Name = "labTies"
        Me.labTies.Size = New System.Drawing.Size(22, 16)
        Me.labTies.TabIndex = 306
        Me.labTies.Text = "10"
        Me.labTies.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labLeadChanges
        '
        Me.labLeadChanges.AutoSize = True
        Me.labLeadChanges.BackColor = System.Drawing.Color.Transparent
        Me.labLeadChanges.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLeadChanges.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLeadChanges.Location = New System.Drawing.Point(105, 248)
        Me.labLeadChanges.Name = "labLeadChanges"
        Me.labLeadChanges.Size = New System.Drawing.Size(22, 16)
        Me.labLeadChanges.TabIndex = 305
        Me.labLeadChanges.Text = "10"
        Me.labLeadChanges.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBiggestLead0
        '
        Me.labBiggestLead0.AutoSize = True
        Me.labBiggestLead0.BackColor = System.Drawing.Color.Transparent
        Me.labBiggestLead0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBiggestLead0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBiggestLead0.Location = New System.Drawing.Point(219, 333)
        Me.labBiggestLead0.Name = "labBiggestLead0"
        Me.labBiggestLead0.Size = New System.Drawing.Size(22, 16)
        Me.labBiggestLead0.TabIndex = 304
        Me.labBiggestLead0.Text = "10"
        Me.labBiggestLead0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFastBreak0
        '
        Me.labFastBreak0.AutoSize = True
        Me.labFastBreak0.BackColor = System.Drawing.Color.Transparent
        Me.labFastBreak0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFastBreak0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFastBreak0.Location = New System.Drawing.Point(219, 315)
        Me.labFastBreak0.Name = "labFastBreak0"
        Me.labFastBreak0.Size = New System.Drawing.Size(22, 16)
        Me.labFastBreak0.TabIndex = 303
        Me.labFastBreak0.Text = "10"
        Me.labFastBreak0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSecondChance0
        '
        Me.labSecondChance0.AutoSize = True
        Me.labSecondChance0.BackColor = System.Drawing.Color.Transparent
        Me.labSecondChance0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSecondChance0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSecondChance0.Location = New System.Drawing.Point(219, 296)
        Me.labSecondChance0.Name = "labSecondChance0"
        Me.labSecondChance0.Size = New System.Drawing.Size(22, 16)
        Me.labSecondChance0.TabIndex = 302
        Me.labSecondChance0.Text = "10"
        Me.labSecondChance0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPointsInPaint0
        '
        Me.labPointsInPaint0.AutoSize = True
        Me.labPointsInPaint0.BackColor = System.Drawing.Color.Transparent
        Me.labPointsInPaint0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointsInPaint0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPointsInPaint0.Location = New System.Drawing.Point(219, 278)
        Me.labPointsInPaint0.Name = "labPointsInPaint0"
        Me.labPointsInPaint0.Size = New System.Drawing.Size(22, 16)
        Me.labPointsInPaint0.TabIndex = 301
        Me.labPointsInPaint0.Text = "10"
        Me.labPointsInPaint0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labBiggestLead1
        '
        Me.labBiggestLead1.AutoSize = True
        Me.labBiggestLead1.BackColor = System.Drawing.Color.Transparent
        Me.labBiggestLead1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBiggestLead1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBiggestLead1.Location = New System.Drawing.Point(45, 333)
        Me.labBiggestLead1.Name = "labBiggestLead1"
        Me.labBiggestLead1.Size = New System.Drawing.Size(22, 16)
        Me.labBiggestLead1.TabIndex = 300
        Me.labBiggestLead1.Text = "10"
        Me.labBiggestLead1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labFastBreak1
        '
        Me.labFastBreak1.AutoSize = True
        Me.labFastBreak1.BackColor = System.Drawing.Color.Transparent
        Me.labFastBreak1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFastBreak1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFastBreak1.Location = New System.Drawing.Point(45, 315)
        Me.labFastBreak1.Name = "labFastBreak1"
        Me.labFastBreak1.Size = New System.Drawing.Size(22, 16)
        Me.labFastBreak1.TabIndex = 299
        Me.labFastBreak1.Text = "10"
        Me.labFastBreak1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSecondChance1
        '
        Me.labSecondChance1.AutoSize = True
        Me.labSecondChance1.BackColor = System.Drawing.Color.Transparent
        Me.labSecondChance1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSecondChance1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSecondChance1.Location = New System.Drawing.Point(45, 296)
        Me.labSecondChance1.Name = "labSecondChance1"
        Me.labSecondChance1.Size = New System.Drawing.Size(22, 16)
        Me.labSecondChance1.TabIndex = 298
        Me.labSecondChance1.Text = "10"
        Me.labSecondChance1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPointsInPaint1
        '
        Me.labPointsInPaint1.AutoSize = True
        Me.labPointsInPaint1.BackColor = System.Drawing.Color.Transparent
        Me.labPointsInPaint1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPointsInPaint1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPointsInPaint1.Location = New System.Drawing.Point(45, 278)
        Me.labPointsInPaint1.Name = "labPointsInPaint1"
        Me.labPointsInPaint1.Size = New System.Drawing.Size(22, 16)
        Me.labPointsInPaint1.TabIndex = 297
        Me.labPointsInPaint1.Text = "10"
        Me.labPointsInPaint1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgHome
        '
        Me.imgHome.BackColor = System.Drawing.Color.Transparent
        Me.imgHome.Location = New System.Drawing.Point(182, 71)
        Me.imgHome.Name = "imgHome"
        Me.imgHome.Size = New System.Drawing.Size(75, 75)
        Me.imgHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome.TabIndex = 296
        Me.imgHome.TabStop = False
        '
        'labHomeScore
        '
        Me.labHomeScore.AutoSize = True
        Me.labHomeScore.BackColor = System.Drawing.Color.Transparent
        Me.labHomeScore.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeScore.ForeColor = System.Drawing.Color.White
        Me.labHomeScore.Location = New System.Drawing.Point(181, 149)
        Me.labHomeScore.Name = "labHomeScore"
        Me.labHomeScore.Size = New System.Drawing.Size(75, 41)
        Me.labHomeScore.TabIndex = 294
        Me.labHomeScore.Text = "188"
        Me.labHomeScore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgVisitor
        '
        Me.imgVisitor.BackColor = System.Drawing.Color.Transparent
        Me.imgVisitor.Location = New System.Drawing.Point(28, 71)
        Me.imgVisitor.Name = "imgVisitor"
        Me.imgVisitor.Size = New System.Drawing.Size(75, 75)
        Me.imgVisitor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVisitor.TabIndex = 295
        Me.imgVisitor.TabStop = False
        '
        'labVisitorScore
        '
        Me.labVisitorScore.AutoSize = True
        Me.labVisitorScore.BackColor = System.Drawing.Color.Transparent
        Me.labVisitorScore.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitorScore.ForeColor = System.Drawing.Color.White
        Me.labVisitorScore.Location = New System.Drawing.Point(27, 149)
        Me.labVisitorScore.Name = "labVisitorScore"
        Me.labVisitorScore.Size = New System.Drawing.Size(75, 41)
        Me.labVisitorScore.TabIndex = 293
        Me.labVisitorScore.Text = "188"
        Me.labVisitorScore.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.Transparent
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(228, 16)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(22, 20)
        Me.butClose.TabIndex = 292
        Me.butClose.UseVisualStyleBackColor = False
        '
        'HomeStatsGrid
        '
        Me.HomeStatsGrid.AllowUserToAddRows = False
        Me.HomeStatsGrid.AllowUserToDeleteRows = False
        Me.HomeStatsGrid.AllowUserToResizeColumns = False
        Me.HomeStatsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.White
        Me.HomeStatsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.HomeStatsGrid.BackgroundColor = System.Drawing.Color.Black
        Me.HomeStatsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.HomeStatsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HomeStatsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.HomeStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HomeStatsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HomeStatsGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.HomeStatsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.HomeStatsGrid.Location = New System.Drawing.Point(326, 298)
        Me.HomeStatsGrid.MultiSelect = False
        Me.HomeStatsGrid.Name = "HomeStatsGrid"
        Me.HomeStatsGrid.ReadOnly = True
        Me.HomeStatsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HomeStatsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.HomeStatsGrid.RowHeadersVisible = False
        Me.HomeStatsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.HomeStatsGrid.RowTemplate.Height = 19
        Me.HomeStatsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.HomeStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HomeStatsGrid.Size = New System.Drawing.Size(661, 220)
        Me.HomeStatsGrid.TabIndex = 291
        '
        'AwayStatsGrid
        '
        Me.AwayStatsGrid.AllowUserToAddRows = False
        Me.AwayStatsGrid.AllowUserToDeleteRows = False
        Me.AwayStatsGrid.AllowUserToResizeColumns = False
        Me.AwayStatsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.White
        Me.AwayStatsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.AwayStatsGrid.BackgroundColor = System.Drawing.Color.Black
        Me.AwayStatsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.AwayStatsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwayStatsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.AwayStatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AwayStatsGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AwayStatsGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.AwayStatsGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.AwayStatsGrid.Location = New System.Drawing.Point(326, 33)
        Me.AwayStatsGrid.MultiSelect = False
        Me.AwayStatsGrid.Name = "AwayStatsGrid"
        Me.AwayStatsGrid.ReadOnly = True
        Me.AwayStatsGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.AwayStatsGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.AwayStatsGrid.RowHeadersVisible = False
        Me.AwayStatsGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.AwayStatsGrid.RowTemplate.Height = 19
        Me.AwayStatsGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.AwayStatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AwayStatsGrid.Size = New System.Drawing.Size(661, 220)
        Me.AwayStatsGrid.TabIndex = 290
        '
        'labHFT
        '
        Me.labHFT.AutoSize = True
        Me.labHFT.BackColor = System.Drawing.Color.Transparent
        Me.labHFT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHFT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labHFT.Location = New System.Drawing.Point(656, 521)
        Me.labHFT.Name = "labHFT"
        Me.labHFT.Size = New System.Drawing.Size(37, 14)
        Me.labHFT.TabIndex = 289
        Me.labHFT.Text = "00.0%"
        Me.labHFT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labH3P
        '
        Me.labH3P.AutoSize = True
        Me.labH3P.BackColor = System.Drawing.Color.Transparent
        Me.labH3P.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labH3P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labH3P.Location = New System.Drawing.Point(595, 521)
        Me.labH3P.Name = "labH3P"
        Me.labH3P.Size = New System.Drawing.Size(37, 14)
        Me.labH3P.TabIndex = 288
        Me.labH3P.Text = "00.0%"
        Me.labH3P.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHFG
        '
        Me.labHFG.AutoSize = True
        Me.labHFG.BackColor = System.Drawing.Color.Transparent
        Me.labHFG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHFG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labHFG.Location = New System.Drawing.Point(538, 521)
        Me.labHFG.Name = "labHFG"
        Me.labHFG.Size = New System.Drawing.Size(37, 14)
        Me.labHFG.TabIndex = 287
        Me.labHFG.Text = "00.0%"
        Me.labHFG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVFT
        '
        Me.labVFT.AutoSize = True
        Me.labVFT.BackColor = System.Drawing.Color.Transparent
        Me.labVFT.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVFT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labVFT.Location = New System.Drawing.Point(656, 254)
        Me.labVFT.Name = "labVFT"
        Me.labVFT.Size = New System.Drawing.Size(37, 14)
        Me.labVFT.TabIndex = 286
        Me.labVFT.Text = "00.0%"
        Me.labVFT.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labV3P
        '
        Me.labV3P.AutoSize = True
        Me.labV3P.BackColor = System.Drawing.Color.Transparent
        Me.labV3P.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labV3P.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labV3P.Location = New System.Drawing.Point(595, 254)
        Me.labV3P.Name = "labV3P"
        Me.labV3P.Size = New System.Drawing.Size(37, 14)
        Me.labV3P.TabIndex = 285
        Me.labV3P.Text = "00.0%"
        Me.labV3P.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVFG
        '
        Me.labVFG.AutoSize = True
        Me.labVFG.BackColor = System.Drawing.Color.Transparent
        Me.labVFG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVFG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labVFG.Location = New System.Drawing.Point(538, 254)
        Me.labVFG.Name = "labVFG"
        Me.labVFG.Size = New System.Drawing.Size(37, 14)
        Me.labVFG.TabIndex = 284
        Me.labVFG.Text = "00.0%"
        Me.labVFG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(338, 521)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 14)
        Me.Label2.TabIndex = 283
        Me.Label2.Text = "PERCENTAGES"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(338, 254)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 14)
        Me.Label1.TabIndex = 282
        Me.Label1.Text = "PERCENTAGES"
        '
        'labHomeTeam
        '
        Me.labHomeTeam.AutoSize = True
        Me.labHomeTeam.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam.Location = New System.Drawing.Point(328, 271)
        Me.labHomeTeam.Name = "labHomeTeam"
        Me.labHomeTeam.Size = New System.Drawing.Size(110, 14)
        Me.labHomeTeam.TabIndex = 281
        Me.labHomeTeam.Text = "HOME: Home Team"
        '
        'labAwayTeam
        '
        Me.labAwayTeam.AutoSize = True
        Me.labAwayTeam.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam.Location = New System.Drawing.Point(328, 5)
        Me.labAwayTeam.Name = "labAwayTeam"
        Me.labAwayTeam.Size = New System.Drawing.Size(137, 14)
        Me.labAwayTeam.TabIndex = 280
        Me.labAwayTeam.Text = "VISITORS : Visitor Team"
        '
        'imgRightBase
        '
        Me.imgRightBase.BackColor = System.Drawing.Color.Transparent
        Me.imgRightBase.Image = CType(resources.GetObject("imgRightBase.Image"), System.Drawing.Image)
        Me.imgRightBase.Location = New System.Drawing.Point(290, 3)
        Me.imgRightBase.Name = "imgRightBase"
        Me.imgRightBase.Size = New System.Drawing.Size(721, 556)
        Me.imgRightBase.TabIndex = 330
        Me.imgRightBase.TabStop = False
        '
        'imgLeftBase
        '
        Me.imgLeftBase.BackColor = System.Drawing.Color.Transparent
        Me.imgLeftBase.Image = CType(resources.GetObject("imgLeftBase.Image"), System.Drawing.Image)
        Me.imgLeftBase.Location = New System.Drawing.Point(4, 3)
        Me.imgLeftBase.Name = "imgLeftBase"
        Me.imgLeftBase.Size = New System.Drawing.Size(277, 556)
        Me.imgLeftBase.TabIndex = 331
        Me.imgLeftBase.TabStop = False
        '
        'frmBoxScore
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labStl1)
        Me.Controls.Add(Me.labBlk1)
        Me.Controls.Add(Me.labReb1)
        Me.Controls.Add(Me.labAst1)
        Me.Controls.Add(Me.labPts1)
        Me.Controls.Add(Me.imgPOTGTeam)
        Me.Controls.Add(Me.labPOTGTeam)
        Me.Controls.Add(Me.labPOTGPosition)
        Me.Controls.Add(Me.labPOTGLast)
        Me.Controls.Add(Me.labPOTGFirst)
        Me.Controls.Add(Me.imgPOTG)
        Me.Controls.Add(Me.labDate)
        Me.Controls.Add(Me.labArena)
        Me.Controls.Add(Me.labHQOT)
        Me.Controls.Add(Me.labVQOT)
        Me.Controls.Add(Me.labHQ2)
        Me.Controls.Add(Me.labVQ2)
        Me.Controls.Add(Me.labHQ1)
        Me.Controls.Add(Me.labVQ1)
        Me.Controls.Add(Me.lblTeamHome)
        Me.Controls.Add(Me.lblTeamAway)
        Me.Controls.Add(Me.labHFinal)
        Me.Controls.Add(Me.labVFinal)
        Me.Controls.Add(Me.labTies)
        Me.Controls.Add(Me.labLeadChanges)
        Me.Controls.Add(Me.labBiggestLead0)
        Me.Controls.Add(Me.labFastBreak0)
        Me.Controls.Add(Me.labSecondChance0)
        Me.Controls.Add(Me.labPointsInPaint0)
        Me.Controls.Add(Me.labBiggestLead1)
        Me.Controls.Add(Me.labFastBreak1)
        Me.Controls.Add(Me.labSecondChance1)
        Me.Controls.Add(Me.labPointsInPaint1)
        Me.Controls.Add(Me.imgHome)
        Me.Controls.Add(Me.labHomeScore)
        Me.Controls.Add(Me.imgVisitor)
        Me.Controls.Add(Me.labVisitorScore)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.HomeStatsGrid)
        Me.Controls.Add(Me.AwayStatsGrid)
        Me.Controls.Add(Me.labHFT)
        Me.Controls.Add(Me.labH3P)
        Me.Controls.Add(Me.labHFG)
        Me.Controls.Add(Me.labVFT)
        Me.Controls.Add(Me.labV3P)
        Me.Controls.Add(Me.labVFG)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labHomeTeam)
        Me.Controls.Add(Me.labAwayTeam)
        Me.Controls.Add(Me.imgRightBase)
        Me.Controls.Add(Me.imgLeftBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmBoxScore"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.AwayGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTGTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgPOTG, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgVisitor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HomeStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AwayStatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgRightBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLeftBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labStl1 As System.Windows.Forms.Label
    Friend WithEvents labBlk1 As System.Windows.Forms.Label
    Friend WithEvents labReb1 As System.Windows.Forms.Label
    Friend WithEvents AwayGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents labAst1 As System.Windows.Forms.Label
    Friend WithEvents labPts1 As System.Windows.Forms.Label
    Friend WithEvents imgPOTGTeam As System.Windows.Forms.PictureBox
    Friend WithEvents labPOTGTeam As System.Windows.Forms.Label
    Friend WithEvents labPOTGPosition As System.Windows.Forms.Label
    Friend WithEvents labPOTGLast As System.Windows.Forms.Label
    Friend WithEvents labPOTGFirst As System.Windows.Forms.Label
    Friend WithEvents imgPOTG As System.Windows.Forms.PictureBox
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents labArena As System.Windows.Forms.Label
    Friend WithEvents labHQOT As System.Windows.Forms.Label
    Friend WithEvents labVQOT As System.Windows.Forms.Label
    Friend WithEvents labHQ2 As System.Windows.Forms.Label
    Friend WithEvents labVQ2 As System.Windows.Forms.Label
    Friend WithEvents labHQ1 As System.Windows.Forms.Label
    Friend WithEvents labVQ1 As System.Windows.Forms.Label
    Friend WithEvents lblTeamHome As System.Windows.Forms.Label
    Friend WithEvents lblTeamAway As System.Windows.Forms.Label
    Friend WithEvents labHFinal As System.Windows.Forms.Label
    Friend WithEvents labVFinal As System.Windows.Forms.Label
    Friend WithEvents labTies As System.Windows.Forms.Label
    Friend WithEvents labLeadChanges As System.Windows.Forms.Label
    Friend WithEvents labBiggestLead0 As System.Windows.Forms.Label
    Friend WithEvents labFastBreak0 As System.Windows.Forms.Label
    Friend WithEvents labSecondChance0 As System.Windows.Forms.Label
    Friend WithEvents labPointsInPaint0 As System.Windows.Forms.Label
    Friend WithEvents labBiggestLead1 As System.Windows.Forms.Label
    Friend WithEvents labFastBreak1 As System.Windows.Forms.Label
    Friend WithEvents labSecondChance1 As System.Windows.Forms.Label
    Friend WithEvents labPointsInPaint1 As System.Windows.Forms.Label
    Friend WithEvents imgHome As System.Windows.Forms.PictureBox
    Friend WithEvents labHomeScore As System.Windows.Forms.Label
    Friend WithEvents imgVisitor As System.Windows.Forms.PictureBox
    Friend WithEvents HomeGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents labVisitorScore As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents HomeStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AwayStatsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labHFT As System.Windows.Forms.Label
    Friend WithEvents labH3P As System.Windows.Forms.Label
    Friend WithEvents labHFG As System.Windows.Forms.Label
    Friend WithEvents labVFT As System.Windows.Forms.Label
    Friend WithEvents labV3P As System.Windows.Forms.Label
    Friend WithEvents labVFG As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents labHomeTeam As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam As System.Windows.Forms.Label
    Friend WithEvents imgRightBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgLeftBase As System.Windows.Forms.PictureBox
End Class
