<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPracticeCoach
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPracticeCoach))
        Me.labTeam = New System.Windows.Forms.Label()
        Me.imgLogo2 = New System.Windows.Forms.PictureBox()
        Me.imgLogo1 = New System.Windows.Forms.PictureBox()
        Me.labTimeLeft = New System.Windows.Forms.Label()
        Me.butClose = New System.Windows.Forms.Button()
        Me.txtPractice1 = New System.Windows.Forms.TextBox()
        Me.txtPractice2 = New System.Windows.Forms.TextBox()
        Me.txtPractice3 = New System.Windows.Forms.TextBox()
        Me.txtPractice4 = New System.Windows.Forms.TextBox()
        Me.txtPractice5 = New System.Windows.Forms.TextBox()
        Me.txtPractice10 = New System.Windows.Forms.TextBox()
        Me.txtPractice9 = New System.Windows.Forms.TextBox()
        Me.txtPractice8 = New System.Windows.Forms.TextBox()
        Me.txtPractice7 = New System.Windows.Forms.TextBox()
        Me.txtPractice6 = New System.Windows.Forms.TextBox()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labTeam
        '
        Me.labTeam.BackColor = System.Drawing.Color.Transparent
        Me.labTeam.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeam.ForeColor = System.Drawing.Color.White
        Me.labTeam.Location = New System.Drawing.Point(160, 129)
        Me.labTeam.Name = "labTeam"
        Me.labTeam.Size = New System.Drawing.Size(616, 35)
        Me.labTeam.TabIndex = 5
        Me.labTeam.Text = "Team Name"
        Me.labTeam.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imgLogo2
        '
        Me.imgLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo2.Location = New System.Drawing.Point(782, 101)
        Me.imgLogo2.Name = "imgLogo2"
        Me.imgLogo2.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo2.TabIndex = 4
        Me.imgLogo2.TabStop = False
        '
        'imgLogo1
        '
        Me.imgLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo1.Location = New System.Drawing.Point(54, 101)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(100, 100)
        Me.imgLogo1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo1.TabIndex = 3
        Me.imgLogo1.TabStop = False
        '
        'labTimeLeft
        '
        Me.labTimeLeft.AutoSize = True
        Me.labTimeLeft.BackColor = System.Drawing.Color.Transparent
        Me.labTimeLeft.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTimeLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTimeLeft.Location = New System.Drawing.Point(154, 242)
        Me.labTimeLeft.Name = "labTimeLeft"
        Me.labTimeLeft.Size = New System.Drawing.Size(29, 16)
        Me.labTimeLeft.TabIndex = 6
        Me.labTimeLeft.Text = "100"
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(899, 10)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 461
        Me.butClose.UseVisualStyleBackColor = False
        '
        'txtPractice1
        '
        Me.txtPractice1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice1.Location = New System.Drawing.Point(354, 336)
        Me.txtPractice1.Name = "txtPractice1"
        Me.txtPractice1.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice1.TabIndex = 462
        Me.txtPractice1.Text = "0"
        Me.txtPractice1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice2
        '
        Me.txtPractice2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice2.Location = New System.Drawing.Point(354, 396)
        Me.txtPractice2.Name = "txtPractice2"
        Me.txtPractice2.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice2.TabIndex = 463
        Me.txtPractice2.Text = "0"
        Me.txtPractice2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice3
        '
        Me.txtPractice3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice3.Location = New System.Drawing.Point(354, 456)
        Me.txtPractice3.Name = "txtPractice3"
        Me.txtPractice3.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice3.TabIndex = 464
        Me.txtPractice3.Text = "0"
        Me.txtPractice3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice4
        '
        Me.txtPractice4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice4.Location = New System.Drawing.Point(354, 516)
        Me.txtPractice4.Name = "txtPractice4"
        Me.txtPractice4.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice4.TabIndex = 465
        Me.txtPractice4.Text = "0"
        Me.txtPractice4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice5
        '
        Me.txtPractice5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice5.Location = New System.Drawing.Point(354, 576)
        Me.txtPractice5.Name = "txtPractice5"
        Me.txtPractice5.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice5.TabIndex = 466
        Me.txtPractice5.Text = "0"
        Me.txtPractice5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice10
        '
        Me.txtPractice10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice10.Location = New System.Drawing.Point(756, 576)
        Me.txtPractice10.Name = "txtPractice10"
        Me.txtPractice10.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice10.TabIndex = 471
        Me.txtPractice10.Text = "0"
        Me.txtPractice10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice9
        '
        Me.txtPractice9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice9.Location = New System.Drawing.Point(756, 516)
        Me.txtPractice9.Name = "txtPractice9"
        Me.txtPractice9.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice9.TabIndex = 470
        Me.txtPractice9.Text = "0"
        Me.txtPractice9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice8
        '
        Me.txtPractice8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice8.Location = New System.Drawing.Point(756, 456)
        Me.txtPractice8.Name = "txtPractice8"
        Me.txtPractice8.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice8.TabIndex = 469
        Me.txtPractice8.Text = "0"
        Me.txtPractice8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice7
        '
        Me.txtPractice7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice7.Location = New System.Drawing.Point(756, 396)
        Me.txtPractice7.Name = "txtPractice7"
        Me.txtPractice7.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice7.TabIndex = 468
        Me.txtPractice7.Text = "0"
        Me.txtPractice7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPractice6
        '
        Me.txtPractice6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPractice6.Location = New System.Drawing.Point(756, 336)
        Me.txtPractice6.Name = "txtPractice6"
        Me.txtPractice6.Size = New System.Drawing.Size(29, 22)
        Me.txtPractice6.TabIndex = 467
        Me.txtPractice6.Text = "0"
        Me.txtPractice6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmPracticeCoach
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.txtPractice10)
        Me.Controls.Add(Me.txtPractice9)
        Me.Controls.Add(Me.txtPractice8)
        Me.Controls.Add(Me.txtPractice7)
        Me.Controls.Add(Me.txtPractice6)
        Me.Controls.Add(Me.txtPractice5)
        Me.Controls.Add(Me.txtPractice4)
        Me.Controls.Add(Me.txtPractice3)
        Me.Controls.Add(Me.txtPractice2)
        Me.Controls.Add(Me.txtPractice1)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.labTimeLeft)
        Me.Controls.Add(Me.labTeam)
        Me.Controls.Add(Me.imgLogo2)
        Me.Controls.Add(Me.imgLogo1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmPracticeCoach"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labTeam As System.Windows.Forms.Label
    Friend WithEvents imgLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents labTimeLeft As System.Windows.Forms.Label
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents txtPractice1 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice4 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice5 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice10 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice9 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice8 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice7 As System.Windows.Forms.TextBox
    Friend WithEvents txtPractice6 As System.Windows.Forms.TextBox
End Class
