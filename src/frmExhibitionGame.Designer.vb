<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmExhibitionGame
    Inherits LoadOnceForm

#Region "Windows Form Designer generated code "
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
    Friend WithEvents imgAwayD As System.Windows.Forms.PictureBox
    Friend WithEvents butCancel As System.Windows.Forms.PictureBox
    Friend WithEvents butNext As System.Windows.Forms.PictureBox
    Friend WithEvents butBack As System.Windows.Forms.PictureBox
    Friend WithEvents chkHumanAway As System.Windows.Forms.CheckBox
    Friend WithEvents chkHumanHome As System.Windows.Forms.CheckBox
    Friend WithEvents imgAway As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeD As PictureBox
    Friend WithEvents imgHome As PictureBox
    Friend WithEvents labHomeTeam As System.Windows.Forms.Label
    Friend WithEvents labAwayTeam As System.Windows.Forms.Label
    Friend WithEvents imgHomeJersey As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayJersey As System.Windows.Forms.PictureBox
    Friend WithEvents imgHomeLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgAwayLogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmbHomeJersey As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAwayJersey As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHomeTeam As System.Windows.Forms.ComboBox
    Friend WithEvents cmbAwayTeam As System.Windows.Forms.ComboBox
    Friend WithEvents labArena As System.Windows.Forms.Label
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExhibitionGame))
        Me.imgAwayD = New System.Windows.Forms.PictureBox()
        Me.butCancel = New System.Windows.Forms.PictureBox()
        Me.butNext = New System.Windows.Forms.PictureBox()
        Me.butBack = New System.Windows.Forms.PictureBox()
        Me.chkHumanAway = New System.Windows.Forms.CheckBox()
        Me.chkHumanHome = New System.Windows.Forms.CheckBox()
        Me.imgAway = New System.Windows.Forms.PictureBox()
        Me.imgHomeD = New PictureBox()
        Me.imgHome = New PictureBox()
        Me.labHomeTeam = New System.Windows.Forms.Label()
        Me.labAwayTeam = New System.Windows.Forms.Label()
        Me.imgHomeJersey = New System.Windows.Forms.PictureBox()
        Me.imgAwayJersey = New System.Windows.Forms.PictureBox()
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox()
        Me.imgAwayLogo = New System.Windows.Forms.PictureBox()
        Me.cmbHomeJersey = New System.Windows.Forms.ComboBox()
        Me.cmbAwayJersey = New System.Windows.Forms.ComboBox()
        Me.cmbHomeTeam = New System.Windows.Forms.ComboBox()
        Me.cmbAwayTeam = New System.Windows.Forms.ComboBox()
        Me.labArena = New System.Windows.Forms.Label()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgAwayD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.butBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeJersey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayJersey, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgAwayD
        '
        Me.imgAwayD.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayD.Image = CType(resources.GetObject("imgAwayD.Image"), System.Drawing.Image)
        Me.imgAwayD.Location = New System.Drawing.Point(160, 429)
        Me.imgAwayD.Name = "imgAwayD"
        Me.imgAwayD.Size = New System.Drawing.Size(35, 35)
        Me.imgAwayD.TabIndex = 169
        Me.imgAwayD.TabStop = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butCancel.BackgroundImage = CType(resources.GetObject("butCancel.BackgroundImage"), System.Drawing.Image)
        Me.butCancel.Location = New System.Drawing.Point(553, 492)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(24, 26)
        Me.butCancel.TabIndex = 166
        Me.butCancel.TabStop = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butNext.BackgroundImage = CType(resources.GetObject("butNext.BackgroundImage"), System.Drawing.Image)
        Me.butNext.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butNext.Location = New System.Drawing.Point(495, 492)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(26, 26)
        Me.butNext.TabIndex = 165
        Me.butNext.TabStop = False
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(65, Byte), Integer))
        Me.butBack.BackgroundImage = CType(resources.GetObject("butBack.BackgroundImage"), System.Drawing.Image)
        Me.butBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butBack.Enabled = False
        Me.butBack.Location = New System.Drawing.Point(438, 492)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(26, 26)
        Me.butBack.TabIndex = 164
        Me.butBack.TabStop = False
        '
        'chkHumanAway
        '
        Me.chkHumanAway.AutoSize = True
        Me.chkHumanAway.Location = New System.Drawing.Point(45, 488)
        Me.chkHumanAway.Name = "chkHumanAway"
        Me.chkHumanAway.Size = New System.Drawing.Size(15, 14)
        Me.chkHumanAway.TabIndex = 163
        Me.chkHumanAway.UseVisualStyleBackColor = True
        Me.chkHumanAway.Visible = False
        '
        'chkHumanHome
        '
        Me.chkHumanHome.AutoSize = True
        Me.chkHumanHome.Location = New System.Drawing.Point(757, 488)
        Me.chkHumanHome.Name = "chkHumanHome"
        Me.chkHumanHome.Size = New System.Drawing.Size(15, 14)
        Me.chkHumanHome.TabIndex = 162
        Me.chkHumanHome.UseVisualStyleBackColor = True
        Me.chkHumanHome.Visible = False
        '
        'imgAway
        '
        Me.imgAway.BackColor = System.Drawing.Color.Transparent
        Me.imgAway.Image = CType(resources.GetObject("imgAway.Image"), System.Drawing.Image)
        Me.imgAway.Location = New System.Drawing.Point(100, 429)
        Me.imgAway.Name = "imgAway"
        Me.imgAway.Size = New System.Drawing.Size(35, 35)
        Me.imgAway.TabIndex = 167
        Me.imgAway.TabStop = False
        Me.imgAway.Visible = False
        '
        'imgHomeD
        '
        Me.imgHomeD.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeD.Image = CType(resources.GetObject("imgHomeD.Image"), System.Drawing.Image)
        Me.imgHomeD.Location = New System.Drawing.Point(876, 429)
        Me.imgHomeD.Name = "imgHomeD"
        Me.imgHomeD.Size = New System.Drawing.Size(35, 35)
        Me.imgHomeD.TabIndex = 170
        Me.imgHomeD.TabStop = False
        '
        'imgHome
        '
        Me.imgHome.BackColor = System.Drawing.Color.Transparent
        Me.imgHome.Image = CType(resources.GetObject("imgHome.Image"), System.Drawing.Image)
        Me.imgHome.Location = New System.Drawing.Point(816, 429)
        Me.imgHome.Name = "imgHome"
        Me.imgHome.Size = New System.Drawing.Size(35, 35)
        Me.imgHome.TabIndex = 168
        Me.imgHome.TabStop = False
        Me.imgHome.Visible = False
        '
        'labHomeTeam
        '
        Me.labHomeTeam.BackColor = System.Drawing.Color.Transparent
        Me.labHomeTeam.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeTeam.ForeColor = System.Drawing.Color.White
        Me.labHomeTeam.Location = New System.Drawing.Point(760, 383)
        Me.labHomeTeam.Name = "labHomeTeam"
        Me.labHomeTeam.Size = New System.Drawing.Size(205, 24)
        Me.labHomeTeam.TabIndex = 161
        Me.labHomeTeam.Text = "Home Team"
        Me.labHomeTeam.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAwayTeam
        '
        Me.labAwayTeam.BackColor = System.Drawing.Color.Transparent
        Me.labAwayTeam.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayTeam.ForeColor = System.Drawing.Color.White
        Me.labAwayTeam.Location = New System.Drawing.Point(51, 383)
        Me.labAwayTeam.Name = "labAwayTeam"
        Me.labAwayTeam.Size = New System.Drawing.Size(205, 24)
        Me.labAwayTeam.TabIndex = 160
        Me.labAwayTeam.Text = "Away Team"
        Me.labAwayTeam.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgHomeJersey
        '
        Me.imgHomeJersey.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeJersey.Location = New System.Drawing.Point(677, 251)
        Me.imgHomeJersey.Name = "imgHomeJersey"
        Me.imgHomeJersey.Size = New System.Drawing.Size(40, 40)
        Me.imgHomeJersey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeJersey.TabIndex = 157
        Me.imgHomeJersey.TabStop = False
        '
        'imgAwayJersey
        '
        Me.imgAwayJersey.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayJersey.Location = New System.Drawing.Point(296, 251)
        Me.imgAwayJersey.Name = "imgAwayJersey"
        Me.imgAwayJersey.Size = New System.Drawing.Size(40, 40)
        Me.imgAwayJersey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgAwayJersey.TabIndex = 156
        Me.imgAwayJersey.TabStop = False
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.Location = New System.Drawing.Point(798, 209)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgHomeLogo.TabIndex = 155
        Me.imgHomeLogo.TabStop = False
        '
        'imgAwayLogo
        '
        Me.imgAwayLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAwayLogo.Location = New System.Drawing.Point(86, 209)
        Me.imgAwayLogo.Name = "imgAwayLogo"
        Me.imgAwayLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgAwayLogo.TabIndex = 154
        Me.imgAwayLogo.TabStop = False
        '
        'cmbHomeJersey
        '
        Me.cmbHomeJersey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeJersey.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHomeJersey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHomeJersey.FormattingEnabled = True
        Me.cmbHomeJersey.Location = New System.Drawing.Point(666, 189)
        Me.cmbHomeJersey.Name = "cmbHomeJersey"
        Me.cmbHomeJersey.Size = New System.Drawing.Size(64, 22)
        Me.cmbHomeJersey.TabIndex = 153
        '
        'cmbAwayJersey
        '
        Me.cmbAwayJersey.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayJersey.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAwayJersey.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAwayJersey.FormattingEnabled = True
        Me.cmbAwayJersey.Location = New System.Drawing.Point(283, 189)
        Me.cmbAwayJersey.Name = "cmbAwayJersey"
        Me.cmbAwayJersey.Size = New System.Drawing.Size(64, 22)
        Me.cmbAwayJersey.TabIndex = 152
        '
        'cmbHomeTeam
        '
        Me.cmbHomeTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHomeTeam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbHomeTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbHomeTeam.FormattingEnabled = True
        Me.cmbHomeTeam.Location = New System.Drawing.Point(772, 138)
        Me.cmbHomeTeam.Name = "cmbHomeTeam"
        Me.cmbHomeTeam.Size = New System.Drawing.Size(174, 22)
        Me.cmbHomeTeam.TabIndex = 151
        '
        'cmbAwayTeam
        '
        Me.cmbAwayTeam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAwayTeam.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbAwayTeam.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAwayTeam.FormattingEnabled = True
        Me.cmbAwayTeam.Location = New System.Drawing.Point(62, 138)
        Me.cmbAwayTeam.Name = "cmbAwayTeam"
        Me.cmbAwayTeam.Size = New System.Drawing.Size(174, 22)
        Me.cmbAwayTeam.TabIndex = 150
        '
        'labArena
        '
        Me.labArena.AutoSize = True
        Me.labArena.BackColor = System.Drawing.Color.Transparent
        Me.labArena.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArena.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labArena.Location = New System.Drawing.Point(406, 60)
        Me.labArena.Name = "labArena"
        Me.labArena.Size = New System.Drawing.Size(74, 14)
        Me.labArena.TabIndex = 149
        Me.labArena.Text = "Arena Name"
        '
        'imgBase
        '
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(23, 41)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(968, 508)
        Me.imgBase.TabIndex = 171
        Me.imgBase.TabStop = False
        '
        'frmExhibitionGame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.chkHumanAway)
        Me.Controls.Add(Me.chkHumanHome)
        Me.Controls.Add(Me.labHomeTeam)
        Me.Controls.Add(Me.labAwayTeam)
        Me.Controls.Add(Me.imgHomeJersey)
        Me.Controls.Add(Me.imgAwayJersey)
        Me.Controls.Add(Me.imgHomeLogo)
        Me.Controls.Add(Me.imgAwayLogo)
        Me.Controls.Add(Me.cmbHomeJersey)
        Me.Controls.Add(Me.cmbAwayJersey)
        Me.Controls.Add(Me.cmbHomeTeam)
        Me.Controls.Add(Me.cmbAwayTeam)
        Me.Controls.Add(Me.labArena)
        Me.Controls.Add(Me.imgHome)
        Me.Controls.Add(Me.imgAway)
        Me.Controls.Add(Me.imgHomeD)
        Me.Controls.Add(Me.imgAwayD)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmExhibitionGame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgAwayD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.butBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAway, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeJersey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayJersey, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAwayLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
