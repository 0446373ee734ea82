<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoadLeague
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoadLeague))
        Me.butContinue = New System.Windows.Forms.Button()
        Me.butDelete = New System.Windows.Forms.Button()
        Me.fraLogin = New System.Windows.Forms.Panel()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.cmbCoaches = New System.Windows.Forms.ComboBox()
        Me.fraLogin.SuspendLayout()
        Me.SuspendLayout()
        '
        'butContinue
        '
        Me.butContinue.Enabled = False
        Me.butContinue.FlatAppearance.BorderSize = 0
        Me.butContinue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butContinue.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butContinue.Location = New System.Drawing.Point(388, 292)
        Me.butContinue.Name = "butContinue"
        Me.butContinue.Size = New System.Drawing.Size(124, 21)
        Me.butContinue.TabIndex = 95
        Me.butContinue.Text = "Continue"
        Me.butContinue.UseVisualStyleBackColor = True
        '
        'butDelete
        '
        Me.butDelete.FlatAppearance.BorderSize = 0
        Me.butDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butDelete.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butDelete.Location = New System.Drawing.Point(41, 292)
        Me.butDelete.Name = "butDelete"
        Me.butDelete.Size = New System.Drawing.Size(124, 21)
        Me.butDelete.TabIndex = 96
        Me.butDelete.Text = "Delete League"
        Me.butDelete.UseVisualStyleBackColor = True
        '
        'fraLogin
        '
        Me.fraLogin.BackgroundImage = CType(resources.GetObject("fraLogin.BackgroundImage"), System.Drawing.Image)
        Me.fraLogin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fraLogin.Controls.Add(Me.butContinue)
        Me.fraLogin.Controls.Add(Me.butDelete)
        Me.fraLogin.Controls.Add(Me.txtPassword)
        Me.fraLogin.Controls.Add(Me.cmbCoaches)
        Me.fraLogin.Location = New System.Drawing.Point(231, 125)
        Me.fraLogin.Name = "fraLogin"
        Me.fraLogin.Size = New System.Drawing.Size(553, 341)
        Me.fraLogin.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Enabled = False
        Me.txtPassword.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(182, 218)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(234, 20)
        Me.txtPassword.TabIndex = 94
        '
        'cmbCoaches
        '
        Me.cmbCoaches.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoaches.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbCoaches.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoaches.FormattingEnabled = True
        Me.cmbCoaches.Location = New System.Drawing.Point(182, 190)
        Me.cmbCoaches.Name = "cmbCoaches"
        Me.cmbCoaches.Size = New System.Drawing.Size(234, 22)
        Me.cmbCoaches.TabIndex = 93
        '
        'frmLoadLeague
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.fraLogin)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmLoadLeague"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.fraLogin.ResumeLayout(False)
        Me.fraLogin.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents butContinue As System.Windows.Forms.Button
    Friend WithEvents butDelete As System.Windows.Forms.Button
    Friend WithEvents fraLogin As System.Windows.Forms.Panel
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents cmbCoaches As System.Windows.Forms.ComboBox
End Class
