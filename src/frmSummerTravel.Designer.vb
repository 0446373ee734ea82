<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSummerTravel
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.labTitle = New System.Windows.Forms.Label()
        Me.labBudget = New System.Windows.Forms.Label()
        Me.chkCamp1 = New System.Windows.Forms.CheckBox()
        Me.chkCamp2 = New System.Windows.Forms.CheckBox()
        Me.chkCamp3 = New System.Windows.Forms.CheckBox()
        Me.chkCamp4 = New System.Windows.Forms.CheckBox()
        Me.chkCamp5 = New System.Windows.Forms.CheckBox()
        Me.chkCamp6 = New System.Windows.Forms.CheckBox()
        Me.chkCamp7 = New System.Windows.Forms.CheckBox()
        Me.chkCamp8 = New System.Windows.Forms.CheckBox()
        Me.butTravel = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.AutoSize = True
        Me.labTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.Location = New System.Drawing.Point(12, 9)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(160, 19)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "Summer Camp Travel"
        '
        'labBudget
        '
        Me.labBudget.AutoSize = True
        Me.labBudget.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBudget.Location = New System.Drawing.Point(14, 36)
        Me.labBudget.Name = "labBudget"
        Me.labBudget.Size = New System.Drawing.Size(50, 14)
        Me.labBudget.TabIndex = 1
        Me.labBudget.Text = "Budget:"
        '
        'chkCamp1
        '
        Me.chkCamp1.AutoSize = True
        Me.chkCamp1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp1.Location = New System.Drawing.Point(17, 64)
        Me.chkCamp1.Name = "chkCamp1"
        Me.chkCamp1.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp1.TabIndex = 2
        Me.chkCamp1.Text = "Indy Elite Camp"
        Me.chkCamp1.UseVisualStyleBackColor = True
        '
        'chkCamp2
        '
        Me.chkCamp2.AutoSize = True
        Me.chkCamp2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp2.Location = New System.Drawing.Point(17, 90)
        Me.chkCamp2.Name = "chkCamp2"
        Me.chkCamp2.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp2.TabIndex = 3
        Me.chkCamp2.Text = "East Coast Jam"
        Me.chkCamp2.UseVisualStyleBackColor = True
        '
        'chkCamp3
        '
        Me.chkCamp3.AutoSize = True
        Me.chkCamp3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp3.Location = New System.Drawing.Point(17, 116)
        Me.chkCamp3.Name = "chkCamp3"
        Me.chkCamp3.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp3.TabIndex = 4
        Me.chkCamp3.Text = "Georgia Superstar Camp"
        Me.chkCamp3.UseVisualStyleBackColor = True
        '
        'chkCamp4
        '
        Me.chkCamp4.AutoSize = True
        Me.chkCamp4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp4.Location = New System.Drawing.Point(17, 142)
        Me.chkCamp4.Name = "chkCamp4"
        Me.chkCamp4.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp4.TabIndex = 5
        Me.chkCamp4.Text = "Big Apple Showcase"
        Me.chkCamp4.UseVisualStyleBackColor = True
        '
        'chkCamp5
        '
        Me.chkCamp5.AutoSize = True
        Me.chkCamp5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp5.Location = New System.Drawing.Point(17, 168)
        Me.chkCamp5.Name = "chkCamp5"
        Me.chkCamp5.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp5.TabIndex = 6
        Me.chkCamp5.Text = "Memphis Hoops Summit"
        Me.chkCamp5.UseVisualStyleBackColor = True
        '
        'chkCamp6
        '
        Me.chkCamp6.AutoSize = True
        Me.chkCamp6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp6.Location = New System.Drawing.Point(17, 194)
        Me.chkCamp6.Name = "chkCamp6"
        Me.chkCamp6.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp6.TabIndex = 7
        Me.chkCamp6.Text = "Chicago Prep Revue"
        Me.chkCamp6.UseVisualStyleBackColor = True
        '
        'chkCamp7
        '
        Me.chkCamp7.AutoSize = True
        Me.chkCamp7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp7.Location = New System.Drawing.Point(17, 220)
        Me.chkCamp7.Name = "chkCamp7"
        Me.chkCamp7.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp7.TabIndex = 8
        Me.chkCamp7.Text = "Houston Classic"
        Me.chkCamp7.UseVisualStyleBackColor = True
        '
        'chkCamp8
        '
        Me.chkCamp8.AutoSize = True
        Me.chkCamp8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCamp8.Location = New System.Drawing.Point(17, 246)
        Me.chkCamp8.Name = "chkCamp8"
        Me.chkCamp8.Size = New System.Drawing.Size(250, 18)
        Me.chkCamp8.TabIndex = 9
        Me.chkCamp8.Text = "Las Vegas Revue"
        Me.chkCamp8.UseVisualStyleBackColor = True
        '
        'butTravel
        '
        Me.butTravel.Location = New System.Drawing.Point(17, 270)
        Me.butTravel.Name = "butTravel"
        Me.butTravel.Size = New System.Drawing.Size(110, 26)
        Me.butTravel.TabIndex = 10
        Me.butTravel.Text = "Travel"
        Me.butTravel.UseVisualStyleBackColor = True
        '
        'butClose
        '
        Me.butClose.Location = New System.Drawing.Point(157, 270)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(110, 26)
        Me.butClose.TabIndex = 11
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'frmSummerTravel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 310)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.labBudget)
        Me.Controls.Add(Me.chkCamp1)
        Me.Controls.Add(Me.chkCamp2)
        Me.Controls.Add(Me.chkCamp3)
        Me.Controls.Add(Me.chkCamp4)
        Me.Controls.Add(Me.chkCamp5)
        Me.Controls.Add(Me.chkCamp6)
        Me.Controls.Add(Me.chkCamp7)
        Me.Controls.Add(Me.chkCamp8)
        Me.Controls.Add(Me.butTravel)
        Me.Controls.Add(Me.butClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSummerTravel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Summer Travel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labBudget As System.Windows.Forms.Label
    Friend WithEvents chkCamp1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCamp8 As System.Windows.Forms.CheckBox
    Friend WithEvents butTravel As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
