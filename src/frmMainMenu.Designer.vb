<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMainMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMainMenu))
        Me.fraBox = New System.Windows.Forms.Panel
        Me.labCopyright = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.butExhibition = New System.Windows.Forms.Button
        Me.labLicense = New System.Windows.Forms.Label
        Me.butLoad = New System.Windows.Forms.Button
        Me.labVersion = New System.Windows.Forms.Label
        Me.butCreateNew = New System.Windows.Forms.Button
        Me.imgP3 = New System.Windows.Forms.PictureBox
        Me.imgP2 = New System.Windows.Forms.PictureBox
        Me.imgP1 = New System.Windows.Forms.PictureBox
        Me.imgL3 = New System.Windows.Forms.PictureBox
        Me.imgC1 = New System.Windows.Forms.PictureBox
        Me.imgL2 = New System.Windows.Forms.PictureBox
        Me.imgL1 = New System.Windows.Forms.PictureBox
        Me.labGameLicense = New System.Windows.Forms.Label
        Me.imgC3 = New System.Windows.Forms.PictureBox
        Me.imgC2 = New System.Windows.Forms.PictureBox
        Me.butCancel = New System.Windows.Forms.Button
        Me.fraLicense = New System.Windows.Forms.Panel
        Me.butDeactivateGame = New System.Windows.Forms.Button
        Me.imgLogo = New System.Windows.Forms.PictureBox
        Me.fraBox.SuspendLayout()
        CType(Me.imgP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgL3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgC1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgL2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgC3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraLicense.SuspendLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraBox
        '
        Me.fraBox.BackColor = System.Drawing.Color.Transparent
        Me.fraBox.BackgroundImage = CType(resources.GetObject("fraBox.BackgroundImage"), System.Drawing.Image)
        Me.fraBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.fraBox.Controls.Add(Me.labCopyright)
        Me.fraBox.Controls.Add(Me.Label1)
        Me.fraBox.Controls.Add(Me.Label2)
        Me.fraBox.Controls.Add(Me.butExhibition)
        Me.fraBox.Controls.Add(Me.labLicense)
        Me.fraBox.Controls.Add(Me.butLoad)
        Me.fraBox.Controls.Add(Me.labVersion)
        Me.fraBox.Controls.Add(Me.butCreateNew)
        Me.fraBox.Location = New System.Drawing.Point(12, 10)
        Me.fraBox.Name = "fraBox"
        Me.fraBox.Size = New System.Drawing.Size(365, 537)
        Me.fraBox.TabIndex = 108
        '
        'labCopyright
        '
        Me.labCopyright.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.labCopyright.AutoSize = True
        Me.labCopyright.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCopyright.ForeColor = System.Drawing.Color.Silver
        Me.labCopyright.Location = New System.Drawing.Point(13, 379)
        Me.labCopyright.Name = "labCopyright"
        Me.labCopyright.Size = New System.Drawing.Size(339, 143)
        Me.labCopyright.TabIndex = 50
        Me.labCopyright.Text = resources.GetString("labCopyright.Text")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 355)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 15)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "License :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(18, 335)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 15)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Version :"
        '
        'butExhibition
        '
        Me.butExhibition.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.butExhibition.FlatAppearance.BorderSize = 0
        Me.butExhibition.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butExhibition.Image = CType(resources.GetObject("butExhibition.Image"), System.Drawing.Image)
        Me.butExhibition.Location = New System.Drawing.Point(41, 236)
        Me.butExhibition.Name = "butExhibition"
        Me.butExhibition.Size = New System.Drawing.Size(272, 68)
        Me.butExhibition.TabIndex = 47
        Me.butExhibition.UseVisualStyleBackColor = True
        '
        'labLicense
        '
        Me.labLicense.AutoSize = True
        Me.labLicense.BackColor = System.Drawing.Color.Transparent
        Me.labLicense.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLicense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labLicense.Location = New System.Drawing.Point(80, 355)
        Me.labLicense.Name = "labLicense"
        Me.labLicense.Size = New System.Drawing.Size(95, 15)
        Me.labLicense.TabIndex = 45
        Me.labLicense.Text = "DEMO VERSION"
        '
        'butLoad
        '
        Me.butLoad.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.butLoad.FlatAppearance.BorderSize = 0
        Me.butLoad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butLoad.Image = CType(resources.GetObject("butLoad.Image"), System.Drawing.Image)
        Me.butLoad.Location = New System.Drawing.Point(41, 136)
        Me.butLoad.Name = "butLoad"
        Me.butLoad.Size = New System.Drawing.Size(272, 68)
        Me.butLoad.TabIndex = 46
        Me.butLoad.UseVisualStyleBackColor = True
        '
        'labVersion
        '
        Me.labVersion.AutoSize = True
        Me.labVersion.BackColor = System.Drawing.Color.Transparent
        Me.labVersion.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.labVersion.Location = New System.Drawing.Point(80, 335)
        Me.labVersion.Name = "labVersion"
        Me.labVersion.Size = New System.Drawing.Size(24, 15)
        Me.labVersion.TabIndex = 44
        Me.labVersion.Text = "1.9"
        '
        'butCreateNew
        '
        Me.butCreateNew.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.butCreateNew.FlatAppearance.BorderSize = 0
        Me.butCreateNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCreateNew.Image = CType(resources.GetObject("butCreateNew.Image"), System.Drawing.Image)
        Me.butCreateNew.Location = New System.Drawing.Point(41, 36)
        Me.butCreateNew.Name = "butCreateNew"
        Me.butCreateNew.Size = New System.Drawing.Size(272, 68)
        Me.butCreateNew.TabIndex = 45
        Me.butCreateNew.UseVisualStyleBackColor = True
        '
        'imgP3
        '
        Me.imgP3.Image = CType(resources.GetObject("imgP3.Image"), System.Drawing.Image)
        Me.imgP3.Location = New System.Drawing.Point(594, 571)
        Me.imgP3.Name = "imgP3"
        Me.imgP3.Size = New System.Drawing.Size(28, 18)
        Me.imgP3.TabIndex = 117
        Me.imgP3.TabStop = False
        Me.imgP3.Visible = False
        '
        'imgP2
        '
        Me.imgP2.Image = CType(resources.GetObject("imgP2.Image"), System.Drawing.Image)
        Me.imgP2.Location = New System.Drawing.Point(549, 571)
        Me.imgP2.Name = "imgP2"
        Me.imgP2.Size = New System.Drawing.Size(28, 18)
        Me.imgP2.TabIndex = 116
        Me.imgP2.TabStop = False
        Me.imgP2.Visible = False
        '
        'imgP1
        '
        Me.imgP1.Image = CType(resources.GetObject("imgP1.Image"), System.Drawing.Image)
        Me.imgP1.Location = New System.Drawing.Point(500, 571)
        Me.imgP1.Name = "imgP1"
        Me.imgP1.Size = New System.Drawing.Size(28, 18)
        Me.imgP1.TabIndex = 115
        Me.imgP1.TabStop = False
        Me.imgP1.Visible = False
        '
        'imgL3
        '
        Me.imgL3.Image = CType(resources.GetObject("imgL3.Image"), System.Drawing.Image)
        Me.imgL3.Location = New System.Drawing.Point(594, 524)
        Me.imgL3.Name = "imgL3"
        Me.imgL3.Size = New System.Drawing.Size(28, 18)
        Me.imgL3.TabIndex = 114
        Me.imgL3.TabStop = False
        Me.imgL3.Visible = False
        '
        'imgC1
        '
        Me.imgC1.Image = CType(resources.GetObject("imgC1.Image"), System.Drawing.Image)
        Me.imgC1.Location = New System.Drawing.Point(500, 486)
        Me.imgC1.Name = "imgC1"
        Me.imgC1.Size = New System.Drawing.Size(28, 18)
        Me.imgC1.TabIndex = 109
        Me.imgC1.TabStop = False
        Me.imgC1.Visible = False
        '
        'imgL2
        '
        Me.imgL2.Image = CType(resources.GetObject("imgL2.Image"), System.Drawing.Image)
        Me.imgL2.Location = New System.Drawing.Point(549, 524)
        Me.imgL2.Name = "imgL2"
        Me.imgL2.Size = New System.Drawing.Size(28, 18)
        Me.imgL2.TabIndex = 113
        Me.imgL2.TabStop = False
        Me.imgL2.Visible = False
        '
        'imgL1
        '
        Me.imgL1.Image = CType(resources.GetObject("imgL1.Image"), System.Drawing.Image)
        Me.imgL1.Location = New System.Drawing.Point(500, 524)
        Me.imgL1.Name = "imgL1"
        Me.imgL1.Size = New System.Drawing.Size(28, 18)
        Me.imgL1.TabIndex = 112
        Me.imgL1.TabStop = False
        Me.imgL1.Visible = False
        '
        'labGameLicense
        '
        Me.labGameLicense.AutoSize = True
        Me.labGameLicense.BackColor = System.Drawing.Color.Transparent
        Me.labGameLicense.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGameLicense.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(155, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.labGameLicense.Location = New System.Drawing.Point(51, 146)
        Me.labGameLicense.Name = "labGameLicense"
        Me.labGameLicense.Size = New System.Drawing.Size(159, 22)
        Me.labGameLicense.TabIndex = 112
        Me.labGameLicense.Text = "DEMO VERSION"
        '
        'imgC3
        '
        Me.imgC3.Image = CType(resources.GetObject("imgC3.Image"), System.Drawing.Image)
        Me.imgC3.Location = New System.Drawing.Point(594, 486)
        Me.imgC3.Name = "imgC3"
        Me.imgC3.Size = New System.Drawing.Size(28, 18)
        Me.imgC3.TabIndex = 111
        Me.imgC3.TabStop = False
        Me.imgC3.Visible = False
        '
        'imgC2
        '
        Me.imgC2.Image = CType(resources.GetObject("imgC2.Image"), System.Drawing.Image)
        Me.imgC2.Location = New System.Drawing.Point(549, 486)
        Me.imgC2.Name = "imgC2"
        Me.imgC2.Size = New System.Drawing.Size(28, 18)
        Me.imgC2.TabIndex = 110
        Me.imgC2.TabStop = False
        Me.imgC2.Visible = False
        '
        'butCancel
        '
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butCancel.Location = New System.Drawing.Point(369, 292)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(101, 21)
        Me.butCancel.TabIndex = 111
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'fraLicense
        '
        Me.fraLicense.BackColor = System.Drawing.Color.Silver
        Me.fraLicense.BackgroundImage = CType(resources.GetObject("fraLicense.BackgroundImage"), System.Drawing.Image)
        Me.fraLicense.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.fraLicense.Controls.Add(Me.labGameLicense)
        Me.fraLicense.Controls.Add(Me.butCancel)
        Me.fraLicense.Controls.Add(Me.butDeactivateGame)
        Me.fraLicense.Location = New System.Drawing.Point(667, 486)
        Me.fraLicense.Name = "fraLicense"
        Me.fraLicense.Size = New System.Drawing.Size(553, 331)
        Me.fraLicense.TabIndex = 118
        Me.fraLicense.Visible = False
        '
        'butDeactivateGame
        '
        Me.butDeactivateGame.FlatAppearance.BorderSize = 0
        Me.butDeactivateGame.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDeactivateGame.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butDeactivateGame.Location = New System.Drawing.Point(369, 100)
        Me.butDeactivateGame.Name = "butDeactivateGame"
        Me.butDeactivateGame.Size = New System.Drawing.Size(101, 21)
        Me.butDeactivateGame.TabIndex = 108
        Me.butDeactivateGame.Text = "Deactivate Game"
        Me.butDeactivateGame.UseVisualStyleBackColor = True
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.BackgroundImage = CType(resources.GetObject("imgLogo.BackgroundImage"), System.Drawing.Image)
        Me.imgLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.imgLogo.Location = New System.Drawing.Point(408, 127)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(587, 302)
        Me.imgLogo.TabIndex = 119
        Me.imgLogo.TabStop = False
        '
        'frmMainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraBox)
        Me.Controls.Add(Me.imgP3)
        Me.Controls.Add(Me.imgP2)
        Me.Controls.Add(Me.imgP1)
        Me.Controls.Add(Me.imgL3)
        Me.Controls.Add(Me.imgC1)
        Me.Controls.Add(Me.imgL2)
        Me.Controls.Add(Me.imgL1)
        Me.Controls.Add(Me.imgC3)
        Me.Controls.Add(Me.imgC2)
        Me.Controls.Add(Me.fraLicense)
        Me.Controls.Add(Me.imgLogo)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmMainMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraBox.ResumeLayout(False)
        Me.fraBox.PerformLayout()
        CType(Me.imgP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgL3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgC1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgL2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgC3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraLicense.ResumeLayout(False)
        Me.fraLicense.PerformLayout()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fraBox As System.Windows.Forms.Panel
    Friend WithEvents labCopyright As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents butExhibition As System.Windows.Forms.Button
    Friend WithEvents labLicense As System.Windows.Forms.Label
    Friend WithEvents butLoad As System.Windows.Forms.Button
    Friend WithEvents labVersion As System.Windows.Forms.Label
    Friend WithEvents butCreateNew As System.Windows.Forms.Button
    Friend WithEvents imgP3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgP2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgP1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgL3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgC1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgL2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgL1 As System.Windows.Forms.PictureBox
    Friend WithEvents labGameLicense As System.Windows.Forms.Label
    Friend WithEvents imgC3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgC2 As System.Windows.Forms.PictureBox
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents fraLicense As System.Windows.Forms.Panel
    Friend WithEvents butDeactivateGame As System.Windows.Forms.Button
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
End Class
