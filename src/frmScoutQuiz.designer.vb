<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoutQuiz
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoutQuiz))
        Me.imgLogo1 = New System.Windows.Forms.PictureBox()
        Me.imgLogo2 = New System.Windows.Forms.PictureBox()
        Me.labOpponent = New System.Windows.Forms.Label()
        Me.labScore = New System.Windows.Forms.Label()
        Me.chkAnswer1 = New System.Windows.Forms.CheckBox()
        Me.chkAnswer2 = New System.Windows.Forms.CheckBox()
        Me.chkAnswer3 = New System.Windows.Forms.CheckBox()
        Me.chkAnswer4 = New System.Windows.Forms.CheckBox()
        Me.chkAnswer5 = New System.Windows.Forms.CheckBox()
        Me.labQuestion = New System.Windows.Forms.Label()
        Me.butAnwser = New System.Windows.Forms.Button()
        Me.butClose = New System.Windows.Forms.Button()
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgLogo1
        '
        Me.imgLogo1.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo1.Location = New System.Drawing.Point(45, 100)
        Me.imgLogo1.Name = "imgLogo1"
        Me.imgLogo1.Size = New System.Drawing.Size(125, 125)
        Me.imgLogo1.TabIndex = 0
        Me.imgLogo1.TabStop = False
        '
        'imgLogo2
        '
        Me.imgLogo2.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo2.Location = New System.Drawing.Point(773, 100)
        Me.imgLogo2.Name = "imgLogo2"
        Me.imgLogo2.Size = New System.Drawing.Size(125, 125)
        Me.imgLogo2.TabIndex = 1
        Me.imgLogo2.TabStop = False
        '
        'labOpponent
        '
        Me.labOpponent.BackColor = System.Drawing.Color.Transparent
        Me.labOpponent.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOpponent.ForeColor = System.Drawing.Color.White
        Me.labOpponent.Location = New System.Drawing.Point(176, 118)
        Me.labOpponent.Name = "labOpponent"
        Me.labOpponent.Size = New System.Drawing.Size(591, 35)
        Me.labOpponent.TabIndex = 2
        Me.labOpponent.Text = "Opposing Team"
        Me.labOpponent.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labScore
        '
        Me.labScore.AutoSize = True
        Me.labScore.BackColor = System.Drawing.Color.Transparent
        Me.labScore.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labScore.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labScore.Location = New System.Drawing.Point(602, 208)
        Me.labScore.Name = "labScore"
        Me.labScore.Size = New System.Drawing.Size(40, 24)
        Me.labScore.TabIndex = 3
        Me.labScore.Text = "0/0"
        '
        'chkAnswer1
        '
        Me.chkAnswer1.AutoSize = True
        Me.chkAnswer1.BackColor = System.Drawing.Color.Transparent
        Me.chkAnswer1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnswer1.ForeColor = System.Drawing.Color.White
        Me.chkAnswer1.Location = New System.Drawing.Point(182, 371)
        Me.chkAnswer1.Name = "chkAnswer1"
        Me.chkAnswer1.Size = New System.Drawing.Size(81, 20)
        Me.chkAnswer1.TabIndex = 5
        Me.chkAnswer1.Text = "Answer1"
        Me.chkAnswer1.UseVisualStyleBackColor = False
        '
        'chkAnswer2
        '
        Me.chkAnswer2.AutoSize = True
        Me.chkAnswer2.BackColor = System.Drawing.Color.Transparent
        Me.chkAnswer2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnswer2.ForeColor = System.Drawing.Color.White
        Me.chkAnswer2.Location = New System.Drawing.Point(182, 411)
        Me.chkAnswer2.Name = "chkAnswer2"
        Me.chkAnswer2.Size = New System.Drawing.Size(81, 20)
        Me.chkAnswer2.TabIndex = 6
        Me.chkAnswer2.Text = "Answer2"
        Me.chkAnswer2.UseVisualStyleBackColor = False
        '
        'chkAnswer3
        '
        Me.chkAnswer3.AutoSize = True
        Me.chkAnswer3.BackColor = System.Drawing.Color.Transparent
        Me.chkAnswer3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnswer3.ForeColor = System.Drawing.Color.White
        Me.chkAnswer3.Location = New System.Drawing.Point(182, 451)
        Me.chkAnswer3.Name = "chkAnswer3"
        Me.chkAnswer3.Size = New System.Drawing.Size(81, 20)
        Me.chkAnswer3.TabIndex = 7
        Me.chkAnswer3.Text = "Answer3"
        Me.chkAnswer3.UseVisualStyleBackColor = False
        '
        'chkAnswer4
        '
        Me.chkAnswer4.AutoSize = True
        Me.chkAnswer4.BackColor = System.Drawing.Color.Transparent
        Me.chkAnswer4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnswer4.ForeColor = System.Drawing.Color.White
        Me.chkAnswer4.Location = New System.Drawing.Point(182, 491)
        Me.chkAnswer4.Name = "chkAnswer4"
        Me.chkAnswer4.Size = New System.Drawing.Size(81, 20)
        Me.chkAnswer4.TabIndex = 8
        Me.chkAnswer4.Text = "Answer4"
        Me.chkAnswer4.UseVisualStyleBackColor = False
        '
        'chkAnswer5
        '
        Me.chkAnswer5.AutoSize = True
        Me.chkAnswer5.BackColor = System.Drawing.Color.Transparent
        Me.chkAnswer5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAnswer5.ForeColor = System.Drawing.Color.White
        Me.chkAnswer5.Location = New System.Drawing.Point(182, 531)
        Me.chkAnswer5.Name = "chkAnswer5"
        Me.chkAnswer5.Size = New System.Drawing.Size(81, 20)
        Me.chkAnswer5.TabIndex = 9
        Me.chkAnswer5.Text = "Answer5"
        Me.chkAnswer5.UseVisualStyleBackColor = False
        '
        'labQuestion
        '
        Me.labQuestion.BackColor = System.Drawing.Color.Transparent
        Me.labQuestion.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labQuestion.ForeColor = System.Drawing.Color.White
        Me.labQuestion.Location = New System.Drawing.Point(209, 326)
        Me.labQuestion.Name = "labQuestion"
        Me.labQuestion.Size = New System.Drawing.Size(706, 47)
        Me.labQuestion.TabIndex = 10
        Me.labQuestion.Text = "Question"
        '
        'butAnwser
        '
        Me.butAnwser.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butAnwser.Location = New System.Drawing.Point(325, 562)
        Me.butAnwser.Name = "butAnwser"
        Me.butAnwser.Size = New System.Drawing.Size(208, 40)
        Me.butAnwser.TabIndex = 11
        Me.butAnwser.Text = "Submit Answer"
        Me.butAnwser.UseVisualStyleBackColor = True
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
        Me.butClose.TabIndex = 460
        Me.butClose.UseVisualStyleBackColor = False
        Me.butClose.Visible = False
        '
        'frmScoutQuiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butAnwser)
        Me.Controls.Add(Me.labQuestion)
        Me.Controls.Add(Me.chkAnswer5)
        Me.Controls.Add(Me.chkAnswer4)
        Me.Controls.Add(Me.chkAnswer3)
        Me.Controls.Add(Me.chkAnswer2)
        Me.Controls.Add(Me.chkAnswer1)
        Me.Controls.Add(Me.labScore)
        Me.Controls.Add(Me.labOpponent)
        Me.Controls.Add(Me.imgLogo2)
        Me.Controls.Add(Me.imgLogo1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmScoutQuiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgLogo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents imgLogo1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgLogo2 As System.Windows.Forms.PictureBox
    Friend WithEvents labOpponent As System.Windows.Forms.Label
    Friend WithEvents labScore As System.Windows.Forms.Label
    Friend WithEvents chkAnswer1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAnswer2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAnswer3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAnswer4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkAnswer5 As System.Windows.Forms.CheckBox
    Friend WithEvents labQuestion As System.Windows.Forms.Label
    Friend WithEvents butAnwser As System.Windows.Forms.Button
    Friend WithEvents butClose As System.Windows.Forms.Button
End Class
