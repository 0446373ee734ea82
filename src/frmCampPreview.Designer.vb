<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCampPreview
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
        Me.cmbCamp = New System.Windows.Forms.ComboBox()
        Me.lstPlayers = New System.Windows.Forms.ListBox()
        Me.butClose = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.AutoSize = True
        Me.labTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.Location = New System.Drawing.Point(12, 9)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(170, 19)
        Me.labTitle.TabIndex = 0
        Me.labTitle.Text = "Summer Camp Preview"
        '
        'cmbCamp
        '
        Me.cmbCamp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCamp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCamp.FormattingEnabled = True
        Me.cmbCamp.Location = New System.Drawing.Point(16, 38)
        Me.cmbCamp.Name = "cmbCamp"
        Me.cmbCamp.Size = New System.Drawing.Size(262, 22)
        Me.cmbCamp.TabIndex = 1
        '
        'lstPlayers
        '
        Me.lstPlayers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPlayers.FormattingEnabled = True
        Me.lstPlayers.ItemHeight = 14
        Me.lstPlayers.Location = New System.Drawing.Point(16, 68)
        Me.lstPlayers.Name = "lstPlayers"
        Me.lstPlayers.Size = New System.Drawing.Size(262, 326)
        Me.lstPlayers.TabIndex = 2
        '
        'butClose
        '
        Me.butClose.Location = New System.Drawing.Point(168, 404)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(110, 26)
        Me.butClose.TabIndex = 3
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'frmCampPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 442)
        Me.Controls.Add(Me.labTitle)
        Me.Controls.Add(Me.cmbCamp)
        Me.Controls.Add(Me.lstPlayers)
        Me.Controls.Add(Me.butClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCampPreview"
        Me.Text = "Camp Preview"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents cmbCamp As System.Windows.Forms.ComboBox
    Friend WithEvents lstPlayers As System.Windows.Forms.ListBox
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
