<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.chkAutoSave = New System.Windows.Forms.CheckBox()
        Me.butClose = New System.Windows.Forms.Button()
        Me.chkStopOnAction = New System.Windows.Forms.CheckBox()
        Me.chkStopOnInjury = New System.Windows.Forms.CheckBox()
        Me.chkCPUOffseason = New System.Windows.Forms.CheckBox()
        Me.chkCPUManage = New System.Windows.Forms.CheckBox()
        Me.chkCPUDepth = New System.Windows.Forms.CheckBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAutoSave
        '
        Me.chkAutoSave.AutoSize = True
        Me.chkAutoSave.BackColor = System.Drawing.Color.Transparent
        Me.chkAutoSave.Location = New System.Drawing.Point(634, 165)
        Me.chkAutoSave.Name = "chkAutoSave"
        Me.chkAutoSave.Size = New System.Drawing.Size(15, 14)
        Me.chkAutoSave.TabIndex = 68
        Me.chkAutoSave.UseVisualStyleBackColor = False
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.Red
        Me.butClose.Image = CType(resources.GetObject("butClose.Image"), System.Drawing.Image)
        Me.butClose.Location = New System.Drawing.Point(960, 31)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(30, 30)
        Me.butClose.TabIndex = 67
        Me.butClose.UseVisualStyleBackColor = False
        '
        'chkStopOnAction
        '
        Me.chkStopOnAction.AutoSize = True
        Me.chkStopOnAction.BackColor = System.Drawing.Color.Transparent
        Me.chkStopOnAction.Location = New System.Drawing.Point(61, 196)
        Me.chkStopOnAction.Name = "chkStopOnAction"
        Me.chkStopOnAction.Size = New System.Drawing.Size(15, 14)
        Me.chkStopOnAction.TabIndex = 65
        Me.chkStopOnAction.UseVisualStyleBackColor = False
        '
        'chkStopOnInjury
        '
        Me.chkStopOnInjury.AutoSize = True
        Me.chkStopOnInjury.BackColor = System.Drawing.Color.Transparent
        Me.chkStopOnInjury.Location = New System.Drawing.Point(61, 165)
        Me.chkStopOnInjury.Name = "chkStopOnInjury"
        Me.chkStopOnInjury.Size = New System.Drawing.Size(15, 14)
        Me.chkStopOnInjury.TabIndex = 64
        Me.chkStopOnInjury.UseVisualStyleBackColor = False
        '
        'chkCPUOffseason
        '
        Me.chkCPUOffseason.AutoSize = True
        Me.chkCPUOffseason.BackColor = System.Drawing.Color.Transparent
        Me.chkCPUOffseason.Location = New System.Drawing.Point(345, 345)
        Me.chkCPUOffseason.Name = "chkCPUOffseason"
        Me.chkCPUOffseason.Size = New System.Drawing.Size(15, 14)
        Me.chkCPUOffseason.TabIndex = 63
        Me.chkCPUOffseason.UseVisualStyleBackColor = False
        '
        'chkCPUManage
        '
        Me.chkCPUManage.AutoSize = True
        Me.chkCPUManage.BackColor = System.Drawing.Color.Transparent
        Me.chkCPUManage.Location = New System.Drawing.Point(345, 274)
        Me.chkCPUManage.Name = "chkCPUManage"
        Me.chkCPUManage.Size = New System.Drawing.Size(15, 14)
        Me.chkCPUManage.TabIndex = 62
        Me.chkCPUManage.UseVisualStyleBackColor = False
        '
        'chkCPUDepth
        '
        Me.chkCPUDepth.AutoSize = True
        Me.chkCPUDepth.BackColor = System.Drawing.Color.Transparent
        Me.chkCPUDepth.Location = New System.Drawing.Point(345, 201)
        Me.chkCPUDepth.Name = "chkCPUDepth"
        Me.chkCPUDepth.Size = New System.Drawing.Size(15, 14)
        Me.chkCPUDepth.TabIndex = 61
        Me.chkCPUDepth.UseVisualStyleBackColor = False
        '
        'imgBase
        '
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 557)
        Me.imgBase.TabIndex = 69
        Me.imgBase.TabStop = False
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.chkAutoSave)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.chkStopOnAction)
        Me.Controls.Add(Me.chkStopOnInjury)
        Me.Controls.Add(Me.chkCPUOffseason)
        Me.Controls.Add(Me.chkCPUManage)
        Me.Controls.Add(Me.chkCPUDepth)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOptions"
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkAutoSave As CheckBox
    Friend WithEvents butClose As Button
    Friend WithEvents chkStopOnAction As CheckBox
    Friend WithEvents chkStopOnInjury As CheckBox
    Friend WithEvents chkCPUOffseason As CheckBox
    Friend WithEvents chkCPUManage As CheckBox
    Friend WithEvents chkCPUDepth As CheckBox
    Friend WithEvents imgBase As PictureBox
End Class
