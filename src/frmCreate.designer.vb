<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreate))
        Me.butChangeLogo = New System.Windows.Forms.Button
        Me.txtAssnLogo = New System.Windows.Forms.TextBox
        Me.imgAssnLogo = New System.Windows.Forms.PictureBox
        Me.chkNormal = New System.Windows.Forms.CheckBox
        Me.chkRelegation = New System.Windows.Forms.CheckBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.chkMP = New System.Windows.Forms.CheckBox
        Me.chkSolo = New System.Windows.Forms.CheckBox
        Me.butNext = New System.Windows.Forms.Button
        Me.butBack = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.chkAllowFire = New System.Windows.Forms.CheckBox
        Me.txtThirdTourn = New System.Windows.Forms.TextBox
        Me.txtRosterSource = New System.Windows.Forms.TextBox
        Me.txtMainTourn = New System.Windows.Forms.TextBox
        Me.txtSecondTourn = New System.Windows.Forms.TextBox
        Me.chkIllegalRecruiting = New System.Windows.Forms.CheckBox
        Me.chkNoRatings = New System.Windows.Forms.CheckBox
        Me.chkNoDeclare = New System.Windows.Forms.CheckBox
        Me.chkHundred = New System.Windows.Forms.CheckBox
        Me.chkTen = New System.Windows.Forms.CheckBox
        Me.chkImportedRosters = New System.Windows.Forms.CheckBox
        Me.txtAssnName = New System.Windows.Forms.TextBox
        Me.txtStartYear = New System.Windows.Forms.TextBox
        Me.txtSaveName = New System.Windows.Forms.TextBox
        Me.chkAllowMovement = New System.Windows.Forms.CheckBox
        Me.imgBase = New System.Windows.Forms.PictureBox
        Me.imgInfo = New System.Windows.Forms.PictureBox
        CType(Me.imgAssnLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butChangeLogo
        '
        Me.butChangeLogo.FlatAppearance.BorderSize = 0
        Me.butChangeLogo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butChangeLogo.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butChangeLogo.Location = New System.Drawing.Point(752, 414)
        Me.butChangeLogo.Name = "butChangeLogo"
        Me.butChangeLogo.Size = New System.Drawing.Size(105, 21)
        Me.butChangeLogo.TabIndex = 71
        Me.butChangeLogo.Text = "Change Logo"
        Me.butChangeLogo.UseVisualStyleBackColor = True
        '
        'txtAssnLogo
        '
        Me.txtAssnLogo.BackColor = System.Drawing.Color.Gray
        Me.txtAssnLogo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssnLogo.Location = New System.Drawing.Point(569, 304)
        Me.txtAssnLogo.Name = "txtAssnLogo"
        Me.txtAssnLogo.Size = New System.Drawing.Size(88, 20)
        Me.txtAssnLogo.TabIndex = 70
        Me.txtAssnLogo.Text = "default.jpg"
        Me.txtAssnLogo.Visible = False
        '
        'imgAssnLogo
        '
        Me.imgAssnLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.imgAssnLogo.Location = New System.Drawing.Point(862, 401)
        Me.imgAssnLogo.Name = "imgAssnLogo"
        Me.imgAssnLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgAssnLogo.TabIndex = 69
        Me.imgAssnLogo.TabStop = False
        '
        'chkNormal
        '
        Me.chkNormal.AutoSize = True
        Me.chkNormal.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkNormal.Checked = True
        Me.chkNormal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkNormal.Location = New System.Drawing.Point(457, 491)
        Me.chkNormal.Name = "chkNormal"
        Me.chkNormal.Size = New System.Drawing.Size(15, 14)
        Me.chkNormal.TabIndex = 12
        Me.chkNormal.UseVisualStyleBackColor = False
        '
        'chkRelegation
        '
        Me.chkRelegation.AutoSize = True
        Me.chkRelegation.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkRelegation.Location = New System.Drawing.Point(801, 491)
        Me.chkRelegation.Name = "chkRelegation"
        Me.chkRelegation.Size = New System.Drawing.Size(15, 14)
        Me.chkRelegation.TabIndex = 13
        Me.chkRelegation.UseVisualStyleBackColor = False
        '
        'txtPassword
        '
        Me.txtPassword.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(849, 128)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(158, 20)
        Me.txtPassword.TabIndex = 4
        Me.txtPassword.Text = "password"
        '
        'chkMP
        '
        Me.chkMP.AutoSize = True
        Me.chkMP.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkMP.Location = New System.Drawing.Point(930, 209)
        Me.chkMP.Name = "chkMP"
        Me.chkMP.Size = New System.Drawing.Size(15, 14)
        Me.chkMP.TabIndex = 10
        Me.chkMP.UseVisualStyleBackColor = False
        '
        'chkSolo
        '
        Me.chkSolo.AutoSize = True
        Me.chkSolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkSolo.Checked = True
        Me.chkSolo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSolo.Location = New System.Drawing.Point(586, 209)
        Me.chkSolo.Name = "chkSolo"
        Me.chkSolo.Size = New System.Drawing.Size(15, 14)
        Me.chkSolo.TabIndex = 9
        Me.chkSolo.UseVisualStyleBackColor = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.White
        Me.butNext.Location = New System.Drawing.Point(930, 559)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(41, 24)
        Me.butNext.TabIndex = 113
        Me.butNext.Text = "Next"
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butBack.Enabled = False
        Me.butBack.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butBack.FlatAppearance.BorderSize = 0
        Me.butBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butBack.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBack.ForeColor = System.Drawing.Color.White
        Me.butBack.Location = New System.Drawing.Point(886, 559)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(41, 24)
        Me.butBack.TabIndex = 111
        Me.butBack.Text = "Back"
        Me.butBack.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Red
        Me.butCancel.Location = New System.Drawing.Point(835, 559)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(48, 24)
        Me.butCancel.TabIndex = 112
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'chkAllowFire
        '
        Me.chkAllowFire.AutoSize = True
        Me.chkAllowFire.BackColor = System.Drawing.Color.Black
        Me.chkAllowFire.Checked = True
        Me.chkAllowFire.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAllowFire.Location = New System.Drawing.Point(510, 352)
        Me.chkAllowFire.Name = "chkAllowFire"
        Me.chkAllowFire.Size = New System.Drawing.Size(15, 14)
        Me.chkAllowFire.TabIndex = 92
        Me.chkAllowFire.UseVisualStyleBackColor = False
        '
        'txtThirdTourn
        '
        Me.txtThirdTourn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtThirdTourn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtThirdTourn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThirdTourn.Location = New System.Drawing.Point(876, 361)
        Me.txtThirdTourn.Name = "txtThirdTourn"
        Me.txtThirdTourn.Size = New System.Drawing.Size(130, 20)
        Me.txtThirdTourn.TabIndex = 7
        Me.txtThirdTourn.Text = "CHI"
        '
        'txtRosterSource
        '
        Me.txtRosterSource.BackColor = System.Drawing.Color.Gray
        Me.txtRosterSource.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRosterSource.Location = New System.Drawing.Point(881, 286)
        Me.txtRosterSource.Name = "txtRosterSource"
        Me.txtRosterSource.Size = New System.Drawing.Size(88, 20)
        Me.txtRosterSource.TabIndex = 89
        Me.txtRosterSource.Text = "default.dat"
        Me.txtRosterSource.Visible = False
        '
        'txtMainTourn
        '
        Me.txtMainTourn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtMainTourn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMainTourn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMainTourn.Location = New System.Drawing.Point(876, 309)
        Me.txtMainTourn.Name = "txtMainTourn"
        Me.txtMainTourn.Size = New System.Drawing.Size(130, 20)
        Me.txtMainTourn.TabIndex = 5
        Me.txtMainTourn.Text = "MNA"
        '
        'txtSecondTourn
        '
        Me.txtSecondTourn.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSecondTourn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSecondTourn.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecondTourn.Location = New System.Drawing.Point(876, 335)
        Me.txtSecondTourn.Name = "txtSecondTourn"
        Me.txtSecondTourn.Size = New System.Drawing.Size(130, 20)
        Me.txtSecondTourn.TabIndex = 6
        Me.txtSecondTourn.Text = "AIT"
        '
        'chkIllegalRecruiting
        '
        Me.chkIllegalRecruiting.AutoSize = True
        Me.chkIllegalRecruiting.BackColor = System.Drawing.Color.Black
        Me.chkIllegalRecruiting.Checked = True
        Me.chkIllegalRecruiting.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIllegalRecruiting.Location = New System.Drawing.Point(537, 393)
        Me.chkIllegalRecruiting.Name = "chkIllegalRecruiting"
        Me.chkIllegalRecruiting.Size = New System.Drawing.Size(15, 14)
        Me.chkIllegalRecruiting.TabIndex = 85
        Me.chkIllegalRecruiting.UseVisualStyleBackColor = False
        '
        'chkNoRatings
        '
        Me.chkNoRatings.AutoSize = True
        Me.chkNoRatings.BackColor = System.Drawing.Color.Black
        Me.chkNoRatings.Location = New System.Drawing.Point(562, 373)
        Me.chkNoRatings.Name = "chkNoRatings"
        Me.chkNoRatings.Size = New System.Drawing.Size(15, 14)
        Me.chkNoRatings.TabIndex = 84
        Me.chkNoRatings.UseVisualStyleBackColor = False
        '
        'chkNoDeclare
        '
        Me.chkNoDeclare.AutoSize = True
        Me.chkNoDeclare.BackColor = System.Drawing.Color.Black
        Me.chkNoDeclare.Location = New System.Drawing.Point(697, 412)
        Me.chkNoDeclare.Name = "chkNoDeclare"
        Me.chkNoDeclare.Size = New System.Drawing.Size(15, 14)
        Me.chkNoDeclare.TabIndex = 83
        Me.chkNoDeclare.UseVisualStyleBackColor = False
        '
        'chkHundred
        '
        Me.chkHundred.AutoSize = True
        Me.chkHundred.BackColor = System.Drawing.Color.Black
        Me.chkHundred.Location = New System.Drawing.Point(588, 330)
        Me.chkHundred.Name = "chkHundred"
        Me.chkHundred.Size = New System.Drawing.Size(15, 14)
        Me.chkHundred.TabIndex = 81
        Me.chkHundred.UseVisualStyleBackColor = False
        '
        'chkTen
        '
        Me.chkTen.AutoSize = True
        Me.chkTen.BackColor = System.Drawing.Color.Black
        Me.chkTen.Checked = True
        Me.chkTen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkTen.Location = New System.Drawing.Point(520, 330)
        Me.chkTen.Name = "chkTen"
        Me.chkTen.Size = New System.Drawing.Size(15, 14)
        Me.chkTen.TabIndex = 80
        Me.chkTen.UseVisualStyleBackColor = False
        '
        'chkImportedRosters
        '
        Me.chkImportedRosters.AutoSize = True
        Me.chkImportedRosters.BackColor = System.Drawing.Color.Black
        Me.chkImportedRosters.Location = New System.Drawing.Point(547, 312)
        Me.chkImportedRosters.Name = "chkImportedRosters"
        Me.chkImportedRosters.Size = New System.Drawing.Size(15, 14)
        Me.chkImportedRosters.TabIndex = 79
        Me.chkImportedRosters.UseVisualStyleBackColor = False
        '
        'txtAssnName
        '
        Me.txtAssnName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtAssnName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAssnName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAssnName.Location = New System.Drawing.Point(574, 93)
        Me.txtAssnName.Name = "txtAssnName"
        Me.txtAssnName.Size = New System.Drawing.Size(167, 20)
        Me.txtAssnName.TabIndex = 1
        Me.txtAssnName.Text = "My New Association"
        '
        'txtStartYear
        '
        Me.txtStartYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtStartYear.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStartYear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStartYear.Location = New System.Drawing.Point(527, 128)
        Me.txtStartYear.Name = "txtStartYear"
        Me.txtStartYear.Size = New System.Drawing.Size(55, 20)
        Me.txtStartYear.TabIndex = 3
        Me.txtStartYear.Text = "2011"
        '
        'txtSaveName
        '
        Me.txtSaveName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSaveName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaveName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaveName.Location = New System.Drawing.Point(849, 93)
        Me.txtSaveName.Name = "txtSaveName"
        Me.txtSaveName.Size = New System.Drawing.Size(158, 20)
        Me.txtSaveName.TabIndex = 2
        Me.txtSaveName.Text = "MNA"
        '
        'chkAllowMovement
        '
        Me.chkAllowMovement.AutoSize = True
        Me.chkAllowMovement.BackColor = System.Drawing.Color.Black
        Me.chkAllowMovement.Location = New System.Drawing.Point(615, 508)
        Me.chkAllowMovement.Name = "chkAllowMovement"
        Me.chkAllowMovement.Size = New System.Drawing.Size(15, 14)
        Me.chkAllowMovement.TabIndex = 82
        Me.chkAllowMovement.UseVisualStyleBackColor = False
        '
        'imgBase
        '
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(209, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(805, 591)
        Me.imgBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBase.TabIndex = 114
        Me.imgBase.TabStop = False
        '
        'imgInfo
        '
        Me.imgInfo.BackColor = System.Drawing.Color.Transparent
        Me.imgInfo.Image = CType(resources.GetObject("imgInfo.Image"), System.Drawing.Image)
        Me.imgInfo.Location = New System.Drawing.Point(130, 0)
        Me.imgInfo.Name = "imgInfo"
        Me.imgInfo.Size = New System.Drawing.Size(880, 591)
        Me.imgInfo.TabIndex = 115
        Me.imgInfo.TabStop = False
        '
        'frmCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.chkAllowFire)
        Me.Controls.Add(Me.txtAssnLogo)
        Me.Controls.Add(Me.txtThirdTourn)
        Me.Controls.Add(Me.butChangeLogo)
        Me.Controls.Add(Me.txtRosterSource)
        Me.Controls.Add(Me.txtMainTourn)
        Me.Controls.Add(Me.chkRelegation)
        Me.Controls.Add(Me.txtSecondTourn)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.chkIllegalRecruiting)
        Me.Controls.Add(Me.imgAssnLogo)
        Me.Controls.Add(Me.chkNoRatings)
        Me.Controls.Add(Me.chkAllowMovement)
        Me.Controls.Add(Me.chkNoDeclare)
        Me.Controls.Add(Me.chkNormal)
        Me.Controls.Add(Me.chkHundred)
        Me.Controls.Add(Me.chkMP)
        Me.Controls.Add(Me.chkTen)
        Me.Controls.Add(Me.chkSolo)
        Me.Controls.Add(Me.chkImportedRosters)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.txtAssnName)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.txtStartYear)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.txtSaveName)
        Me.Controls.Add(Me.imgInfo)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCreate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgAssnLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butChangeLogo As System.Windows.Forms.Button
    Friend WithEvents txtAssnLogo As System.Windows.Forms.TextBox
    Friend WithEvents imgAssnLogo As System.Windows.Forms.PictureBox
    Friend WithEvents chkNormal As System.Windows.Forms.CheckBox
    Friend WithEvents chkRelegation As System.Windows.Forms.CheckBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents chkMP As System.Windows.Forms.CheckBox
    Friend WithEvents chkSolo As System.Windows.Forms.CheckBox
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents chkAllowFire As System.Windows.Forms.CheckBox
    Friend WithEvents txtThirdTourn As System.Windows.Forms.TextBox
    Friend WithEvents txtRosterSource As System.Windows.Forms.TextBox
    Friend WithEvents txtMainTourn As System.Windows.Forms.TextBox
    Friend WithEvents txtSecondTourn As System.Windows.Forms.TextBox
    Friend WithEvents chkIllegalRecruiting As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoRatings As System.Windows.Forms.CheckBox
    Friend WithEvents chkNoDeclare As System.Windows.Forms.CheckBox
    Friend WithEvents chkHundred As System.Windows.Forms.CheckBox
    Friend WithEvents chkTen As System.Windows.Forms.CheckBox
    Friend WithEvents chkImportedRosters As System.Windows.Forms.CheckBox
    Friend WithEvents txtAssnName As System.Windows.Forms.TextBox
    Friend WithEvents txtStartYear As System.Windows.Forms.TextBox
    Friend WithEvents txtSaveName As System.Windows.Forms.TextBox
    Friend WithEvents chkAllowMovement As System.Windows.Forms.CheckBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgInfo As System.Windows.Forms.PictureBox
End Class
