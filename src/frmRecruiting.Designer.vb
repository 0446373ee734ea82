Partial Class frmRecruiting
    Inherits LoadOnceForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRecruiting))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.fraCalendar = New System.Windows.Forms.Panel()
        Me.butCloseCalendar = New System.Windows.Forms.Button()
        Me.butMap = New System.Windows.Forms.PictureBox()
        Me.butCalendar = New System.Windows.Forms.PictureBox()
        Me.butReport5 = New System.Windows.Forms.PictureBox()
        Me.butReport4 = New System.Windows.Forms.PictureBox()
        Me.butReport3 = New System.Windows.Forms.PictureBox()
        Me.butReport6 = New System.Windows.Forms.PictureBox()
        Me.butReport1 = New System.Windows.Forms.PictureBox()
        Me.butReport2 = New System.Windows.Forms.PictureBox()
        Me.chkCallList = New System.Windows.Forms.CheckBox()
        Me.chkContacted = New System.Windows.Forms.CheckBox()
        Me.chkHideCommitted = New System.Windows.Forms.CheckBox()
        Me.chkHideSigned = New System.Windows.Forms.CheckBox()
        Me.chkInterest = New System.Windows.Forms.CheckBox()
        Me.chkPosition1 = New System.Windows.Forms.CheckBox()
        Me.chkPosition2 = New System.Windows.Forms.CheckBox()
        Me.chkPosition3 = New System.Windows.Forms.CheckBox()
        Me.chkPosition4 = New System.Windows.Forms.CheckBox()
        Me.chkPosition5 = New System.Windows.Forms.CheckBox()
        Me.chkWatching = New System.Windows.Forms.CheckBox()
        Me.cmbMaxStar = New System.Windows.Forms.ComboBox()
        Me.cmbMinStar = New System.Windows.Forms.ComboBox()
        Me.fraMap = New System.Windows.Forms.Panel()
        Me.labState50 = New System.Windows.Forms.Label()
        Me.labState49 = New System.Windows.Forms.Label()
        Me.labState48 = New System.Windows.Forms.Label()
        Me.labState47 = New System.Windows.Forms.Label()
        Me.labState46 = New System.Windows.Forms.Label()
        Me.labState45 = New System.Windows.Forms.Label()
        Me.labState44 = New System.Windows.Forms.Label()
        Me.labState43 = New System.Windows.Forms.Label()
        Me.labState42 = New System.Windows.Forms.Label()
        Me.labState41 = New System.Windows.Forms.Label()
        Me.labState40 = New System.Windows.Forms.Label()
        Me.labState39 = New System.Windows.Forms.Label()
        Me.labState38 = New System.Windows.Forms.Label()
        Me.labState37 = New System.Windows.Forms.Label()
        Me.labState36 = New System.Windows.Forms.Label()
        Me.labState35 = New System.Windows.Forms.Label()
        Me.labState34 = New System.Windows.Forms.Label()
        Me.labState33 = New System.Windows.Forms.Label()
        Me.labState32 = New System.Windows.Forms.Label()
        Me.labState30 = New System.Windows.Forms.Label()
        Me.labState31 = New System.Windows.Forms.Label()
        Me.labState29 = New System.Windows.Forms.Label()
        Me.labState28 = New System.Windows.Forms.Label()
        Me.labState27 = New System.Windows.Forms.Label()
        Me.labState26 = New System.Windows.Forms.Label()
        Me.labState25 = New System.Windows.Forms.Label()
        Me.labState24 = New System.Windows.Forms.Label()
        Me.labState23 = New System.Windows.Forms.Label()
        Me.labState22 = New System.Windows.Forms.Label()
        Me.labState21 = New System.Windows.Forms.Label()
        Me.labState20 = New System.Windows.Forms.Label()
        Me.labState19 = New System.Windows.Forms.Label()
        Me.labState18 = New System.Windows.Forms.Label()
        Me.labState17 = New System.Windows.Forms.Label()
        Me.labState16 = New System.Windows.Forms.Label()
        Me.labState15 = New System.Windows.Forms.Label()
        Me.labState14 = New System.Windows.Forms.Label()
        Me.labState13 = New System.Windows.Forms.Label()
        Me.labState12 = New System.Windows.Forms.Label()
        Me.labState11 = New System.Windows.Forms.Label()
        Me.labState10 = New System.Windows.Forms.Label()
        Me.labState9 = New System.Windows.Forms.Label()
        Me.labState8 = New System.Windows.Forms.Label()
        Me.labStateRecruits = New System.Windows.Forms.Label()
        Me.labState0 = New System.Windows.Forms.Label()
        Me.labState7 = New System.Windows.Forms.Label()
        Me.labState6 = New System.Windows.Forms.Label()
        Me.labState2 = New System.Windows.Forms.Label()
        Me.labState1 = New System.Windows.Forms.Label()
        Me.labState5 = New System.Windows.Forms.Label()
        Me.labState4 = New System.Windows.Forms.Label()
        Me.labState3 = New System.Windows.Forms.Label()
        Me.labTopPos9 = New System.Windows.Forms.Label()
        Me.labTopPos8 = New System.Windows.Forms.Label()
        Me.labTopPos7 = New System.Windows.Forms.Label()
        Me.labTopPos6 = New System.Windows.Forms.Label()
        Me.labTopPos5 = New System.Windows.Forms.Label()
        Me.labTopPos4 = New System.Windows.Forms.Label()
        Me.labTopPos3 = New System.Windows.Forms.Label()
        Me.labTopPos2 = New System.Windows.Forms.Label()
        Me.labTopPos1 = New System.Windows.Forms.Label()
        Me.labTopPos0 = New System.Windows.Forms.Label()
        Me.labTopRank9 = New System.Windows.Forms.Label()
        Me.labTopRank8 = New System.Windows.Forms.Label()
        Me.labTopRank7 = New System.Windows.Forms.Label()
        Me.labTopRank6 = New System.Windows.Forms.Label()
        Me.labTopRank5 = New System.Windows.Forms.Label()
        Me.labTopRank4 = New System.Windows.Forms.Label()
        Me.labTopRank3 = New System.Windows.Forms.Label()
        Me.labTopRank2 = New System.Windows.Forms.Label()
        Me.labTopRank1 = New System.Windows.Forms.Label()
        Me.labTopRank0 = New System.Windows.Forms.Label()
        Me.labTopPlayer9 = New System.Windows.Forms.Label()
        Me.labTopPlayer8 = New System.Windows.Forms.Label()
        Me.labTopPlayer7 = New System.Windows.Forms.Label()
        Me.labTopPlayer6 = New System.Windows.Forms.Label()
        Me.labTopPlayer5 = New System.Windows.Forms.Label()
        Me.labTopPlayer4 = New System.Windows.Forms.Label()
        Me.labTopPlayer3 = New System.Windows.Forms.Label()
        Me.labTopPlayer2 = New System.Windows.Forms.Label()
        Me.labTopPlayer1 = New System.Windows.Forms.Label()
        Me.labTopPlayer0 = New System.Windows.Forms.Label()
        Me.labRecPeriod = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.imgBaseA = New System.Windows.Forms.PictureBox()
        Me.imgBaseB = New System.Windows.Forms.PictureBox()
        Me.butRegion5 = New System.Windows.Forms.PictureBox()
        Me.butRegion4 = New System.Windows.Forms.PictureBox()
        Me.butRegion3 = New System.Windows.Forms.PictureBox()
        Me.butRegion2 = New System.Windows.Forms.PictureBox()
        Me.butRegion1 = New System.Windows.Forms.PictureBox()
        Me.butRegion6 = New System.Windows.Forms.PictureBox()
        Me.RecruitGrid = New System.Windows.Forms.DataGridView()
        Me.labBudget = New System.Windows.Forms.Label()
        Me.labDisplay = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labAdded = New System.Windows.Forms.Label()
        Me.RecruitGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butUpdate = New System.Windows.Forms.Button()
        Me.fraCalendar.SuspendLayout()
        CType(Me.butMap, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCalendar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butReport5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butReport4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butReport3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butReport6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butReport1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butReport2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMap.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBaseA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBaseB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRegion5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRegion4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRegion3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRegion2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRegion1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butRegion6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecruitGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RecruitGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraCalendar
        '
        Me.fraCalendar.BackColor = System.Drawing.Color.Blue
        Me.fraCalendar.BackgroundImage = CType(resources.GetObject("fraCalendar.BackgroundImage"), System.Drawing.Image)
        Me.fraCalendar.Controls.Add(Me.butCloseCalendar)
        Me.fraCalendar.Location = New System.Drawing.Point(1130, 100)
        Me.fraCalendar.Name = "fraCalendar"
        Me.fraCalendar.Size = New System.Drawing.Size(948, 530)
        Me.fraCalendar.TabIndex = 73
        Me.fraCalendar.Visible = False
        '
        'butCloseCalendar
        '
        Me.butCloseCalendar.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseCalendar.BackgroundImage = CType(resources.GetObject("butCloseCalendar.BackgroundImage"), System.Drawing.Image)
        Me.butCloseCalendar.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCloseCalendar.FlatAppearance.BorderSize = 0
        Me.butCloseCalendar.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butCloseCalendar.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCloseCalendar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCloseCalendar.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCloseCalendar.ForeColor = System.Drawing.Color.Red
        Me.butCloseCalendar.Location = New System.Drawing.Point(902, 13)
        Me.butCloseCalendar.Name = "butCloseCalendar"
        Me.butCloseCalendar.Size = New System.Drawing.Size(30, 30)
        Me.butCloseCalendar.TabIndex = 136
        Me.butCloseCalendar.UseVisualStyleBackColor = False
        '
        'butMap
        '
        Me.butMap.BackColor = System.Drawing.Color.Transparent
        Me.butMap.Image = CType(resources.GetObject("butMap.Image"), System.Drawing.Image)
        Me.butMap.Location = New System.Drawing.Point(32, 207)
        Me.butMap.Name = "butMap"
        Me.butMap.Size = New System.Drawing.Size(93, 61)
        Me.butMap.TabIndex = 74
        Me.butMap.TabStop = False
        '
        'butCalendar
        '
        Me.butCalendar.BackColor = System.Drawing.Color.Transparent
        Me.butCalendar.Image = CType(resources.GetObject("butCalendar.Image"), System.Drawing.Image)
        Me.butCalendar.Location = New System.Drawing.Point(242, 66)
        Me.butCalendar.Name = "butCalendar"
        Me.butCalendar.Size = New System.Drawing.Size(20, 20)
        Me.butCalendar.TabIndex = 75
        Me.butCalendar.TabStop = False
        '
        'butReport5
        '
        Me.butReport5.BackColor = System.Drawing.Color.Transparent
        Me.butReport5.Image = CType(resources.GetObject("butReport5.Image"), System.Drawing.Image)
        Me.butReport5.Location = New System.Drawing.Point(341, 210)
        Me.butReport5.Name = "butReport5"
        Me.butReport5.Size = New System.Drawing.Size(37, 42)
        Me.butReport5.TabIndex = 76
        Me.butReport5.TabStop = False
        '
        'butReport4
        '
        Me.butReport4.BackColor = System.Drawing.Color.Transparent
        Me.butReport4.Image = CType(resources.GetObject("butReport4.Image"), System.Drawing.Image)
        Me.butReport4.Location = New System.Drawing.Point(388, 210)
        Me.butReport4.Name = "butReport4"
        Me.butReport4.Size = New System.Drawing.Size(37, 42)
        Me.butReport4.TabIndex = 77
        Me.butReport4.TabStop = False
        '
        'butReport3
        '
        Me.butReport3.BackColor = System.Drawing.Color.Transparent
        Me.butReport3.Image = CType(resources.GetObject("butReport3.Image"), System.Drawing.Image)
        Me.butReport3.Location = New System.Drawing.Point(435, 210)
        Me.butReport3.Name = "butReport3"
        Me.butReport3.Size = New System.Drawing.Size(37, 42)
        Me.butReport3.TabIndex = 78
        Me.butReport3.TabStop = False
        '
        'butReport6
        '
        Me.butReport6.BackColor = System.Drawing.Color.Transparent
        Me.butReport6.Image = CType(resources.GetObject("butReport6.Image"), System.Drawing.Image)
        Me.butReport6.Location = New System.Drawing.Point(435, 253)
        Me.butReport6.Name = "butReport6"
        Me.butReport6.Size = New System.Drawing.Size(37, 42)
        Me.butReport6.TabIndex = 81
        Me.butReport6.TabStop = False
        '
        'butReport1
        '
        Me.butReport1.BackColor = System.Drawing.Color.Transparent
        Me.butReport1.Image = CType(resources.GetObject("butReport1.Image"), System.Drawing.Image)
        Me.butReport1.Location = New System.Drawing.Point(388, 253)
        Me.butReport1.Name = "butReport1"
        Me.butReport1.Size = New System.Drawing.Size(37, 42)
        Me.butReport1.TabIndex = 80
        Me.butReport1.TabStop = False
        '
        'butReport2
        '
        Me.butReport2.BackColor = System.Drawing.Color.Transparent
        Me.butReport2.Image = CType(resources.GetObject("butReport2.Image"), System.Drawing.Image)
        Me.butReport2.Location = New System.Drawing.Point(341, 253)
        Me.butReport2.Name = "butReport2"
        Me.butReport2.Size = New System.Drawing.Size(37, 42)
        Me.butReport2.TabIndex = 79
        Me.butReport2.TabStop = False
        '
        'chkCallList
        '
        Me.chkCallList.AutoSize = True
        Me.chkCallList.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkCallList.Location = New System.Drawing.Point(884, 287)
        Me.chkCallList.Name = "chkCallList"
        Me.chkCallList.Size = New System.Drawing.Size(15, 14)
        Me.chkCallList.TabIndex = 82
        Me.chkCallList.UseVisualStyleBackColor = False
        '
        'chkContacted
        '
        Me.chkContacted.AutoSize = True
        Me.chkContacted.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkContacted.Location = New System.Drawing.Point(920, 272)
        Me.chkContacted.Name = "chkContacted"
        Me.chkContacted.Size = New System.Drawing.Size(15, 14)
        Me.chkContacted.TabIndex = 83
        Me.chkContacted.UseVisualStyleBackColor = False
        '
        'chkHideCommitted
        '
        Me.chkHideCommitted.AutoSize = True
        Me.chkHideCommitted.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkHideCommitted.Location = New System.Drawing.Point(933, 255)
        Me.chkHideCommitted.Name = "chkHideCommitted"
        Me.chkHideCommitted.Size = New System.Drawing.Size(15, 14)
        Me.chkHideCommitted.TabIndex = 84
        Me.chkHideCommitted.UseVisualStyleBackColor = False
        '
        'chkHideSigned
        '
        Me.chkHideSigned.AutoSize = True
        Me.chkHideSigned.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkHideSigned.Location = New System.Drawing.Point(797, 255)
        Me.chkHideSigned.Name = "chkHideSigned"
        Me.chkHideSigned.Size = New System.Drawing.Size(15, 14)
        Me.chkHideSigned.TabIndex = 85
        Me.chkHideSigned.UseVisualStyleBackColor = False
        '
        'chkInterest
        '
        Me.chkInterest.AutoSize = True
        Me.chkInterest.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkInterest.Location = New System.Drawing.Point(747, 272)
        Me.chkInterest.Name = "chkInterest"
        Me.chkInterest.Size = New System.Drawing.Size(15, 14)
        Me.chkInterest.TabIndex = 86
        Me.chkInterest.UseVisualStyleBackColor = False
        '
        'chkPosition1
        '
        Me.chkPosition1.AutoSize = True
        Me.chkPosition1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition1.Checked = True
        Me.chkPosition1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition1.Location = New System.Drawing.Point(613, 210)
        Me.chkPosition1.Name = "chkPosition1"
        Me.chkPosition1.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition1.TabIndex = 87
        Me.chkPosition1.UseVisualStyleBackColor = False
        '
        'chkPosition2
        '
        Me.chkPosition2.AutoSize = True
        Me.chkPosition2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition2.Checked = True
        Me.chkPosition2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition2.Location = New System.Drawing.Point(659, 210)
        Me.chkPosition2.Name = "chkPosition2"
        Me.chkPosition2.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition2.TabIndex = 88
        Me.chkPosition2.UseVisualStyleBackColor = False
        '
        'chkPosition3
        '
        Me.chkPosition3.AutoSize = True
        Me.chkPosition3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition3.Checked = True
        Me.chkPosition3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition3.Location = New System.Drawing.Point(701, 210)
        Me.chkPosition3.Name = "chkPosition3"
        Me.chkPosition3.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition3.TabIndex = 89
        Me.chkPosition3.UseVisualStyleBackColor = False
        '
        'chkPosition4
        '
        Me.chkPosition4.AutoSize = True
        Me.chkPosition4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition4.Checked = True
        Me.chkPosition4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition4.Location = New System.Drawing.Point(747, 210)
        Me.chkPosition4.Name = "chkPosition4"
        Me.chkPosition4.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition4.TabIndex = 90
        Me.chkPosition4.UseVisualStyleBackColor = False
        '
        'chkPosition5
        '
        Me.chkPosition5.AutoSize = True
        Me.chkPosition5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkPosition5.Checked = True
        Me.chkPosition5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPosition5.Location = New System.Drawing.Point(789, 210)
        Me.chkPosition5.Name = "chkPosition5"
        Me.chkPosition5.Size = New System.Drawing.Size(15, 14)
        Me.chkPosition5.TabIndex = 91
        Me.chkPosition5.UseVisualStyleBackColor = False
        '
        'chkWatching
        '
        Me.chkWatching.AutoSize = True
        Me.chkWatching.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkWatching.Location = New System.Drawing.Point(766, 286)
        Me.chkWatching.Name = "chkWatching"
        Me.chkWatching.Size = New System.Drawing.Size(15, 14)
        Me.chkWatching.TabIndex = 92
        Me.chkWatching.UseVisualStyleBackColor = False
        '
        'cmbMaxStar
        '
        Me.cmbMaxStar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMaxStar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMaxStar.FormattingEnabled = True
        Me.cmbMaxStar.Location = New System.Drawing.Point(880, 230)
        Me.cmbMaxStar.Name = "cmbMaxStar"
        Me.cmbMaxStar.Size = New System.Drawing.Size(85, 22)
        Me.cmbMaxStar.TabIndex = 295
        '
        'cmbMinStar
        '
        Me.cmbMinStar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMinStar.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMinStar.FormattingEnabled = True
        Me.cmbMinStar.Location = New System.Drawing.Point(688, 230)
        Me.cmbMinStar.Name = "cmbMinStar"
        Me.cmbMinStar.Size = New System.Drawing.Size(85, 22)
        Me.cmbMinStar.TabIndex = 296
        '
        'fraMap
        '
        Me.fraMap.BackColor = System.Drawing.Color.Lime
        Me.fraMap.BackgroundImage = CType(resources.GetObject("fraMap.BackgroundImage"), System.Drawing.Image)
        Me.fraMap.Controls.Add(Me.labState50)
        Me.fraMap.Controls.Add(Me.labState49)
        Me.fraMap.Controls.Add(Me.labState48)
        Me.fraMap.Controls.Add(Me.labState47)
        Me.fraMap.Controls.Add(Me.labState46)
        Me.fraMap.Controls.Add(Me.labState45)
        Me.fraMap.Controls.Add(Me.labState44)
        Me.fraMap.Controls.Add(Me.labState43)
        Me.fraMap.Controls.Add(Me.labState42)
        Me.fraMap.Controls.Add(Me.labState41)
        Me.fraMap.Controls.Add(Me.labState40)
        Me.fraMap.Controls.Add(Me.labState39)
        Me.fraMap.Controls.Add(Me.labState38)
        Me.fraMap.Controls.Add(Me.labState37)
        Me.fraMap.Controls.Add(Me.labState36)
        Me.fraMap.Controls.Add(Me.labState35)
        Me.fraMap.Controls.Add(Me.labState34)
        Me.fraMap.Controls.Add(Me.labState33)
        Me.fraMap.Controls.Add(Me.labState32)
        Me.fraMap.Controls.Add(Me.labState30)
        Me.fraMap.Controls.Add(Me.labState31)
        Me.fraMap.Controls.Add(Me.labState29)
        Me.fraMap.Controls.Add(Me.labState28)
        Me.fraMap.Controls.Add(Me.labState27)
        Me.fraMap.Controls.Add(Me.labState26)
        Me.fraMap.Controls.Add(Me.labState25)
        Me.fraMap.Controls.Add(Me.labState24)
        Me.fraMap.Controls.Add(Me.labState23)
        Me.fraMap.Controls.Add(Me.labState22)
        Me.fraMap.Controls.Add(Me.labState21)
        Me.fraMap.Controls.Add(Me.labState20)
        Me.fraMap.Controls.Add(Me.labState19)
        Me.fraMap.Controls.Add(Me.labState18)
        Me.fraMap.Controls.Add(Me.labState17)
        Me.fraMap.Controls.Add(Me.labState16)
        Me.fraMap.Controls.Add(Me.labState15)
        Me.fraMap.Controls.Add(Me.labState14)
        Me.fraMap.Controls.Add(Me.labState13)
        Me.fraMap.Controls.Add(Me.labState12)
        Me.fraMap.Controls.Add(Me.labState11)
        Me.fraMap.Controls.Add(Me.labState10)
        Me.fraMap.Controls.Add(Me.labState9)
        Me.fraMap.Controls.Add(Me.labState8)
        Me.fraMap.Controls.Add(Me.labStateRecruits)
        Me.fraMap.Controls.Add(Me.labState0)
        Me.fraMap.Controls.Add(Me.labState7)
        Me.fraMap.Controls.Add(Me.labState6)
        Me.fraMap.Controls.Add(Me.labState2)
        Me.fraMap.Controls.Add(Me.labState1)
        Me.fraMap.Controls.Add(Me.labState5)
        Me.fraMap.Controls.Add(Me.labState4)
        Me.fraMap.Controls.Add(Me.labState3)
        Me.fraMap.Controls.Add(Me.labTopPos9)
        Me.fraMap.Controls.Add(Me.labTopPos8)
        Me.fraMap.Controls.Add(Me.labTopPos7)
        Me.fraMap.Controls.Add(Me.labTopPos6)
        Me.fraMap.Controls.Add(Me.labTopPos5)
        Me.fraMap.Controls.Add(Me.labTopPos4)
        Me.fraMap.Controls.Add(Me.labTopPos3)
        Me.fraMap.Controls.Add(Me.labTopPos2)
        Me.fraMap.Controls.Add(Me.labTopPos1)
        Me.fraMap.Controls.Add(Me.labTopPos0)
        Me.fraMap.Controls.Add(Me.labTopRank9)
        Me.fraMap.Controls.Add(Me.labTopRank8)
        Me.fraMap.Controls.Add(Me.labTopRank7)
        Me.fraMap.Controls.Add(Me.labTopRank6)
        Me.fraMap.Controls.Add(Me.labTopRank5)
        Me.fraMap.Controls.Add(Me.labTopRank4)
        Me.fraMap.Controls.Add(Me.labTopRank3)
        Me.fraMap.Controls.Add(Me.labTopRank2)
        Me.fraMap.Controls.Add(Me.labTopRank1)
        Me.fraMap.Controls.Add(Me.labTopRank0)
        Me.fraMap.Controls.Add(Me.labTopPlayer9)
        Me.fraMap.Controls.Add(Me.labTopPlayer8)
        Me.fraMap.Controls.Add(Me.labTopPlayer7)
        Me.fraMap.Controls.Add(Me.labTopPlayer6)
        Me.fraMap.Controls.Add(Me.labTopPlayer5)
        Me.fraMap.Controls.Add(Me.labTopPlayer4)
        Me.fraMap.Controls.Add(Me.labTopPlayer3)
        Me.fraMap.Controls.Add(Me.labTopPlayer2)
        Me.fraMap.Controls.Add(Me.labTopPlayer1)
        Me.fraMap.Controls.Add(Me.labTopPlayer0)
        Me.fraMap.Location = New System.Drawing.Point(1065, 132)
        Me.fraMap.Name = "fraMap"
        Me.fraMap.Size = New System.Drawing.Size(948, 530)
        Me.fraMap.TabIndex = 297
        Me.fraMap.Visible = False
        '
        'labState50
        '
        Me.labState50.BackColor = System.Drawing.Color.Transparent
        Me.labState50.Location = New System.Drawing.Point(526, 290)
        Me.labState50.Name = "labState50"
        Me.labState50.Size = New System.Drawing.Size(63, 20)
        Me.labState50.TabIndex = 684
        '
        'labState49
        '
        Me.labState49.BackColor = System.Drawing.Color.Transparent
        Me.labState49.Location = New System.Drawing.Point(541, 261)
        Me.labState49.Name = "labState49"
        Me.labState49.Size = New System.Drawing.Size(35, 22)
        Me.labState49.TabIndex = 683
        '
        'labState48
        '
        Me.labState48.BackColor = System.Drawing.Color.Transparent
        Me.labState48.Location = New System.Drawing.Point(517, 252)
        Me.labState48.Name = "labState48"
        Me.labState48.Size = New System.Drawing.Size(20, 25)
        Me.labState48.TabIndex = 682
        '
        'labState47
        '
        Me.labState47.BackColor = System.Drawing.Color.Transparent
        Me.labState47.Location = New System.Drawing.Point(582, 240)
        Me.labState47.Name = "labState47"
        Me.labState47.Size = New System.Drawing.Size(10, 10)
        Me.labState47.TabIndex = 681
        '
        'labState46
        '
        Me.labState46.BackColor = System.Drawing.Color.Transparent
        Me.labState46.Location = New System.Drawing.Point(558, 240)
        Me.labState46.Name = "labState46"
        Me.labState46.Size = New System.Drawing.Size(15, 10)
        Me.labState46.TabIndex = 680
        '
        'labState45
        '
        Me.labState45.BackColor = System.Drawing.Color.Transparent
        Me.labState45.Location = New System.Drawing.Point(587, 217)
        Me.labState45.Name = "labState45"
        Me.labState45.Size = New System.Drawing.Size(20, 15)
        Me.labState45.TabIndex = 679
        '
        'labState44
        '
        Me.labState44.BackColor = System.Drawing.Color.Transparent
        Me.labState44.Location = New System.Drawing.Point(530, 212)
        Me.labState44.Name = "labState44"
        Me.labState44.Size = New System.Drawing.Size(47, 25)
        Me.labState44.TabIndex = 678
        '
        'labState43
        '
        Me.labState43.BackColor = System.Drawing.Color.Transparent
        Me.labState43.Location = New System.Drawing.Point(614, 198)
        Me.labState43.Name = "labState43"
        Me.labState43.Size = New System.Drawing.Size(5, 5)
        Me.labState43.TabIndex = 677
        '
        'labState42
        '
        Me.labState42.BackColor = System.Drawing.Color.Transparent
        Me.labState42.Location = New System.Drawing.Point(600, 198)
        Me.labState42.Name = "labState42"
        Me.labState42.Size = New System.Drawing.Size(10, 10)
        Me.labState42.TabIndex = 676
        '
        'labState41
        '
        Me.labState41.BackColor = System.Drawing.Color.Transparent
        Me.labState41.Location = New System.Drawing.Point(533, 165)
        Me.labState41.Name = "labState41"
        Me.labState41.Size = New System.Drawing.Size(50, 40)
        Me.labState41.TabIndex = 675
        '
        'labState40
        '
        Me.labState40.BackColor = System.Drawing.Color.Transparent
        Me.labState40.Location = New System.Drawing.Point(598, 188)
        Me.labState40.Name = "labState40"
        Me.labState40.Size = New System.Drawing.Size(30, 5)
        Me.labState40.TabIndex = 674
        '
        'labState39
        '
        Me.labState39.BackColor = System.Drawing.Color.Transparent
        Me.labState39.Location = New System.Drawing.Point(602, 166)
        Me.labState39.Name = "labState39"
        Me.labState39.Size = New System.Drawing.Size(10, 15)
        Me.labState39.TabIndex = 673
        '
        'labState38
        '
        Me.labState38.BackColor = System.Drawing.Color.Transparent
        Me.labState38.Location = New System.Drawing.Point(587, 158)
        Me.labState38.Name = "labState38"
        Me.labState38.Size = New System.Drawing.Size(10, 15)
        Me.labState38.TabIndex = 672
        '
        'labState37
        '
        Me.labState37.BackColor = System.Drawing.Color.Transparent
        Me.labState37.Location = New System.Drawing.Point(611, 114)
        Me.labState37.Name = "labState37"
        Me.labState37.Size = New System.Drawing.Size(25, 47)
        Me.labState37.TabIndex = 671
        '
        'labState36
        '
        Me.labState36.BackColor = System.Drawing.Color.Transparent
        Me.labState36.Location = New System.Drawing.Point(519, 380)
        Me.labState36.Name = "labState36"
        Me.labState36.Size = New System.Drawing.Size(48, 73)
        Me.labState36.TabIndex = 670
        '
        'labState35
        '
        Me.labState35.BackColor = System.Drawing.Color.Transparent
        Me.labState35.Location = New System.Drawing.Point(520, 316)
        Me.labState35.Name = "labState35"
        Me.labState35.Size = New System.Drawing.Size(39, 37)
        Me.labState35.TabIndex = 669
        '
        'labState34
        '
        Me.labState34.BackColor = System.Drawing.Color.Transparent
        Me.labState34.Location = New System.Drawing.Point(493, 329)
        Me.labState34.Name = "labState34"
        Me.labState34.Size = New System.Drawing.Size(25, 51)
        Me.labState34.TabIndex = 668
        '
        'labState33
        '
        Me.labState33.BackColor = System.Drawing.Color.Transparent
        Me.labState33.Location = New System.Drawing.Point(456, 329)
        Me.labState33.Name = "labState33"
        Me.labState33.Size = New System.Drawing.Size(25, 51)
        Me.labState33.TabIndex = 667
        '
        'labState32
        '
        Me.labState32.BackColor = System.Drawing.Color.Transparent
        Me.labState32.Location = New System.Drawing.Point(422, 329)
        Me.labState32.Name = "labState32"
        Me.labState32.Size = New System.Drawing.Size(25, 51)
        Me.labState32.TabIndex = 666
        '
        'labState30
        '
        Me.labState30.BackColor = System.Drawing.Color.Transparent
        Me.labState30.Location = New System.Drawing.Point(448, 280)
        Me.labState30.Name = "labState30"
        Me.labState30.Size = New System.Drawing.Size(63, 20)
        Me.labState30.TabIndex = 665
        '
        'labState31
        '
        Me.labState31.BackColor = System.Drawing.Color.Transparent
        Me.labState31.Location = New System.Drawing.Point(434, 304)
        Me.labState31.Name = "labState31"
        Me.labState31.Size = New System.Drawing.Size(63, 20)
        Me.labState31.TabIndex = 664
        '
        'labState29
        '
        Me.labState29.BackColor = System.Drawing.Color.Transparent
        Me.labState29.Location = New System.Drawing.Point(386, 356)
        Me.labState29.Name = "labState29"
        Me.labState29.Size = New System.Drawing.Size(30, 58)
        Me.labState29.TabIndex = 663
        '
        'labState28
        '
        Me.labState28.BackColor = System.Drawing.Color.Transparent
        Me.labState28.Location = New System.Drawing.Point(380, 316)
        Me.labState28.Name = "labState28"
        Me.labState28.Size = New System.Drawing.Size(39, 37)
        Me.labState28.TabIndex = 662
        '
        'labState27
        '
        Me.labState27.BackColor = System.Drawing.Color.Transparent
        Me.labState27.Location = New System.Drawing.Point(487, 226)
        Me.labState27.Name = "labState27"
        Me.labState27.Size = New System.Drawing.Size(29, 35)
        Me.labState27.TabIndex = 661
        '
        'labState26
        '
        Me.labState26.BackColor = System.Drawing.Color.Transparent
        Me.labState26.Location = New System.Drawing.Point(450, 230)
        Me.labState26.Name = "labState26"
        Me.labState26.Size = New System.Drawing.Size(25, 47)
        Me.labState26.TabIndex = 660
        '
        'labState25
        '
        Me.labState25.BackColor = System.Drawing.Color.Transparent
        Me.labState25.Location = New System.Drawing.Point(449, 163)
        Me.labState25.Name = "labState25"
        Me.labState25.Size = New System.Drawing.Size(51, 62)
        Me.labState25.TabIndex = 659
        '
        'labState24
        '
        Me.labState24.BackColor = System.Drawing.Color.Transparent
        Me.labState24.Location = New System.Drawing.Point(417, 222)
        Me.labState24.Name = "labState24"
        Me.labState24.Size = New System.Drawing.Size(26, 67)
        Me.labState24.TabIndex = 658
        '
        'labState23
        '
        Me.labState23.BackColor = System.Drawing.Color.Transparent
        Me.labState23.Location = New System.Drawing.Point(398, 167)
        Me.labState23.Name = "labState23"
        Me.labState23.Size = New System.Drawing.Size(39, 52)
        Me.labState23.TabIndex = 657
        '
        'labState22
        '
        Me.labState22.BackColor = System.Drawing.Color.Transparent
        Me.labState22.Location = New System.Drawing.Point(368, 256)
        Me.labState22.Name = "labState22"
        Me.labState22.Size = New System.Drawing.Size(46, 54)
        Me.labState22.TabIndex = 656
        '
        'labState21
        '
        Me.labState21.BackColor = System.Drawing.Color.Transparent
        Me.labState21.Location = New System.Drawing.Point(359, 213)
        Me.labState21.Name = "labState21"
        Me.labState21.Size = New System.Drawing.Size(39, 36)
        Me.labState21.TabIndex = 655
        '
        'labState20
        '
        Me.labState20.BackColor = System.Drawing.Color.Transparent
        Me.labState20.Location = New System.Drawing.Point(354, 138)
        Me.labState20.Name = "labState20"
        Me.labState20.Size = New System.Drawing.Size(38, 69)
        Me.labState20.TabIndex = 654
        '
        'labState19
        '
        Me.labState19.BackColor = System.Drawing.Color.Transparent
        Me.labState19.Location = New System.Drawing.Point(276, 360)
        Me.labState19.Name = "labState19"
        Me.labState19.Size = New System.Drawing.Size(107, 99)
        Me.labState19.TabIndex = 653
        '
        'labState18
        '
        Me.labState18.BackColor = System.Drawing.Color.Transparent
        Me.labState18.Location = New System.Drawing.Point(320, 320)
        Me.labState18.Name = "labState18"
        Me.labState18.Size = New System.Drawing.Size(50, 37)
        Me.labState18.TabIndex = 652
        '
        'labState17
        '
        Me.labState17.BackColor = System.Drawing.Color.Transparent
        Me.labState17.Location = New System.Drawing.Point(297, 274)
        Me.labState17.Name = "labState17"
        Me.labState17.Size = New System.Drawing.Size(65, 37)
        Me.labState17.TabIndex = 651
        '
        'labState16
        '
        Me.labState16.BackColor = System.Drawing.Color.Transparent
        Me.labState16.Location = New System.Drawing.Point(214, 261)
        Me.labState16.Name = "labState16"
        Me.labState16.Size = New System.Drawing.Size(62, 49)
        Me.labState16.TabIndex = 650
        '
        'labState15
        '
        Me.labState15.BackColor = System.Drawing.Color.Transparent
        Me.labState15.Location = New System.Drawing.Point(280, 231)
        Me.labState15.Name = "labState15"
        Me.labState15.Size = New System.Drawing.Size(65, 37)
        Me.labState15.TabIndex = 649
        '
        'labState14
        '
        Me.labState14.BackColor = System.Drawing.Color.Transparent
        Me.labState14.Location = New System.Drawing.Point(282, 189)
        Me.labState14.Name = "labState14"
        Me.labState14.Size = New System.Drawing.Size(63, 35)
        Me.labState14.TabIndex = 648
        '
        'labState13
        '
        Me.labState13.BackColor = System.Drawing.Color.Transparent
        Me.labState13.Location = New System.Drawing.Point(286, 142)
        Me.labState13.Name = "labState13"
        Me.labState13.Size = New System.Drawing.Size(50, 37)
        Me.labState13.TabIndex = 647
        '
        'labState12
        '
        Me.labState12.BackColor = System.Drawing.Color.Transparent
        Me.labState12.Location = New System.Drawing.Point(217, 324)
        Me.labState12.Name = "labState12"
        Me.labState12.Size = New System.Drawing.Size(58, 56)
        Me.labState12.TabIndex = 646
        '
        'labState11
        '
        Me.labState11.BackColor = System.Drawing.Color.Transparent
        Me.labState11.Location = New System.Drawing.Point(156, 320)
        Me.labState11.Name = "labState11"
        Me.labState11.Size = New System.Drawing.Size(48, 73)
        Me.labState11.TabIndex = 645
        '
        'labState10
        '
        Me.labState10.BackColor = System.Drawing.Color.Transparent
        Me.labState10.Location = New System.Drawing.Point(168, 254)
        Me.labState10.Name = "labState10"
        Me.labState10.Size = New System.Drawing.Size(32, 56)
        Me.labState10.TabIndex = 644
        '
        'labState9
        '
        Me.labState9.BackColor = System.Drawing.Color.Transparent
        Me.labState9.Location = New System.Drawing.Point(206, 203)
        Me.labState9.Name = "labState9"
        Me.labState9.Size = New System.Drawing.Size(63, 46)
        Me.labState9.TabIndex = 643
        '
        'labState8
        '
        Me.labState8.BackColor = System.Drawing.Color.Transparent
        Me.labState8.Location = New System.Drawing.Point(191, 135)
        Me.labState8.Name = "labState8"
        Me.labState8.Size = New System.Drawing.Size(73, 54)
        Me.labState8.TabIndex = 642
        '
        'labStateRecruits
        '
        Me.labStateRecruits.AutoSize = True
        Me.labStateRecruits.BackColor = System.Drawing.Color.Transparent
        Me.labStateRecruits.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStateRecruits.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labStateRecruits.Location = New System.Drawing.Point(779, 184)
        Me.labStateRecruits.Name = "labStateRecruits"
        Me.labStateRecruits.Size = New System.Drawing.Size(24, 14)
        Me.labStateRecruits.TabIndex = 641
        Me.labStateRecruits.Text = "N/R"
        '
        'labState0
        '
        Me.labState0.AutoSize = True
        Me.labState0.BackColor = System.Drawing.Color.Transparent
        Me.labState0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labState0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labState0.Location = New System.Drawing.Point(678, 142)
        Me.labState0.Name = "labState0"
        Me.labState0.Size = New System.Drawing.Size(48, 19)
        Me.labState0.TabIndex = 640
        Me.labState0.Text = "State"
        '
        'labState7
        '
        Me.labState7.BackColor = System.Drawing.Color.Transparent
        Me.labState7.Location = New System.Drawing.Point(99, 240)
        Me.labState7.Name = "labState7"
        Me.labState7.Size = New System.Drawing.Size(63, 60)
        Me.labState7.TabIndex = 639
        '
        'labState6
        '
        Me.labState6.BackColor = System.Drawing.Color.Transparent
        Me.labState6.Location = New System.Drawing.Point(145, 160)
        Me.labState6.Name = "labState6"
        Me.labState6.Size = New System.Drawing.Size(39, 71)
        Me.labState6.TabIndex = 638
        '
        'labState2
        '
        Me.labState2.BackColor = System.Drawing.Color.Transparent
        Me.labState2.Location = New System.Drawing.Point(154, 407)
        Me.labState2.Name = "labState2"
        Me.labState2.Size = New System.Drawing.Size(63, 20)
        Me.labState2.TabIndex = 637
        '
        'labState1
        '
        Me.labState1.BackColor = System.Drawing.Color.Transparent
        Me.labState1.Location = New System.Drawing.Point(62, 400)
        Me.labState1.Name = "labState1"
        Me.labState1.Size = New System.Drawing.Size(62, 57)
        Me.labState1.TabIndex = 636
        '
        'labState5
        '
        Me.labState5.BackColor = System.Drawing.Color.Transparent
        Me.labState5.Location = New System.Drawing.Point(33, 234)
        Me.labState5.Name = "labState5"
        Me.labState5.Size = New System.Drawing.Size(63, 124)
        Me.labState5.TabIndex = 635
        '
        'labState4
        '
        Me.labState4.BackColor = System.Drawing.Color.Transparent
        Me.labState4.Location = New System.Drawing.Point(44, 169)
        Me.labState4.Name = "labState4"
        Me.labState4.Size = New System.Drawing.Size(95, 46)
        Me.labState4.TabIndex = 634
        '
        'labState3
        '
        Me.labState3.BackColor = System.Drawing.Color.Transparent
        Me.labState3.Location = New System.Drawing.Point(76, 114)
        Me.labState3.Name = "labState3"
        Me.labState3.Size = New System.Drawing.Size(63, 46)
        Me.labState3.TabIndex = 633
        '
        'labTopPos9
        '
        Me.labTopPos9.AutoSize = True
        Me.labTopPos9.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos9.Location = New System.Drawing.Point(698, 421)
        Me.labTopPos9.Name = "labTopPos9"
        Me.labTopPos9.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos9.TabIndex = 632
        Me.labTopPos9.Text = "N/R"
        '
        'labTopPos8
        '
        Me.labTopPos8.AutoSize = True
        Me.labTopPos8.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos8.Location = New System.Drawing.Point(698, 400)
        Me.labTopPos8.Name = "labTopPos8"
        Me.labTopPos8.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos8.TabIndex = 631
        Me.labTopPos8.Text = "N/R"
        '
        'labTopPos7
        '
        Me.labTopPos7.AutoSize = True
        Me.labTopPos7.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos7.Location = New System.Drawing.Point(698, 379)
        Me.labTopPos7.Name = "labTopPos7"
        Me.labTopPos7.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos7.TabIndex = 630
        Me.labTopPos7.Text = "N/R"
        '
        'labTopPos6
        '
        Me.labTopPos6.AutoSize = True
        Me.labTopPos6.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos6.Location = New System.Drawing.Point(698, 358)
        Me.labTopPos6.Name = "labTopPos6"
        Me.labTopPos6.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos6.TabIndex = 629
        Me.labTopPos6.Text = "N/R"
        '
        'labTopPos5
        '
        Me.labTopPos5.AutoSize = True
        Me.labTopPos5.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos5.Location = New System.Drawing.Point(698, 337)
        Me.labTopPos5.Name = "labTopPos5"
        Me.labTopPos5.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos5.TabIndex = 628
        Me.labTopPos5.Text = "N/R"
        '
        'labTopPos4
        '
        Me.labTopPos4.AutoSize = True
        Me.labTopPos4.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos4.Location = New System.Drawing.Point(698, 316)
        Me.labTopPos4.Name = "labTopPos4"
        Me.labTopPos4.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos4.TabIndex = 627
        Me.labTopPos4.Text = "N/R"
        '
        'labTopPos3
        '
        Me.labTopPos3.AutoSize = True
        Me.labTopPos3.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos3.Location = New System.Drawing.Point(698, 296)
        Me.labTopPos3.Name = "labTopPos3"
        Me.labTopPos3.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos3.TabIndex = 626
        Me.labTopPos3.Text = "N/R"
        '
        'labTopPos2
        '
        Me.labTopPos2.AutoSize = True
        Me.labTopPos2.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos2.Location = New System.Drawing.Point(698, 275)
        Me.labTopPos2.Name = "labTopPos2"
        Me.labTopPos2.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos2.TabIndex = 625
        Me.labTopPos2.Text = "N/R"
        '
        'labTopPos1
        '
        Me.labTopPos1.AutoSize = True
        Me.labTopPos1.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos1.Location = New System.Drawing.Point(698, 254)
        Me.labTopPos1.Name = "labTopPos1"
        Me.labTopPos1.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos1.TabIndex = 624
        Me.labTopPos1.Text = "N/R"
        '
        'labTopPos0
        '
        Me.labTopPos0.AutoSize = True
        Me.labTopPos0.BackColor = System.Drawing.Color.Transparent
        Me.labTopPos0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPos0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPos0.Location = New System.Drawing.Point(698, 233)
        Me.labTopPos0.Name = "labTopPos0"
        Me.labTopPos0.Size = New System.Drawing.Size(24, 14)
        Me.labTopPos0.TabIndex = 623
        Me.labTopPos0.Text = "N/R"
        '
        'labTopRank9
        '
        Me.labTopRank9.AutoSize = True
        Me.labTopRank9.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank9.Location = New System.Drawing.Point(873, 421)
        Me.labTopRank9.Name = "labTopRank9"
        Me.labTopRank9.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank9.TabIndex = 622
        Me.labTopRank9.Text = "N/R"
        '
        'labTopRank8
        '
        Me.labTopRank8.AutoSize = True
        Me.labTopRank8.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank8.Location = New System.Drawing.Point(873, 400)
        Me.labTopRank8.Name = "labTopRank8"
        Me.labTopRank8.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank8.TabIndex = 621
        Me.labTopRank8.Text = "N/R"
        '
        'labTopRank7
        '
        Me.labTopRank7.AutoSize = True
        Me.labTopRank7.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank7.Location = New System.Drawing.Point(873, 379)
        Me.labTopRank7.Name = "labTopRank7"
        Me.labTopRank7.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank7.TabIndex = 620
        Me.labTopRank7.Text = "N/R"
        '
        'labTopRank6
        '
        Me.labTopRank6.AutoSize = True
        Me.labTopRank6.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank6.Location = New System.Drawing.Point(873, 358)
        Me.labTopRank6.Name = "labTopRank6"
        Me.labTopRank6.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank6.TabIndex = 619
        Me.labTopRank6.Text = "N/R"
        '
        'labTopRank5
        '
        Me.labTopRank5.AutoSize = True
        Me.labTopRank5.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank5.Location = New System.Drawing.Point(873, 337)
        Me.labTopRank5.Name = "labTopRank5"
        Me.labTopRank5.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank5.TabIndex = 618
        Me.labTopRank5.Text = "N/R"
        '
        'labTopRank4
        '
        Me.labTopRank4.AutoSize = True
        Me.labTopRank4.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank4.Location = New System.Drawing.Point(873, 316)
        Me.labTopRank4.Name = "labTopRank4"
        Me.labTopRank4.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank4.TabIndex = 617
        Me.labTopRank4.Text = "N/R"
        '
        'labTopRank3
        '
        Me.labTopRank3.AutoSize = True
        Me.labTopRank3.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank3.Location = New System.Drawing.Point(873, 296)
        Me.labTopRank3.Name = "labTopRank3"
        Me.labTopRank3.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank3.TabIndex = 616
        Me.labTopRank3.Text = "N/R"
        '
        'labTopRank2
        '
        Me.labTopRank2.AutoSize = True
        Me.labTopRank2.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank2.Location = New System.Drawing.Point(873, 275)
        Me.labTopRank2.Name = "labTopRank2"
        Me.labTopRank2.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank2.TabIndex = 615
        Me.labTopRank2.Text = "N/R"
        '
        'labTopRank1
        '
        Me.labTopRank1.AutoSize = True
        Me.labTopRank1.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank1.Location = New System.Drawing.Point(873, 254)
        Me.labTopRank1.Name = "labTopRank1"
        Me.labTopRank1.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank1.TabIndex = 614
        Me.labTopRank1.Text = "N/R"
        '
        'labTopRank0
        '
        Me.labTopRank0.AutoSize = True
        Me.labTopRank0.BackColor = System.Drawing.Color.Transparent
        Me.labTopRank0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopRank0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopRank0.Location = New System.Drawing.Point(873, 233)
        Me.labTopRank0.Name = "labTopRank0"
        Me.labTopRank0.Size = New System.Drawing.Size(24, 14)
        Me.labTopRank0.TabIndex = 613
        Me.labTopRank0.Text = "N/R"
        '
        'labTopPlayer9
        '
        Me.labTopPlayer9.AutoSize = True
        Me.labTopPlayer9.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer9.Location = New System.Drawing.Point(721, 421)
        Me.labTopPlayer9.Name = "labTopPlayer9"
        Me.labTopPlayer9.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer9.TabIndex = 612
        Me.labTopPlayer9.Text = "Firstname Lastname"
        '
        'labTopPlayer8
        '
        Me.labTopPlayer8.AutoSize = True
        Me.labTopPlayer8.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer8.Location = New System.Drawing.Point(721, 400)
        Me.labTopPlayer8.Name = "labTopPlayer8"
        Me.labTopPlayer8.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer8.TabIndex = 611
        Me.labTopPlayer8.Text = "Firstname Lastname"
        '
        'labTopPlayer7
        '
        Me.labTopPlayer7.AutoSize = True
        Me.labTopPlayer7.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer7.Location = New System.Drawing.Point(721, 379)
        Me.labTopPlayer7.Name = "labTopPlayer7"
        Me.labTopPlayer7.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer7.TabIndex = 610
        Me.labTopPlayer7.Text = "Firstname Lastname"
        '
        'labTopPlayer6
        '
        Me.labTopPlayer6.AutoSize = True
        Me.labTopPlayer6.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer6.Location = New System.Drawing.Point(721, 358)
        Me.labTopPlayer6.Name = "labTopPlayer6"
        Me.labTopPlayer6.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer6.TabIndex = 609
        Me.labTopPlayer6.Text = "Firstname Lastname"
        '
        'labTopPlayer5
        '
        Me.labTopPlayer5.AutoSize = True
        Me.labTopPlayer5.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer5.Location = New System.Drawing.Point(721, 337)
        Me.labTopPlayer5.Name = "labTopPlayer5"
        Me.labTopPlayer5.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer5.TabIndex = 608
        Me.labTopPlayer5.Text = "Firstname Lastname"
        '
        'labTopPlayer4
        '
        Me.labTopPlayer4.AutoSize = True
        Me.labTopPlayer4.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer4.Location = New System.Drawing.Point(721, 316)
        Me.labTopPlayer4.Name = "labTopPlayer4"
        Me.labTopPlayer4.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer4.TabIndex = 607
        Me.labTopPlayer4.Text = "Firstname Lastname"
        '
        'labTopPlayer3
        '
        Me.labTopPlayer3.AutoSize = True
        Me.labTopPlayer3.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer3.Location = New System.Drawing.Point(721, 296)
        Me.labTopPlayer3.Name = "labTopPlayer3"
        Me.labTopPlayer3.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer3.TabIndex = 606
        Me.labTopPlayer3.Text = "Firstname Lastname"
        '
        'labTopPlayer2
        '
        Me.labTopPlayer2.AutoSize = True
        Me.labTopPlayer2.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer2.Location = New System.Drawing.Point(721, 275)
        Me.labTopPlayer2.Name = "labTopPlayer2"
        Me.labTopPlayer2.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer2.TabIndex = 605
        Me.labTopPlayer2.Text = "Firstname Lastname"
        '
        'labTopPlayer1
        '
        Me.labTopPlayer1.AutoSize = True
        Me.labTopPlayer1.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer1.Location = New System.Drawing.Point(721, 254)
        Me.labTopPlayer1.Name = "labTopPlayer1"
        Me.labTopPlayer1.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer1.TabIndex = 604
        Me.labTopPlayer1.Text = "Firstname Lastname"
        '
        'labTopPlayer0
        '
        Me.labTopPlayer0.AutoSize = True
        Me.labTopPlayer0.BackColor = System.Drawing.Color.Transparent
        Me.labTopPlayer0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTopPlayer0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTopPlayer0.Location = New System.Drawing.Point(721, 233)
        Me.labTopPlayer0.Name = "labTopPlayer0"
        Me.labTopPlayer0.Size = New System.Drawing.Size(121, 14)
        Me.labTopPlayer0.TabIndex = 603
        Me.labTopPlayer0.Text = "Firstname Lastname"
        '
        'labRecPeriod
        '
        Me.labRecPeriod.AutoSize = True
        Me.labRecPeriod.BackColor = System.Drawing.Color.Transparent
        Me.labRecPeriod.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecPeriod.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labRecPeriod.Location = New System.Drawing.Point(174, 69)
        Me.labRecPeriod.Name = "labRecPeriod"
        Me.labRecPeriod.Size = New System.Drawing.Size(65, 15)
        Me.labRecPeriod.TabIndex = 298
        Me.labRecPeriod.Text = "Evaluation"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(845, 59)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(115, 115)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 588
        Me.imgLogo.TabStop = False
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
        Me.imgHeader.TabIndex = 589
        Me.imgHeader.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(728, 100)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(107, 34)
        Me.labTeamName.TabIndex = 590
        Me.labTeamName.Text = "Label1"
        '
        'imgBaseA
        '
        Me.imgBaseA.BackColor = System.Drawing.Color.Transparent
        Me.imgBaseA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgBaseA.Image = CType(resources.GetObject("imgBaseA.Image"), System.Drawing.Image)
        Me.imgBaseA.Location = New System.Drawing.Point(0, 181)
        Me.imgBaseA.Name = "imgBaseA"
        Me.imgBaseA.Size = New System.Drawing.Size(1014, 122)
        Me.imgBaseA.TabIndex = 591
        Me.imgBaseA.TabStop = False
        '
        'imgBaseB
        '
        Me.imgBaseB.BackColor = System.Drawing.Color.Transparent
        Me.imgBaseB.BackgroundImage = CType(resources.GetObject("imgBaseB.BackgroundImage"), System.Drawing.Image)
        Me.imgBaseB.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgBaseB.Image = CType(resources.GetObject("imgBaseB.Image"), System.Drawing.Image)
        Me.imgBaseB.Location = New System.Drawing.Point(0, 304)
        Me.imgBaseB.Name = "imgBaseB"
        Me.imgBaseB.Size = New System.Drawing.Size(1014, 257)
        Me.imgBaseB.TabIndex = 592
        Me.imgBaseB.TabStop = False
        '
        'butRegion5
        '
        Me.butRegion5.BackColor = System.Drawing.Color.Transparent
        Me.butRegion5.Image = CType(resources.GetObject("butRegion5.Image"), System.Drawing.Image)
        Me.butRegion5.Location = New System.Drawing.Point(201, 209)
        Me.butRegion5.Name = "butRegion5"
        Me.butRegion5.Size = New System.Drawing.Size(15, 9)
        Me.butRegion5.TabIndex = 593
        Me.butRegion5.TabStop = False
        '
        'butRegion4
        '
        Me.butRegion4.BackColor = System.Drawing.Color.Transparent
        Me.butRegion4.Image = CType(resources.GetObject("butRegion4.Image"), System.Drawing.Image)
        Me.butRegion4.Location = New System.Drawing.Point(201, 225)
        Me.butRegion4.Name = "butRegion4"
        Me.butRegion4.Size = New System.Drawing.Size(15, 9)
        Me.butRegion4.TabIndex = 594
        Me.butRegion4.TabStop = False
        '
        'butRegion3
        '
        Me.butRegion3.BackColor = System.Drawing.Color.Transparent
        Me.butRegion3.Image = CType(resources.GetObject("butRegion3.Image"), System.Drawing.Image)
        Me.butRegion3.Location = New System.Drawing.Point(201, 240)
        Me.butRegion3.Name = "butRegion3"
        Me.butRegion3.Size = New System.Drawing.Size(15, 9)
        Me.butRegion3.TabIndex = 595
        Me.butRegion3.TabStop = False
        '
        'butRegion2
        '
        Me.butRegion2.BackColor = System.Drawing.Color.Transparent
        Me.butRegion2.Image = CType(resources.GetObject("butRegion2.Image"), System.Drawing.Image)
        Me.butRegion2.Location = New System.Drawing.Point(201, 256)
        Me.butRegion2.Name = "butRegion2"
        Me.butRegion2.Size = New System.Drawing.Size(15, 9)
        Me.butRegion2.TabIndex = 596
        Me.butRegion2.TabStop = False
        '
        'butRegion1
        '
        Me.butRegion1.BackColor = System.Drawing.Color.Transparent
        Me.butRegion1.Image = CType(resources.GetObject("butRegion1.Image"), System.Drawing.Image)
        Me.butRegion1.Location = New System.Drawing.Point(201, 271)
        Me.butRegion1.Name = "butRegion1"
        Me.butRegion1.Size = New System.Drawing.Size(15, 9)
        Me.butRegion1.TabIndex = 597
        Me.butRegion1.TabStop = False
        '
        'butRegion6
        '
        Me.butRegion6.BackColor = System.Drawing.Color.Transparent
        Me.butRegion6.Image = CType(resources.GetObject("butRegion6.Image"), System.Drawing.Image)
        Me.butRegion6.Location = New System.Drawing.Point(201, 287)
        Me.butRegion6.Name = "butRegion6"
        Me.butRegion6.Size = New System.Drawing.Size(15, 9)
        Me.butRegion6.TabIndex = 598
        Me.butRegion6.TabStop = False
        '
        'RecruitGrid
        '
        Me.RecruitGrid.AllowUserToAddRows = False
        Me.RecruitGrid.AllowUserToDeleteRows = False
        Me.RecruitGrid.AllowUserToResizeColumns = False
        Me.RecruitGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(1, Byte), Integer))
        Me.RecruitGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.RecruitGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        Me.RecruitGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RecruitGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.RecruitGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RecruitGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.RecruitGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(46, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.RecruitGrid.DefaultCellStyle = DataGridViewCellStyle10
        Me.RecruitGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.RecruitGrid.EnableHeadersVisualStyles = False
        Me.RecruitGrid.Location = New System.Drawing.Point(13, 327)
        Me.RecruitGrid.MultiSelect = False
        Me.RecruitGrid.Name = "RecruitGrid"
        Me.RecruitGrid.ReadOnly = True
        Me.RecruitGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.RecruitGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.RecruitGrid.RowHeadersVisible = False
        Me.RecruitGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.RecruitGrid.RowTemplate.Height = 20
        Me.RecruitGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RecruitGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.RecruitGrid.Size = New System.Drawing.Size(990, 227)
        Me.RecruitGrid.TabIndex = 599
        '
        'labBudget
        '
        Me.labBudget.AutoSize = True
        Me.labBudget.BackColor = System.Drawing.Color.Transparent
        Me.labBudget.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBudget.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBudget.Location = New System.Drawing.Point(270, 85)
        Me.labBudget.Name = "labBudget"
        Me.labBudget.Size = New System.Drawing.Size(78, 15)
        Me.labBudget.TabIndex = 600
        Me.labBudget.Text = "1,000,000 / 3"
        '
        'labDisplay
        '
        Me.labDisplay.AutoSize = True
        Me.labDisplay.BackColor = System.Drawing.Color.Transparent
        Me.labDisplay.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDisplay.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDisplay.Location = New System.Drawing.Point(136, 102)
        Me.labDisplay.Name = "labDisplay"
        Me.labDisplay.Size = New System.Drawing.Size(21, 15)
        Me.labDisplay.TabIndex = 601
        Me.labDisplay.Text = "__"
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'labAdded
        '
        Me.labAdded.AutoSize = True
        Me.labAdded.BackColor = System.Drawing.Color.Transparent
        Me.labAdded.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAdded.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAdded.Location = New System.Drawing.Point(401, 159)
        Me.labAdded.Name = "labAdded"
        Me.labAdded.Size = New System.Drawing.Size(108, 15)
        Me.labAdded.TabIndex = 602
        Me.labAdded.Text = "Added to Call List!"
        Me.labAdded.Visible = False
        '
        'butUpdate
        '
        Me.butUpdate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butUpdate.Location = New System.Drawing.Point(972, 275)
        Me.butUpdate.Name = "butUpdate"
        Me.butUpdate.Size = New System.Drawing.Size(30, 20)
        Me.butUpdate.TabIndex = 603
        Me.butUpdate.Text = "Go"
        Me.butUpdate.UseVisualStyleBackColor = True
        '
        'frmRecruiting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butUpdate)
        Me.Controls.Add(Me.fraMap)
        Me.Controls.Add(Me.labAdded)
        Me.Controls.Add(Me.labDisplay)
        Me.Controls.Add(Me.labBudget)
        Me.Controls.Add(Me.fraCalendar)
        Me.Controls.Add(Me.RecruitGrid)
        Me.Controls.Add(Me.butRegion6)
        Me.Controls.Add(Me.butRegion1)
        Me.Controls.Add(Me.butRegion2)
        Me.Controls.Add(Me.butRegion3)
        Me.Controls.Add(Me.butRegion4)
        Me.Controls.Add(Me.butRegion5)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.labRecPeriod)
        Me.Controls.Add(Me.cmbMinStar)
        Me.Controls.Add(Me.cmbMaxStar)
        Me.Controls.Add(Me.chkWatching)
        Me.Controls.Add(Me.chkPosition5)
        Me.Controls.Add(Me.chkPosition4)
        Me.Controls.Add(Me.chkPosition3)
        Me.Controls.Add(Me.chkPosition2)
        Me.Controls.Add(Me.chkPosition1)
        Me.Controls.Add(Me.chkInterest)
        Me.Controls.Add(Me.chkHideSigned)
        Me.Controls.Add(Me.chkHideCommitted)
        Me.Controls.Add(Me.chkContacted)
        Me.Controls.Add(Me.chkCallList)
        Me.Controls.Add(Me.butReport6)
        Me.Controls.Add(Me.butReport1)
        Me.Controls.Add(Me.butReport2)
        Me.Controls.Add(Me.butReport3)
        Me.Controls.Add(Me.butReport4)
        Me.Controls.Add(Me.butReport5)
        Me.Controls.Add(Me.butCalendar)
        Me.Controls.Add(Me.butMap)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBaseB)
        Me.Controls.Add(Me.imgBaseA)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmRecruiting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraCalendar.ResumeLayout(False)
        CType(Me.butMap, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCalendar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butReport5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butReport4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butReport3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butReport6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butReport1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butReport2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMap.ResumeLayout(False)
        Me.fraMap.PerformLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBaseA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBaseB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRegion5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRegion4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRegion3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRegion2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRegion1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butRegion6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecruitGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RecruitGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
