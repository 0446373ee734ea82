<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditor))
        Me.butClose = New System.Windows.Forms.Button()
        Me.butOK = New System.Windows.Forms.Button()
        Me.imgPhoto = New System.Windows.Forms.PictureBox()
        Me.cmbPosition = New System.Windows.Forms.ComboBox()
        Me.txtHometown = New System.Windows.Forms.TextBox()
        Me.txtJerseyNum = New System.Windows.Forms.TextBox()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.txtHighSchool = New System.Windows.Forms.TextBox()
        CType(Me.imgPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer), CType(CType(35, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(509, 13)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(28, 29)
        Me.butClose.TabIndex = 459
        Me.butClose.UseVisualStyleBackColor = False
        '
        'butOK
        '
        Me.butOK.FlatAppearance.BorderSize = 0
        Me.butOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butOK.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butOK.Location = New System.Drawing.Point(407, 291)
        Me.butOK.Name = "butOK"
        Me.butOK.Size = New System.Drawing.Size(101, 21)
        Me.butOK.TabIndex = 458
        Me.butOK.Text = "Continue"
        Me.butOK.UseVisualStyleBackColor = True
        '
        'imgPhoto
        '
        Me.imgPhoto.BackColor = System.Drawing.Color.Transparent
        Me.imgPhoto.Location = New System.Drawing.Point(58, 89)
        Me.imgPhoto.Name = "imgPhoto"
        Me.imgPhoto.Size = New System.Drawing.Size(65, 90)
        Me.imgPhoto.TabIndex = 457
        Me.imgPhoto.TabStop = False
        '
        'cmbPosition
        '
        Me.cmbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Location = New System.Drawing.Point(231, 172)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(67, 22)
        Me.cmbPosition.TabIndex = 456
        '
        'txtHometown
        '
        Me.txtHometown.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtHometown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHometown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHometown.Location = New System.Drawing.Point(247, 202)
        Me.txtHometown.Name = "txtHometown"
        Me.txtHometown.Size = New System.Drawing.Size(220, 20)
        Me.txtHometown.TabIndex = 455
        Me.txtHometown.Text = "MNL"
        '
        'txtJerseyNum
        '
        Me.txtJerseyNum.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtJerseyNum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJerseyNum.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJerseyNum.Location = New System.Drawing.Point(272, 144)
        Me.txtJerseyNum.Name = "txtJerseyNum"
        Me.txtJerseyNum.Size = New System.Drawing.Size(51, 20)
        Me.txtJerseyNum.TabIndex = 454
        Me.txtJerseyNum.Text = "MNL"
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLastName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(248, 115)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(179, 20)
        Me.txtLastName.TabIndex = 453
        Me.txtLastName.Text = "MNL"
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFirstName.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(248, 85)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(179, 20)
        Me.txtFirstName.TabIndex = 452
        Me.txtFirstName.Text = "MNL"
        '
        'txtHighSchool
        '
        Me.txtHighSchool.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtHighSchool.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtHighSchool.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighSchool.Location = New System.Drawing.Point(250, 232)
        Me.txtHighSchool.Name = "txtHighSchool"
        Me.txtHighSchool.Size = New System.Drawing.Size(220, 20)
        Me.txtHighSchool.TabIndex = 460
        Me.txtHighSchool.Text = "MNL"
        '
        'frmEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(553, 341)
        Me.Controls.Add(Me.txtHighSchool)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butOK)
        Me.Controls.Add(Me.imgPhoto)
        Me.Controls.Add(Me.cmbPosition)
        Me.Controls.Add(Me.txtHometown)
        Me.Controls.Add(Me.txtJerseyNum)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtFirstName)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents butOK As System.Windows.Forms.Button
    Friend WithEvents imgPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents cmbPosition As System.Windows.Forms.ComboBox
    Friend WithEvents txtHometown As System.Windows.Forms.TextBox
    Friend WithEvents txtJerseyNum As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtHighSchool As System.Windows.Forms.TextBox
End Class
