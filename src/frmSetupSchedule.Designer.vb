<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetupSchedule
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupSchedule))
        Me.imgStar = New System.Windows.Forms.PictureBox()
        Me.butChangeGame = New System.Windows.Forms.Button()
        Me.labArena = New System.Windows.Forms.Label()
        Me.labConference = New System.Windows.Forms.Label()
        Me.labLocation = New System.Windows.Forms.Label()
        Me.labOpponent = New System.Windows.Forms.Label()
        Me.labHome = New System.Windows.Forms.Label()
        Me.labDate = New System.Windows.Forms.Label()
        Me.labAway = New System.Windows.Forms.Label()
        Me.imgHome = New System.Windows.Forms.PictureBox()
        Me.imgOppLogo = New System.Windows.Forms.PictureBox()
        Me.ScheduleGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.OpponentGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.imgAway = New System.Windows.Forms.PictureBox()
        Me.OpponentGrid = New System.Windows.Forms.DataGridView()
        Me.ScheduleGrid = New System.Windows.Forms.DataGridView()
        Me.fraHeaderR = New System.Windows.Forms.Panel()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.picSchedHead = New System.Windows.Forms.PictureBox()
        Me.picSchedBase = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.picOppInfo = New System.Windows.Forms.PictureBox()
        Me.picNextGame = New System.Windows.Forms.PictureBox()
        Me.picOppHead = New System.Windows.Forms.PictureBox()
        Me.picOppBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgStar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgOppLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScheduleGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpponentGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OpponentGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ScheduleGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSchedHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSchedBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOppInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picNextGame, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOppHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOppBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgStar
        '
        Me.imgStar.BackColor = System.Drawing.Color.Transparent
        Me.imgStar.Image = CType(resources.GetObject("imgStar.Image"), System.Drawing.Image)
        Me.imgStar.Location = New System.Drawing.Point(793, 343)
        Me.imgStar.Name = "imgStar"
        Me.imgStar.Size = New System.Drawing.Size(69, 13)
        Me.imgStar.TabIndex = 375
        Me.imgStar.TabStop = False
        '
        'butChangeGame
        '
        Me.butChangeGame.FlatAppearance.BorderSize = 0
        Me.butChangeGame.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butChangeGame.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butChangeGame.Location = New System.Drawing.Point(750, 527)
        Me.butChangeGame.Name = "butChangeGame"
        Me.butChangeGame.Size = New System.Drawing.Size(232, 22)
        Me.butChangeGame.TabIndex = 374
        Me.butChangeGame.Text = "Change Game"
        Me.butChangeGame.UseVisualStyleBackColor = True
        '
        'labArena
        '
        Me.labArena.AutoSize = True
        Me.labArena.BackColor = System.Drawing.Color.Transparent
        Me.labArena.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArena.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labArena.Location = New System.Drawing.Point(779, 405)
        Me.labArena.Name = "labArena"
        Me.labArena.Size = New System.Drawing.Size(91, 14)
        Me.labArena.TabIndex = 373
        Me.labArena.Text = "#12 South Bend"
        Me.labArena.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labConference
        '
        Me.labConference.AutoSize = True
        Me.labConference.BackColor = System.Drawing.Color.Transparent
        Me.labConference.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConference.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labConference.Location = New System.Drawing.Point(809, 384)
        Me.labConference.Name = "labConference"
        Me.labConference.Size = New System.Drawing.Size(91, 14)
        Me.labConference.TabIndex = 372
        Me.labConference.Text = "#12 South Bend"
        Me.labConference.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labLocation
        '
        Me.labLocation.AutoSize = True
        Me.labLocation.BackColor = System.Drawing.Color.Transparent
        Me.labLocation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labLocation.Location = New System.Drawing.Point(794, 364)
        Me.labLocation.Name = "labLocation"
        Me.labLocation.Size = New System.Drawing.Size(91, 14)
        Me.labLocation.TabIndex = 371
        Me.labLocation.Text = "#12 South Bend"
        Me.labLocation.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labOpponent
        '
        Me.labOpponent.AutoSize = True
        Me.labOpponent.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labOpponent.Location = New System.Drawing.Point(785, 322)
        Me.labOpponent.Name = "labOpponent"
        Me.labOpponent.Size = New System.Drawing.Size(91, 14)
        Me.labOpponent.TabIndex = 370
        Me.labOpponent.Text = "#12 South Bend"
        Me.labOpponent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHome
        '
        Me.labHome.AutoSize = True
        Me.labHome.BackColor = System.Drawing.Color.Transparent
        Me.labHome.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHome.ForeColor = System.Drawing.Color.Gray
        Me.labHome.Location = New System.Drawing.Point(887, 477)
        Me.labHome.Name = "labHome"
        Me.labHome.Size = New System.Drawing.Size(41, 11)
        Me.labHome.TabIndex = 369
        Me.labHome.Text = "MIZZOU"
        Me.labHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labDate
        '
        Me.labDate.AutoSize = True
        Me.labDate.BackColor = System.Drawing.Color.Transparent
        Me.labDate.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.labDate.Location = New System.Drawing.Point(877, 426)
        Me.labDate.Name = "labDate"
        Me.labDate.Size = New System.Drawing.Size(55, 15)
        Me.labDate.TabIndex = 368
        Me.labDate.Text = "12/08/09"
        Me.labDate.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAway
        '
        Me.labAway.AutoSize = True
        Me.labAway.BackColor = System.Drawing.Color.Transparent
        Me.labAway.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAway.ForeColor = System.Drawing.Color.Gray
        Me.labAway.Location = New System.Drawing.Point(800, 477)
        Me.labAway.Name = "labAway"
        Me.labAway.Size = New System.Drawing.Size(41, 11)
        Me.labAway.TabIndex = 367
        Me.labAway.Text = "MIZZOU"
        Me.labAway.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgHome
        '
        Me.imgHome.BackColor = System.Drawing.Color.Transparent
        Me.imgHome.Location = New System.Drawing.Point(936, 453)
        Me.imgHome.Name = "imgHome"
        Me.imgHome.Size = New System.Drawing.Size(58, 58)
        Me.imgHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHome.TabIndex = 366
        Me.imgHome.TabStop = False
        '
        'imgOppLogo
        '
        Me.imgOppLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgOppLogo.Location = New System.Drawing.Point(833, 259)
        Me.imgOppLogo.Name = "imgOppLogo"
        Me.imgOppLogo.Size = New System.Drawing.Size(60, 60)
        Me.imgOppLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgOppLogo.TabIndex = 364
        Me.imgOppLogo.TabStop = False
        '
        'ScheduleGridSource
        '
        '
        'OpponentGridSource
        '
        '
        'imgAway
        '
        Me.imgAway.BackColor = System.Drawing.Color.Transparent
        Me.imgAway.Location = New System.Drawing.Point(733, 453)
        Me.imgAway.Name = "imgAway"
        Me.imgAway.Size = New System.Drawing.Size(58, 58)
        Me.imgAway.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAway.TabIndex = 365
        Me.imgAway.TabStop = False
        '
        'OpponentGrid
        '
        Me.OpponentGrid.AllowUserToAddRows = False
        Me.OpponentGrid.AllowUserToDeleteRows = False
        Me.OpponentGrid.AllowUserToResizeColumns = False
        Me.OpponentGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.OpponentGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.OpponentGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.OpponentGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OpponentGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.OpponentGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OpponentGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.OpponentGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.OpponentGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OpponentGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.OpponentGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.OpponentGrid.Location = New System.Drawing.Point(436, 271)
        Me.OpponentGrid.MultiSelect = False
        Me.OpponentGrid.Name = "OpponentGrid"
        Me.OpponentGrid.ReadOnly = True
        Me.OpponentGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.OpponentGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.OpponentGrid.RowHeadersVisible = False
        Me.OpponentGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.OpponentGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.OpponentGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.OpponentGrid.Size = New System.Drawing.Size(271, 281)
        Me.OpponentGrid.TabIndex = 363
        '
        'ScheduleGrid
        '
        Me.ScheduleGrid.AllowUserToAddRows = False
        Me.ScheduleGrid.AllowUserToDeleteRows = False
        Me.ScheduleGrid.AllowUserToResizeColumns = False
        Me.ScheduleGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ScheduleGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.ScheduleGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.ScheduleGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ScheduleGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.ScheduleGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ScheduleGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.ScheduleGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ScheduleGrid.ColumnHeadersVisible = False
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ScheduleGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.ScheduleGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ScheduleGrid.Location = New System.Drawing.Point(12, 271)
        Me.ScheduleGrid.MultiSelect = False
        Me.ScheduleGrid.Name = "ScheduleGrid"
        Me.ScheduleGrid.ReadOnly = True
        Me.ScheduleGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ScheduleGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.ScheduleGrid.RowHeadersVisible = False
        Me.ScheduleGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.ScheduleGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ScheduleGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ScheduleGrid.Size = New System.Drawing.Size(397, 281)
        Me.ScheduleGrid.TabIndex = 362
        '
        'fraHeaderR
        '
        Me.fraHeaderR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fraHeaderR.BackgroundImage = CType(resources.GetObject("fraHeaderR.BackgroundImage"), System.Drawing.Image)
        Me.fraHeaderR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraHeaderR.Location = New System.Drawing.Point(484, 0)
        Me.fraHeaderR.Name = "fraHeaderR"
        Me.fraHeaderR.Size = New System.Drawing.Size(533, 232)
        Me.fraHeaderR.TabIndex = 430
        '
        'imgHeader
        '
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1014, 232)
        Me.imgHeader.TabIndex = 429
        Me.imgHeader.TabStop = False
        '
        'picSchedHead
        '
        Me.picSchedHead.BackColor = System.Drawing.Color.Transparent
        Me.picSchedHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picSchedHead.Image = CType(resources.GetObject("picSchedHead.Image"), System.Drawing.Image)
        Me.picSchedHead.Location = New System.Drawing.Point(0, 234)
        Me.picSchedHead.Name = "picSchedHead"
        Me.picSchedHead.Size = New System.Drawing.Size(420, 323)
        Me.picSchedHead.TabIndex = 589
        Me.picSchedHead.TabStop = False
        '
        'picSchedBase
        '
        Me.picSchedBase.BackColor = System.Drawing.Color.Transparent
        Me.picSchedBase.BackgroundImage = CType(resources.GetObject("picSchedBase.BackgroundImage"), System.Drawing.Image)
        Me.picSchedBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picSchedBase.Location = New System.Drawing.Point(0, 234)
        Me.picSchedBase.Name = "picSchedBase"
        Me.picSchedBase.Size = New System.Drawing.Size(420, 323)
        Me.picSchedBase.TabIndex = 588
        Me.picSchedBase.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(138, 125)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(107, 34)
        Me.labTeamName.TabIndex = 591
        Me.labTeamName.Text = "Label1"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(10, 81)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgLogo.TabIndex = 590
        Me.imgLogo.TabStop = False
        '
        'picOppInfo
        '
        Me.picOppInfo.BackColor = System.Drawing.Color.Transparent
        Me.picOppInfo.Image = CType(resources.GetObject("picOppInfo.Image"), System.Drawing.Image)
        Me.picOppInfo.Location = New System.Drawing.Point(721, 234)
        Me.picOppInfo.Name = "picOppInfo"
        Me.picOppInfo.Size = New System.Drawing.Size(285, 188)
        Me.picOppInfo.TabIndex = 592
        Me.picOppInfo.TabStop = False
        '
        'picNextGame
        '
        Me.picNextGame.BackColor = System.Drawing.Color.Transparent
        Me.picNextGame.Image = CType(resources.GetObject("picNextGame.Image"), System.Drawing.Image)
        Me.picNextGame.Location = New System.Drawing.Point(721, 422)
        Me.picNextGame.Name = "picNextGame"
        Me.picNextGame.Size = New System.Drawing.Size(285, 135)
        Me.picNextGame.TabIndex = 593
        Me.picNextGame.TabStop = False
        '
        'picOppHead
        '
        Me.picOppHead.BackColor = System.Drawing.Color.Transparent
        Me.picOppHead.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picOppHead.Image = CType(resources.GetObject("picOppHead.Image"), System.Drawing.Image)
        Me.picOppHead.Location = New System.Drawing.Point(430, 234)
        Me.picOppHead.Name = "picOppHead"
        Me.picOppHead.Size = New System.Drawing.Size(283, 323)
        Me.picOppHead.TabIndex = 595
        Me.picOppHead.TabStop = False
        '
        'picOppBase
        '
        Me.picOppBase.BackColor = System.Drawing.Color.Transparent
        Me.picOppBase.BackgroundImage = CType(resources.GetObject("picOppBase.BackgroundImage"), System.Drawing.Image)
        Me.picOppBase.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picOppBase.Location = New System.Drawing.Point(430, 234)
        Me.picOppBase.Name = "picOppBase"
        Me.picOppBase.Size = New System.Drawing.Size(283, 323)
        Me.picOppBase.TabIndex = 594
        Me.picOppBase.TabStop = False
        '
        'frmSetupSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgStar)
        Me.Controls.Add(Me.butChangeGame)
        Me.Controls.Add(Me.labArena)
        Me.Controls.Add(Me.labConference)
        Me.Controls.Add(Me.labLocation)
        Me.Controls.Add(Me.labOpponent)
        Me.Controls.Add(Me.labHome)
        Me.Controls.Add(Me.labDate)
        Me.Controls.Add(Me.labAway)
        Me.Controls.Add(Me.imgHome)
        Me.Controls.Add(Me.imgOppLogo)
        Me.Controls.Add(Me.imgAway)
        Me.Controls.Add(Me.OpponentGrid)
        Me.Controls.Add(Me.ScheduleGrid)
        Me.Controls.Add(Me.fraHeaderR)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.picSchedHead)
        Me.Controls.Add(Me.picSchedBase)
        Me.Controls.Add(Me.picOppInfo)
        Me.Controls.Add(Me.picOppHead)
        Me.Controls.Add(Me.picOppBase)
        Me.Controls.Add(Me.picNextGame)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmSetupSchedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgStar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgOppLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScheduleGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpponentGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OpponentGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ScheduleGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSchedHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSchedBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOppInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picNextGame, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOppHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOppBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgStar As System.Windows.Forms.PictureBox
    Friend WithEvents butChangeGame As System.Windows.Forms.Button
    Friend WithEvents labArena As System.Windows.Forms.Label
    Friend WithEvents labConference As System.Windows.Forms.Label
    Friend WithEvents labLocation As System.Windows.Forms.Label
    Friend WithEvents labOpponent As System.Windows.Forms.Label
    Friend WithEvents labHome As System.Windows.Forms.Label
    Friend WithEvents labDate As System.Windows.Forms.Label
    Friend WithEvents labAway As System.Windows.Forms.Label
    Friend WithEvents imgHome As System.Windows.Forms.PictureBox
    Friend WithEvents imgOppLogo As System.Windows.Forms.PictureBox
    Friend WithEvents ScheduleGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents OpponentGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents imgAway As System.Windows.Forms.PictureBox
    Friend WithEvents OpponentGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ScheduleGrid As System.Windows.Forms.DataGridView
    Friend WithEvents fraHeaderR As System.Windows.Forms.Panel
    Friend WithEvents imgHeader As System.Windows.Forms.PictureBox
    Friend WithEvents picSchedHead As System.Windows.Forms.PictureBox
    Friend WithEvents picSchedBase As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents picOppInfo As System.Windows.Forms.PictureBox
    Friend WithEvents picNextGame As System.Windows.Forms.PictureBox
    Friend WithEvents picOppHead As System.Windows.Forms.PictureBox
    Friend WithEvents picOppBase As System.Windows.Forms.PictureBox
End Class
