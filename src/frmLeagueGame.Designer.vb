<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLeagueGame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLeagueGame))
        Me.labHomeRecord = New System.Windows.Forms.Label
        Me.labAwayRecord = New System.Windows.Forms.Label
        Me.labHomeTeam1 = New System.Windows.Forms.Label
        Me.labAwayTeam1 = New System.Windows.Forms.Label
        Me.labHomeTeam0 = New System.Windows.Forms.Label
        Me.labAwayTeam0 = New System.Windows.Forms.Label
        Me.chkHumanAway = New System.Windows.Forms.CheckBox
        Me.chkHumanHome = New System.Windows.Forms.CheckBox
        Me.labArena = New System.Windows.Forms.Label
        Me.imgHomeJersey = New System.Windows.Forms.PictureBox
        Me.imgAwayJersey = New System.Windows.Forms.PictureBox
        Me.cmbHomeJersey = New System.Windows.Forms.ComboBox
        Me.cmbAwayJersey = New System.Windows.Forms.ComboBox
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox
        Me.imgAwayLogo = New System.Windows.Forms.PictureBox
        Me.butBack = New System.Windows.Forms.Button
        Me.butNextGC = New System.Windows.Forms.Button
        Me.imgAway = New System.Windows.Forms.PictureBox
        Me.imgHome = New System.Windows.Forms.PictureBox
        Me.imgHomeD = New System.Windows.Forms.PictureBox
        Me.imgAwayD = New System.Windows.Forms.PictureBox
        Me.butNext2D = New System.Windows.Forms.Button
        Me.imgBase = New System.Windows.Forms.PictureBox
        CType(Me.imgHomeJersey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayJersey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labHomeRecord
        '
        Me.labHomeRecord.AutoSize = True
        Me.labHomeRecord.BackColor = System.Drawing.Color.Transparent
        Me.labHomeRecord.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeRecord.Location = New System.Drawing.Point(231, 475)
        Me.labHomeRecord.Name = "labHomeRecord"
        Me.labHomeRecord.Size = New System.Drawing.Size(72, 32)
        Me.labHomeRecord.TabIndex = 158
        Me.labHomeRecord.Text = "(0-0)"
        Me.labHomeRecord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAwayRecord
        '
        Me.labAwayRecord.AutoSize = True
        Me.labAwayRecord.BackColor = System.Drawing.Color.Transparent
        Me.labAwayRecord.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayRecord.Location = New System.Drawing.Point(231, 273)
        Me.labAwayRecord.Name = "labAwayRecord"
        Me.labAwayRecord.Size = New System.Drawing.Size(72, 32)
        Me.labAwayRecord.TabIndex = 157
        Me.labAwayRecord.Text = "(0-0)"
        Me.labAwayRecord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHomeTeam1
        '
        Me.labHomeTeam1.AutoSize = True
        Me.labHomeTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam1.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam1.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam1.Location = New System.Drawing.Point(231, 399)
        Me.labHomeTeam1.Name = "labHomeTeam1"
        Me.labHomeTeam1.Size = New System.Drawing.Size(397, 75)
        Me.labHomeTeam1.TabIndex = 156
        Me.labHomeTeam1.Text = "Home Team"
        Me.labHomeTeam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAwayTeam1
        '
        Me.labAwayTeam1.AutoSize = True
        Me.labAwayTeam1.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam1.Font = New System.Drawing.Font("Arial", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam1.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam1.Location = New System.Drawing.Point(231, 197)
        Me.labAwayTeam1.Name = "labAwayTeam1"
        Me.labAwayTeam1.Size = New System.Drawing.Size(385, 75)
        Me.labAwayTeam1.TabIndex = 155
        Me.labAwayTeam1.Text = "Away Team"
        Me.labAwayTeam1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHomeTeam0
        '
        Me.labHomeTeam0.AutoSize = True
        Me.labHomeTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeTeam0.Location = New System.Drawing.Point(231, 359)
        Me.labHomeTeam0.Name = "labHomeTeam0"
        Me.labHomeTeam0.Size = New System.Drawing.Size(175, 32)
        Me.labHomeTeam0.TabIndex = 154
        Me.labHomeTeam0.Text = "Home Team"
        Me.labHomeTeam0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAwayTeam0
        '
        Me.labAwayTeam0.AutoSize = True
        Me.labAwayTeam0.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAwayTeam0.Location = New System.Drawing.Point(231, 157)
        Me.labAwayTeam0.Name = "labAwayTeam0"
        Me.labAwayTeam0.Size = New System.Drawing.Size(167, 32)
        Me.labAwayTeam0.TabIndex = 153
        Me.labAwayTeam0.Text = "Away Team"
        Me.labAwayTeam0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'chkHumanAway
        '
        Me.chkHumanAway.AutoSize = True
        Me.chkHumanAway.Location = New System.Drawing.Point(700, 258)
        Me.chkHumanAway.Name = "chkHumanAway"
        Me.chkHumanAway.Size = New System.Drawing.Size(15, 14)
        Me.chkHumanAway.TabIndex = 150
        Me.chkHumanAway.UseVisualStyleBackColor = True
        Me.chkHumanAway.Visible = False
        '
        'chkHumanHome
        '
        Me.chkHumanHome.AutoSize = True
        Me.chkHumanHome.Location = New System.Drawing.Point(704, 504)
        Me.chkHumanHome.Name = "chkHumanHome"
        Me.chkHumanHome.Size = New System.Drawing.Size(15, 14)
        Me.chkHumanHome.TabIndex = 149
        Me.chkHumanHome.UseVisualStyleBackColor = True
        Me.chkHumanHome.Visible = False
        '
        'labArena
        '
        Me.labArena.AutoSize = True
        Me.labArena.BackColor = System.Drawing.Color.Transparent
        Me.labArena.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArena.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labArena.Location = New System.Drawing.Point(88, 545)
        Me.labArena.Name = "labArena"
        Me.labArena.Size = New System.Drawing.Size(74, 14)
        Me.labArena.TabIndex = 148
        Me.labArena.Text = "Arena Name"
        '
        'imgHomeJersey
        '
        Me.imgHomeJersey.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeJersey.Location = New System.Drawing.Point(875, 367)
        Me.imgHomeJersey.Name = "imgHomeJersey"
        Me.imgHomeJersey.Size = New System.Drawing.Size(40, 40)
        Me.imgHomeJersey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeJersey.TabIndex = 145
        Me.imgHomeJersey.TabStop = False
        '
        'imgAwayJersey
        '
        Me.imgAwayJersey.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayJersey.Location = New System.Drawing.Point(875, 168)
        Me.imgAwayJersey.Name = "imgAwayJersey"
        Me.imgAwayJersey.Size = New System.Drawing.Size(40, 40)
        Me.imgAwayJersey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayJersey.TabIndex = 144
        Me.imgAwayJersey.TabStop = False
        '
        'cmbHomeJersey
        '
        Me.cmbHomeJersey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeJersey.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHomeJersey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHomeJersey.FormattingEnabled = True
        Me.cmbHomeJersey.Location = New System.Drawing.Point(755, 385)
        Me.cmbHomeJersey.Name = "cmbHomeJersey"
        Me.cmbHomeJersey.Size = New System.Drawing.Size(107, 22)
        Me.cmbHomeJersey.TabIndex = 143
        '
        'cmbAwayJersey
        '
        Me.cmbAwayJersey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayJersey.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAwayJersey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAwayJersey.FormattingEnabled = True
        Me.cmbAwayJersey.Location = New System.Drawing.Point(755, 186)
        Me.cmbAwayJersey.Name = "cmbAwayJersey"
        Me.cmbAwayJersey.Size = New System.Drawing.Size(106, 22)
        Me.cmbAwayJersey.TabIndex = 142
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.Location = New System.Drawing.Point(47, 359)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgHomeLogo.TabIndex = 141
        Me.imgHomeLogo.TabStop = False
        '
        'imgAwayLogo
        '
        Me.imgAwayLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo.Location = New System.Drawing.Point(47, 157)
        Me.imgAwayLogo.Name = "imgAwayLogo"
        Me.imgAwayLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgAwayLogo.TabIndex = 140
        Me.imgAwayLogo.TabStop = False
        '
        'butBack
        '
        Me.butBack.FlatAppearance.BorderSize = 0
        Me.butBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butBack.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBack.Location = New System.Drawing.Point(867, 83)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(101, 21)
        Me.butBack.TabIndex = 139
        Me.butBack.Text = "Back"
        Me.butBack.UseVisualStyleBackColor = True
        '
        'butNextGC
        '
        Me.butNextGC.FlatAppearance.BorderSize = 0
        Me.butNextGC.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNextGC.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNextGC.Location = New System.Drawing.Point(760, 83)
        Me.butNextGC.Name = "butNextGC"
        Me.butNextGC.Size = New System.Drawing.Size(101, 21)
        Me.butNextGC.TabIndex = 138
        Me.butNextGC.Text = "Play - GameView"
        Me.butNextGC.UseVisualStyleBackColor = True
        '
        'imgAway
        '
        Me.imgAway.BackColor = System.Drawing.Color.Transparent
        Me.imgAway.Image = CType(resources.GetObject("imgAway.Image"), System.Drawing.Image)
        Me.imgAway.Location = New System.Drawing.Point(846, 247)
        Me.imgAway.Name = "imgAway"
        Me.imgAway.Size = New System.Drawing.Size(35, 35)
        Me.imgAway.TabIndex = 151
        Me.imgAway.TabStop = False
        Me.imgAway.Visible = False
        '
        'imgHome
        '
        Me.imgHome.BackColor = System.Drawing.Color.Transparent
        Me.imgHome.Image = CType(resources.GetObject("imgHome.Image"), System.Drawing.Image)
        Me.imgHome.Location = New System.Drawing.Point(846, 449)
        Me.imgHome.Name = "imgHome"
        Me.imgHome.Size = New System.Drawing.Size(35, 35)
        Me.imgHome.TabIndex = 152
        Me.imgHome.TabStop = False
        Me.imgHome.Visible = False
        '
        'imgHomeD
        '
        Me.imgHomeD.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeD.Image = CType(resources.GetObject("imgHomeD.Image"), System.Drawing.Image)
        Me.imgHomeD.Location = New System.Drawing.Point(896, 449)
        Me.imgHomeD.Name = "imgHomeD"
        Me.imgHomeD.Size = New System.Drawing.Size(35, 35)
        Me.imgHomeD.TabIndex = 160
        Me.imgHomeD.TabStop = False
        '
        'imgAwayD
        '
        Me.imgAwayD.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayD.Image = CType(resources.GetObject("imgAwayD.Image"), System.Drawing.Image)
        Me.imgAwayD.Location = New System.Drawing.Point(896, 247)
        Me.imgAwayD.Name = "imgAwayD"
        Me.imgAwayD.Size = New System.Drawing.Size(35, 35)
        Me.imgAwayD.TabIndex = 159
        Me.imgAwayD.TabStop = False
        '
        'butNext2D
        '
        Me.butNext2D.FlatAppearance.BorderSize = 0
        Me.butNext2D.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNext2D.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext2D.Location = New System.Drawing.Point(653, 83)
        Me.butNext2D.Name = "butNext2D"
        Me.butNext2D.Size = New System.Drawing.Size(101, 21)
        Me.butNext2D.TabIndex = 0
        Me.butNext2D.Text = "Play - 2D"
        Me.butNext2D.UseVisualStyleBackColor = True
        '
        'imgBase
        '
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 10)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 571)
        Me.imgBase.TabIndex = 162
        Me.imgBase.TabStop = False
        '
        'frmLeagueGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butNext2D)
        Me.Controls.Add(Me.labHomeRecord)
        Me.Controls.Add(Me.labAwayRecord)
        Me.Controls.Add(Me.labHomeTeam1)
        Me.Controls.Add(Me.labAwayTeam1)
        Me.Controls.Add(Me.labHomeTeam0)
        Me.Controls.Add(Me.labAwayTeam0)
        Me.Controls.Add(Me.chkHumanAway)
        Me.Controls.Add(Me.chkHumanHome)
        Me.Controls.Add(Me.labArena)
        Me.Controls.Add(Me.imgHomeJersey)
        Me.Controls.Add(Me.imgAwayJersey)
        Me.Controls.Add(Me.cmbHomeJersey)
        Me.Controls.Add(Me.cmbAwayJersey)
        Me.Controls.Add(Me.imgHomeLogo)
        Me.Controls.Add(Me.imgAwayLogo)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.butNextGC)
        Me.Controls.Add(Me.imgAway)
        Me.Controls.Add(Me.imgHome)
        Me.Controls.Add(Me.imgHomeD)
        Me.Controls.Add(Me.imgAwayD)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmLeagueGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgHomeJersey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayJersey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labHomeRecord As System.Windows.Forms.Label
    Friend WithEvents labAwayRecord As System.Windows.Forms.Label
    Friend WithEvents labHomeTeam1 As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam1 As System.Windows.Forms.Label
    Friend WithEvents labHomeTeam0 As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam0 As System.Windows.Forms.Label
    Friend WithEvents chkHumanAway As System.Windows.Forms.CheckBox
    Friend WithEvents chkHumanHome As System.Windows.Forms.CheckBox
    Friend WithEvents labArena As System.Windows.Forms.Label
    Friend WithEvents imgHomeJersey As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayJersey As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHomeJersey As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAwayJersey As System.Windows.Forms.ComboBox
    Friend WithEvents imgHomeLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayLogo As System.Windows.Forms.PictureBox
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents butNextGC As System.Windows.Forms.Button
    Friend WithEvents imgAway As System.Windows.Forms.PictureBox
    Friend WithEvents imgHome As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeD As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayD As System.Windows.Forms.PictureBox
    Friend WithEvents butNext2D As System.Windows.Forms.Button
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
End Class
