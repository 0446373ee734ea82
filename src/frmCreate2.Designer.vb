<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCreate2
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
        Me.labTitle = New System.Windows.Forms.Label
        Me.labInfo = New System.Windows.Forms.Label
        Me.lstConferences = New System.Windows.Forms.ListBox
        Me.lstTeams = New System.Windows.Forms.ListBox
        Me.butNext = New System.Windows.Forms.Button
        Me.butBack = New System.Windows.Forms.Button
        Me.butCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.AutoSize = True
        Me.labTitle.BackColor = System.Drawing.Color.Transparent
        Me.labTitle.Font = New System.Drawing.Font("Arial", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.ForeColor = System.Drawing.Color.White
        Me.labTitle.Location = New System.Drawing.Point(24, 20)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(300, 22)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "Conferences and Teams"
        '
        'labInfo
        '
        Me.labInfo.BackColor = System.Drawing.Color.Transparent
        Me.labInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labInfo.ForeColor = System.Drawing.Color.White
        Me.labInfo.Location = New System.Drawing.Point(26, 52)
        Me.labInfo.Name = "labInfo"
        Me.labInfo.Size = New System.Drawing.Size(700, 18)
        Me.labInfo.TabIndex = 1
        Me.labInfo.Text = " "
        '
        'lstConferences
        '
        Me.lstConferences.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lstConferences.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstConferences.ForeColor = System.Drawing.Color.White
        Me.lstConferences.Location = New System.Drawing.Point(26, 80)
        Me.lstConferences.Name = "lstConferences"
        Me.lstConferences.Size = New System.Drawing.Size(300, 420)
        Me.lstConferences.TabIndex = 2
        '
        'lstTeams
        '
        Me.lstTeams.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.lstTeams.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTeams.ForeColor = System.Drawing.Color.White
        Me.lstTeams.Location = New System.Drawing.Point(340, 80)
        Me.lstTeams.Name = "lstTeams"
        Me.lstTeams.Size = New System.Drawing.Size(400, 420)
        Me.lstTeams.TabIndex = 3
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.White
        Me.butNext.Location = New System.Drawing.Point(700, 515)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(41, 24)
        Me.butNext.TabIndex = 4
        Me.butNext.Text = "Next"
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butBack.FlatAppearance.BorderSize = 0
        Me.butBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butBack.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBack.ForeColor = System.Drawing.Color.White
        Me.butBack.Location = New System.Drawing.Point(653, 515)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(41, 24)
        Me.butBack.TabIndex = 5
        Me.butBack.Text = "Back"
        Me.butBack.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.White
        Me.butCancel.Location = New System.Drawing.Point(26, 515)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(50, 24)
        Me.butCancel.TabIndex = 6
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'frmCreate2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(38, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.labInfo)
        Me.Controls.Add(Me.lstConferences)
        Me.Controls.Add(Me.lstTeams)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.butCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmCreate2"
        Me.Text = "frmCreate2"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labInfo As System.Windows.Forms.Label
    Friend WithEvents lstConferences As System.Windows.Forms.ListBox
    Friend WithEvents lstTeams As System.Windows.Forms.ListBox
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
End Class
