<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScoutRecruit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScoutRecruit))
        Me.butSubmit = New System.Windows.Forms.Button()
        Me.cmbInstruction = New System.Windows.Forms.ComboBox()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.labGPA = New System.Windows.Forms.Label()
        Me.labHighSchool = New System.Windows.Forms.Label()
        Me.labHometown = New System.Windows.Forms.Label()
        Me.labExp = New System.Windows.Forms.Label()
        Me.labAge = New System.Windows.Forms.Label()
        Me.labWeight = New System.Windows.Forms.Label()
        Me.labHeight = New System.Windows.Forms.Label()
        Me.imgPlayer = New System.Windows.Forms.PictureBox()
        Me.labPlayerName = New System.Windows.Forms.Label()
        Me.labPosNum = New System.Windows.Forms.Label()
        Me.labBPG = New System.Windows.Forms.Label()
        Me.labSPG = New System.Windows.Forms.Label()
        Me.labRPG = New System.Windows.Forms.Label()
        Me.labAPG = New System.Windows.Forms.Label()
        Me.labPPG = New System.Windows.Forms.Label()
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'butSubmit
        '
        Me.butSubmit.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butSubmit.Location = New System.Drawing.Point(325, 538)
        Me.butSubmit.Name = "butSubmit"
        Me.butSubmit.Size = New System.Drawing.Size(208, 40)
        Me.butSubmit.TabIndex = 12
        Me.butSubmit.Text = "Submit Focus"
        Me.butSubmit.UseVisualStyleBackColor = True
        '
        'cmbInstruction
        '
        Me.cmbInstruction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInstruction.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbInstruction.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbInstruction.FormattingEnabled = True
        Me.cmbInstruction.Location = New System.Drawing.Point(277, 493)
        Me.cmbInstruction.Name = "cmbInstruction"
        Me.cmbInstruction.Size = New System.Drawing.Size(311, 22)
        Me.cmbInstruction.TabIndex = 588
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer), CType(CType(54, Byte), Integer))
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.ForeColor = System.Drawing.Color.White
        Me.txtNotes.Location = New System.Drawing.Point(277, 323)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(428, 140)
        Me.txtNotes.TabIndex = 668
        '
        'labGPA
        '
        Me.labGPA.AutoSize = True
        Me.labGPA.BackColor = System.Drawing.Color.Transparent
        Me.labGPA.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGPA.ForeColor = System.Drawing.Color.White
        Me.labGPA.Location = New System.Drawing.Point(270, 168)
        Me.labGPA.Name = "labGPA"
        Me.labGPA.Size = New System.Drawing.Size(13, 14)
        Me.labGPA.TabIndex = 678
        Me.labGPA.Text = "5"
        '
        'labHighSchool
        '
        Me.labHighSchool.AutoSize = True
        Me.labHighSchool.BackColor = System.Drawing.Color.Transparent
        Me.labHighSchool.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHighSchool.ForeColor = System.Drawing.Color.White
        Me.labHighSchool.Location = New System.Drawing.Point(314, 147)
        Me.labHighSchool.Name = "labHighSchool"
        Me.labHighSchool.Size = New System.Drawing.Size(13, 14)
        Me.labHighSchool.TabIndex = 677
        Me.labHighSchool.Text = "1"
        '
        'labHometown
        '
        Me.labHometown.AutoSize = True
        Me.labHometown.BackColor = System.Drawing.Color.Transparent
        Me.labHometown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHometown.ForeColor = System.Drawing.Color.White
        Me.labHometown.Location = New System.Drawing.Point(307, 124)
        Me.labHometown.Name = "labHometown"
        Me.labHometown.Size = New System.Drawing.Size(49, 14)
        Me.labHometown.TabIndex = 676
        Me.labHometown.Text = "College"
        '
        'labExp
        '
        Me.labExp.AutoSize = True
        Me.labExp.BackColor = System.Drawing.Color.Transparent
        Me.labExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExp.ForeColor = System.Drawing.Color.White
        Me.labExp.Location = New System.Drawing.Point(164, 188)
        Me.labExp.Name = "labExp"
        Me.labExp.Size = New System.Drawing.Size(14, 14)
        Me.labExp.TabIndex = 675
        Me.labExp.Text = "R"
        '
        'labAge
        '
        Me.labAge.AutoSize = True
        Me.labAge.BackColor = System.Drawing.Color.Transparent
        Me.labAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge.ForeColor = System.Drawing.Color.White
        Me.labAge.Location = New System.Drawing.Point(153, 168)
        Me.labAge.Name = "labAge"
        Me.labAge.Size = New System.Drawing.Size(19, 14)
        Me.labAge.TabIndex = 674
        Me.labAge.Text = "27"
        '
        'labWeight
        '
        Me.labWeight.AutoSize = True
        Me.labWeight.BackColor = System.Drawing.Color.Transparent
        Me.labWeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWeight.ForeColor = System.Drawing.Color.White
        Me.labWeight.Location = New System.Drawing.Point(170, 147)
        Me.labWeight.Name = "labWeight"
        Me.labWeight.Size = New System.Drawing.Size(45, 14)
        Me.labWeight.TabIndex = 673
        Me.labWeight.Text = "275 lbs"
        '
        'labHeight
        '
        Me.labHeight.AutoSize = True
        Me.labHeight.BackColor = System.Drawing.Color.Transparent
        Me.labHeight.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHeight.ForeColor = System.Drawing.Color.White
        Me.labHeight.Location = New System.Drawing.Point(169, 125)
        Me.labHeight.Name = "labHeight"
        Me.labHeight.Size = New System.Drawing.Size(33, 14)
        Me.labHeight.TabIndex = 672
        Me.labHeight.Text = "6'11"""
        '
        'imgPlayer
        '
        Me.imgPlayer.BackColor = System.Drawing.Color.Transparent
        Me.imgPlayer.Location = New System.Drawing.Point(37, 109)
        Me.imgPlayer.Name = "imgPlayer"
        Me.imgPlayer.Size = New System.Drawing.Size(65, 90)
        Me.imgPlayer.TabIndex = 671
        Me.imgPlayer.TabStop = False
        '
        'labPlayerName
        '
        Me.labPlayerName.AutoSize = True
        Me.labPlayerName.BackColor = System.Drawing.Color.Transparent
        Me.labPlayerName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPlayerName.ForeColor = System.Drawing.Color.White
        Me.labPlayerName.Location = New System.Drawing.Point(244, 90)
        Me.labPlayerName.Name = "labPlayerName"
        Me.labPlayerName.Size = New System.Drawing.Size(199, 22)
        Me.labPlayerName.TabIndex = 670
        Me.labPlayerName.Text = "Firstname Lastname"
        '
        'labPosNum
        '
        Me.labPosNum.AutoSize = True
        Me.labPosNum.BackColor = System.Drawing.Color.Transparent
        Me.labPosNum.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosNum.ForeColor = System.Drawing.Color.DarkGray
        Me.labPosNum.Location = New System.Drawing.Point(445, 90)
        Me.labPosNum.Name = "labPosNum"
        Me.labPosNum.Size = New System.Drawing.Size(38, 22)
        Me.labPosNum.TabIndex = 669
        Me.labPosNum.Text = "SG"
        '
        'labBPG
        '
        Me.labBPG.BackColor = System.Drawing.Color.Transparent
        Me.labBPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labBPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labBPG.Location = New System.Drawing.Point(852, 162)
        Me.labBPG.Name = "labBPG"
        Me.labBPG.Size = New System.Drawing.Size(52, 24)
        Me.labBPG.TabIndex = 683
        Me.labBPG.Text = "2.0"
        Me.labBPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labSPG
        '
        Me.labSPG.BackColor = System.Drawing.Color.Transparent
        Me.labSPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSPG.Location = New System.Drawing.Point(779, 162)
        Me.labSPG.Name = "labSPG"
        Me.labSPG.Size = New System.Drawing.Size(52, 24)
        Me.labSPG.TabIndex = 682
        Me.labSPG.Text = "25.0"
        Me.labSPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labRPG
        '
        Me.labRPG.BackColor = System.Drawing.Color.Transparent
        Me.labRPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRPG.Location = New System.Drawing.Point(704, 162)
        Me.labRPG.Name = "labRPG"
        Me.labRPG.Size = New System.Drawing.Size(52, 24)
        Me.labRPG.TabIndex = 681
        Me.labRPG.Text = "25.0"
        Me.labRPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labAPG
        '
        Me.labAPG.BackColor = System.Drawing.Color.Transparent
        Me.labAPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAPG.Location = New System.Drawing.Point(631, 162)
        Me.labAPG.Name = "labAPG"
        Me.labAPG.Size = New System.Drawing.Size(52, 24)
        Me.labAPG.TabIndex = 680
        Me.labAPG.Text = "25.0"
        Me.labAPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labPPG
        '
        Me.labPPG.BackColor = System.Drawing.Color.Transparent
        Me.labPPG.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPPG.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labPPG.Location = New System.Drawing.Point(556, 162)
        Me.labPPG.Name = "labPPG"
        Me.labPPG.Size = New System.Drawing.Size(52, 24)
        Me.labPPG.TabIndex = 679
        Me.labPPG.Text = "25.0"
        Me.labPPG.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmScoutRecruit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(941, 646)
        Me.Controls.Add(Me.labBPG)
        Me.Controls.Add(Me.labSPG)
        Me.Controls.Add(Me.labRPG)
        Me.Controls.Add(Me.labAPG)
        Me.Controls.Add(Me.labPPG)
        Me.Controls.Add(Me.labGPA)
        Me.Controls.Add(Me.labHighSchool)
        Me.Controls.Add(Me.labHometown)
        Me.Controls.Add(Me.labExp)
        Me.Controls.Add(Me.labAge)
        Me.Controls.Add(Me.labWeight)
        Me.Controls.Add(Me.labHeight)
        Me.Controls.Add(Me.imgPlayer)
        Me.Controls.Add(Me.labPlayerName)
        Me.Controls.Add(Me.labPosNum)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.cmbInstruction)
        Me.Controls.Add(Me.butSubmit)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmScoutRecruit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.imgPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents butSubmit As System.Windows.Forms.Button
    Friend WithEvents cmbInstruction As System.Windows.Forms.ComboBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents labGPA As System.Windows.Forms.Label
    Friend WithEvents labHighSchool As System.Windows.Forms.Label
    Friend WithEvents labHometown As System.Windows.Forms.Label
    Friend WithEvents labExp As System.Windows.Forms.Label
    Friend WithEvents labAge As System.Windows.Forms.Label
    Friend WithEvents labWeight As System.Windows.Forms.Label
    Friend WithEvents labHeight As System.Windows.Forms.Label
    Friend WithEvents imgPlayer As System.Windows.Forms.PictureBox
    Friend WithEvents labPlayerName As System.Windows.Forms.Label
    Friend WithEvents labPosNum As System.Windows.Forms.Label
    Friend WithEvents labBPG As System.Windows.Forms.Label
    Friend WithEvents labSPG As System.Windows.Forms.Label
    Friend WithEvents labRPG As System.Windows.Forms.Label
    Friend WithEvents labAPG As System.Windows.Forms.Label
    Friend WithEvents labPPG As System.Windows.Forms.Label
End Class
