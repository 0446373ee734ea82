<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPowerBar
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPowerBar))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.labHighHome = New System.Windows.Forms.Label()
        Me.labHighVisitor = New System.Windows.Forms.Label()
        Me.labGame = New System.Windows.Forms.Label()
        Me.labDay = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer), CType(CType(20, Byte), Integer))
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.Location = New System.Drawing.Point(21, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 2000
        '
        'labHighHome
        '
        Me.labHighHome.AutoSize = True
        Me.labHighHome.BackColor = System.Drawing.Color.Transparent
        Me.labHighHome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighHome.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighHome.Location = New System.Drawing.Point(865, 12)
        Me.labHighHome.Name = "labHighHome"
        Me.labHighHome.Size = New System.Drawing.Size(43, 14)
        Me.labHighHome.TabIndex = 7
        Me.labHighHome.Text = "Label4"
        '
        'labHighVisitor
        '
        Me.labHighVisitor.AutoSize = True
        Me.labHighVisitor.BackColor = System.Drawing.Color.Transparent
        Me.labHighVisitor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighVisitor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHighVisitor.Location = New System.Drawing.Point(683, 12)
        Me.labHighVisitor.Name = "labHighVisitor"
        Me.labHighVisitor.Size = New System.Drawing.Size(43, 14)
        Me.labHighVisitor.TabIndex = 6
        Me.labHighVisitor.Text = "Label3"
        '
        'labGame
        '
        Me.labGame.AutoSize = True
        Me.labGame.BackColor = System.Drawing.Color.Transparent
        Me.labGame.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGame.ForeColor = System.Drawing.Color.White
        Me.labGame.Location = New System.Drawing.Point(261, 12)
        Me.labGame.Name = "labGame"
        Me.labGame.Size = New System.Drawing.Size(43, 14)
        Me.labGame.TabIndex = 5
        Me.labGame.Text = "Label2"
        '
        'labDay
        '
        Me.labDay.AutoSize = True
        Me.labDay.BackColor = System.Drawing.Color.Transparent
        Me.labDay.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDay.ForeColor = System.Drawing.Color.White
        Me.labDay.Location = New System.Drawing.Point(110, 12)
        Me.labDay.Name = "labDay"
        Me.labDay.Size = New System.Drawing.Size(43, 14)
        Me.labDay.TabIndex = 4
        Me.labDay.Text = "Label1"
        '
        'frmPowerBar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1018, 38)
        Me.Controls.Add(Me.labHighHome)
        Me.Controls.Add(Me.labHighVisitor)
        Me.Controls.Add(Me.labGame)
        Me.Controls.Add(Me.labDay)
        Me.Controls.Add(Me.PictureBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmPowerBar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents labHighHome As System.Windows.Forms.Label
    Friend WithEvents labHighVisitor As System.Windows.Forms.Label
    Friend WithEvents labGame As System.Windows.Forms.Label
    Friend WithEvents labDay As System.Windows.Forms.Label
End Class
