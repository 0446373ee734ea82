<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExitLeague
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExitLeague))
        Me.butCancel = New System.Windows.Forms.Button()
        Me.butContinue = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'butCancel
        '
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butCancel.Location = New System.Drawing.Point(408, 292)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(101, 21)
        Me.butCancel.TabIndex = 77
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = True
        '
        'butContinue
        '
        Me.butContinue.FlatAppearance.BorderSize = 0
        Me.butContinue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butContinue.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butContinue.Location = New System.Drawing.Point(289, 292)
        Me.butContinue.Name = "butContinue"
        Me.butContinue.Size = New System.Drawing.Size(101, 21)
        Me.butContinue.TabIndex = 76
        Me.butContinue.Text = "Continue"
        Me.butContinue.UseVisualStyleBackColor = True
        '
        'frmExitLeague
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(553, 341)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.butContinue)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmExitLeague"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents butContinue As System.Windows.Forms.Button
End Class
