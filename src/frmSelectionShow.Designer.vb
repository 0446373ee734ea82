<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectionShow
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectionShow))
        Me.labComment1 = New System.Windows.Forms.Label()
        Me.labComment0 = New System.Windows.Forms.Label()
        Me.labVisitor = New System.Windows.Forms.Label()
        Me.labHome = New System.Windows.Forms.Label()
        Me.labVisitorRecord = New System.Windows.Forms.Label()
        Me.labHomeRecord = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.butClose = New System.Windows.Forms.Button()
        Me.butNext = New System.Windows.Forms.Button()
        Me.chkAutoRun = New System.Windows.Forms.CheckBox()
        Me.imgVisitorLogo = New System.Windows.Forms.PictureBox()
        Me.imgHomeLogo = New System.Windows.Forms.PictureBox()
        Me.imgAssnLogo = New System.Windows.Forms.PictureBox()
        Me.imgHeader = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.labRegion = New System.Windows.Forms.Label()
        CType(Me.imgVisitorLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgAssnLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labComment1
        '
        Me.labComment1.BackColor = System.Drawing.Color.Transparent
        Me.labComment1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labComment1.ForeColor = System.Drawing.Color.Black
        Me.labComment1.Location = New System.Drawing.Point(527, 430)
        Me.labComment1.Name = "labComment1"
        Me.labComment1.Size = New System.Drawing.Size(282, 92)
        Me.labComment1.TabIndex = 520
        Me.labComment1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labComment0
        '
        Me.labComment0.BackColor = System.Drawing.Color.Transparent
        Me.labComment0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labComment0.ForeColor = System.Drawing.Color.Black
        Me.labComment0.Location = New System.Drawing.Point(202, 430)
        Me.labComment0.Name = "labComment0"
        Me.labComment0.Size = New System.Drawing.Size(282, 92)
        Me.labComment0.TabIndex = 519
        Me.labComment0.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVisitor
        '
        Me.labVisitor.BackColor = System.Drawing.Color.Transparent
        Me.labVisitor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitor.ForeColor = System.Drawing.Color.White
        Me.labVisitor.Location = New System.Drawing.Point(559, 379)
        Me.labVisitor.Name = "labVisitor"
        Me.labVisitor.Size = New System.Drawing.Size(85, 18)
        Me.labVisitor.TabIndex = 516
        Me.labVisitor.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHome
        '
        Me.labHome.BackColor = System.Drawing.Color.Transparent
        Me.labHome.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHome.ForeColor = System.Drawing.Color.White
        Me.labHome.Location = New System.Drawing.Point(371, 379)
        Me.labHome.Name = "labHome"
        Me.labHome.Size = New System.Drawing.Size(85, 18)
        Me.labHome.TabIndex = 515
        Me.labHome.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labVisitorRecord
        '
        Me.labVisitorRecord.BackColor = System.Drawing.Color.Transparent
        Me.labVisitorRecord.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labVisitorRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labVisitorRecord.Location = New System.Drawing.Point(559, 398)
        Me.labVisitorRecord.Name = "labVisitorRecord"
        Me.labVisitorRecord.Size = New System.Drawing.Size(85, 16)
        Me.labVisitorRecord.TabIndex = 513
        Me.labVisitorRecord.Text = "0-0"
        Me.labVisitorRecord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labHomeRecord
        '
        Me.labHomeRecord.BackColor = System.Drawing.Color.Transparent
        Me.labHomeRecord.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labHomeRecord.Location = New System.Drawing.Point(371, 398)
        Me.labHomeRecord.Name = "labHomeRecord"
        Me.labHomeRecord.Size = New System.Drawing.Size(85, 16)
        Me.labHomeRecord.TabIndex = 512
        Me.labHomeRecord.Text = "0-0"
        Me.labHomeRecord.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 6000
        '
        'butClose
        '
        Me.butClose.Enabled = False
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butClose.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butClose.Location = New System.Drawing.Point(19, 146)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(105, 22)
        Me.butClose.TabIndex = 511
        Me.butClose.Text = "Close"
        Me.butClose.UseVisualStyleBackColor = True
        '
        'butNext
        '
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butNext.Location = New System.Drawing.Point(19, 119)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(105, 22)
        Me.butNext.TabIndex = 510
        Me.butNext.Text = "Next"
        Me.butNext.UseVisualStyleBackColor = True
        '
        'chkAutoRun
        '
        Me.chkAutoRun.AutoSize = True
        Me.chkAutoRun.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.chkAutoRun.Location = New System.Drawing.Point(20, 95)
        Me.chkAutoRun.Name = "chkAutoRun"
        Me.chkAutoRun.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoRun.TabIndex = 509
        Me.chkAutoRun.UseVisualStyleBackColor = False
        '
        'imgVisitorLogo
        '
        Me.imgVisitorLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgVisitorLogo.Location = New System.Drawing.Point(559, 293)
        Me.imgVisitorLogo.Name = "imgVisitorLogo"
        Me.imgVisitorLogo.Size = New System.Drawing.Size(85, 85)
        Me.imgVisitorLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgVisitorLogo.TabIndex = 508
        Me.imgVisitorLogo.TabStop = False
        '
        'imgHomeLogo
        '
        Me.imgHomeLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgHomeLogo.Location = New System.Drawing.Point(371, 293)
        Me.imgHomeLogo.Name = "imgHomeLogo"
        Me.imgHomeLogo.Size = New System.Drawing.Size(85, 85)
        Me.imgHomeLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgHomeLogo.TabIndex = 507
        Me.imgHomeLogo.TabStop = False
        '
        'imgAssnLogo
        '
        Me.imgAssnLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgAssnLogo.Location = New System.Drawing.Point(845, 92)
        Me.imgAssnLogo.Name = "imgAssnLogo"
        Me.imgAssnLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgAssnLogo.TabIndex = 506
        Me.imgAssnLogo.TabStop = False
        '
        'imgHeader
        '
        Me.imgHeader.BackgroundImage = CType(resources.GetObject("imgHeader.BackgroundImage"), System.Drawing.Image)
        Me.imgHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeader.Image = CType(resources.GetObject("imgHeader.Image"), System.Drawing.Image)
        Me.imgHeader.Location = New System.Drawing.Point(0, 0)
        Me.imgHeader.Name = "imgHeader"
        Me.imgHeader.Size = New System.Drawing.Size(1018, 262)
        Me.imgHeader.TabIndex = 521
        Me.imgHeader.TabStop = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 264)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 329)
        Me.imgBase.TabIndex = 595
        Me.imgBase.TabStop = False
        '
        'labRegion
        '
        Me.labRegion.AutoSize = True
        Me.labRegion.BackColor = System.Drawing.Color.Transparent
        Me.labRegion.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRegion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRegion.Location = New System.Drawing.Point(727, 137)
        Me.labRegion.Name = "labRegion"
        Me.labRegion.Size = New System.Drawing.Size(114, 34)
        Me.labRegion.TabIndex = 596
        Me.labRegion.Text = "Region"
        '
        'frmSelectionShow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.labRegion)
        Me.Controls.Add(Me.labComment1)
        Me.Controls.Add(Me.labComment0)
        Me.Controls.Add(Me.labVisitor)
        Me.Controls.Add(Me.labHome)
        Me.Controls.Add(Me.labVisitorRecord)
        Me.Controls.Add(Me.labHomeRecord)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.chkAutoRun)
        Me.Controls.Add(Me.imgVisitorLogo)
        Me.Controls.Add(Me.imgHomeLogo)
        Me.Controls.Add(Me.imgAssnLogo)
        Me.Controls.Add(Me.imgHeader)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmSelectionShow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgVisitorLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHomeLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgAssnLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents labComment1 As Label
    Friend WithEvents labComment0 As Label
    Friend WithEvents labVisitor As Label
    Friend WithEvents labHome As Label
    Friend WithEvents labVisitorRecord As Label
    Friend WithEvents labHomeRecord As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents butClose As Button
    Friend WithEvents butNext As Button
    Friend WithEvents chkAutoRun As CheckBox
    Friend WithEvents imgVisitorLogo As PictureBox
    Friend WithEvents imgHomeLogo As PictureBox
    Friend WithEvents imgAssnLogo As PictureBox
    Friend WithEvents imgHeader As PictureBox
    Friend WithEvents imgBase As PictureBox
    Friend WithEvents labRegion As Label
End Class
