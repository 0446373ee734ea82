<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWidgetBottom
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWidgetBottom))
        Me.picGradient = New System.Windows.Forms.PictureBox()
        Me.labRPI = New System.Windows.Forms.Label()
        Me.labRank = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.labHomeRecord = New System.Windows.Forms.Label()
        Me.labWinPct = New System.Windows.Forms.Label()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.labAwayRecord = New System.Windows.Forms.Label()
        Me.labOppBPG = New System.Windows.Forms.Label()
        Me.labOppSPG = New System.Windows.Forms.Label()
        Me.labOppTOPG = New System.Windows.Forms.Label()
        Me.labOppRPG = New System.Windows.Forms.Label()
        Me.labOppAPG = New System.Windows.Forms.Label()
        Me.labOppPPG = New System.Windows.Forms.Label()
        Me.labTeamTOPG = New System.Windows.Forms.Label()
        Me.labTeamSPG = New System.Windows.Forms.Label()
        Me.labTeamBPG = New System.Windows.Forms.Label()
        Me.labTeamRPG = New System.Windows.Forms.Label()
        Me.labTeamAPG = New System.Windows.Forms.Label()
        Me.labTeamPPG = New System.Windows.Forms.Label()
        Me.labTeamTOPGLeader = New System.Windows.Forms.Label()
        Me.labTeamSPGLeader = New System.Windows.Forms.Label()
        Me.labTeamBPGLeader = New System.Windows.Forms.Label()
        Me.labTeamRPGLeader = New System.Windows.Forms.Label()
        Me.labTeamAPGLeader = New System.Windows.Forms.Label()
        Me.labTeamPPGLeader = New System.Windows.Forms.Label()
        Me.picInfo = New System.Windows.Forms.PictureBox()
        Me.picLeaders = New System.Windows.Forms.PictureBox()
        Me.picTeam = New System.Windows.Forms.PictureBox()
        Me.picOpponent = New System.Windows.Forms.PictureBox()
        CType(Me.picGradient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeaders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picTeam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOpponent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picGradient
        '
        Me.picGradient.BackColor = System.Drawing.Color.Transparent
        Me.picGradient.BackgroundImage = CType(resources.GetObject("picGradient.BackgroundImage"), System.Drawing.Image)
        Me.picGradient.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.picGradient.Location = New System.Drawing.Point(0, 0)
        Me.picGradient.Name = "picGradient"
        Me.picGradient.Size = New System.Drawing.Size(1014, 130)
        Me.picGradient.TabIndex = 0
        Me.picGradient.TabStop = False
        '
        'labRPI
        '
        Me.labRPI.AutoSize = True
        Me.labRPI.BackColor = System.Drawing.Color.Transparent
        Me.labRPI.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRPI.ForeColor = System.Drawing.Color.White
        Me.labRPI.Location = New System.Drawing.Point(205, 85)
        Me.labRPI.Name = "labRPI"
        Me.labRPI.Size = New System.Drawing.Size(13, 14)
        Me.labRPI.TabIndex = 183
        Me.labRPI.Text = "0"
        '
        'labRank
        '
        Me.labRank.AutoSize = True
        Me.labRank.BackColor = System.Drawing.Color.Transparent
        Me.labRank.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRank.ForeColor = System.Drawing.Color.White
        Me.labRank.Location = New System.Drawing.Point(205, 70)
        Me.labRank.Name = "labRank"
        Me.labRank.Size = New System.Drawing.Size(24, 14)
        Me.labRank.TabIndex = 182
        Me.labRank.Text = "N/R"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(4, 5)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(120, 120)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 176
        Me.imgLogo.TabStop = False
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.White
        Me.labTeamName.Location = New System.Drawing.Point(128, -3)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(337, 37)
        Me.labTeamName.TabIndex = 177
        Me.labTeamName.Text = "Cityname Teamname"
        Me.labTeamName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labTeamName.UseMnemonic = False
        '
        'labHomeRecord
        '
        Me.labHomeRecord.AutoSize = True
        Me.labHomeRecord.BackColor = System.Drawing.Color.Transparent
        Me.labHomeRecord.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labHomeRecord.ForeColor = System.Drawing.Color.White
        Me.labHomeRecord.Location = New System.Drawing.Point(205, 100)
        Me.labHomeRecord.Name = "labHomeRecord"
        Me.labHomeRecord.Size = New System.Drawing.Size(35, 14)
        Me.labHomeRecord.TabIndex = 180
        Me.labHomeRecord.Text = "82-82"
        '
        'labWinPct
        '
        Me.labWinPct.AutoSize = True
        Me.labWinPct.BackColor = System.Drawing.Color.Transparent
        Me.labWinPct.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWinPct.ForeColor = System.Drawing.Color.White
        Me.labWinPct.Location = New System.Drawing.Point(205, 55)
        Me.labWinPct.Name = "labWinPct"
        Me.labWinPct.Size = New System.Drawing.Size(34, 14)
        Me.labWinPct.TabIndex = 179
        Me.labWinPct.Text = "1.000"
        '
        'labRecord
        '
        Me.labRecord.AutoSize = True
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        Me.labRecord.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecord.ForeColor = System.Drawing.Color.White
        Me.labRecord.Location = New System.Drawing.Point(205, 40)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(74, 14)
        Me.labRecord.TabIndex = 178
        Me.labRecord.Text = "82-82 (82-82)"
        '
        'labAwayRecord
        '
        Me.labAwayRecord.AutoSize = True
        Me.labAwayRecord.BackColor = System.Drawing.Color.Transparent
        Me.labAwayRecord.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAwayRecord.ForeColor = System.Drawing.Color.White
        Me.labAwayRecord.Location = New System.Drawing.Point(205, 115)
        Me.labAwayRecord.Name = "labAwayRecord"
        Me.labAwayRecord.Size = New System.Drawing.Size(35, 14)
        Me.labAwayRecord.TabIndex = 181
        Me.labAwayRecord.Text = "82-82"
        '
        'labOppBPG
        '
        Me.labOppBPG.AutoSize = True
        Me.labOppBPG.BackColor = System.Drawing.Color.Transparent
        Me.labOppBPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOppBPG.ForeColor = System.Drawing.Color.White
        Me.labOppBPG.Location = New System.Drawing.Point(954, 85)
        Me.labOppBPG.Name = "labOppBPG"
        Me.labOppBPG.Size = New System.Drawing.Size(57, 14)
        Me.labOppBPG.TabIndex = 210
        Me.labOppBPG.Text = "70.4 (230)"
        '
        'labOppSPG
        '
        Me.labOppSPG.AutoSize = True
        Me.labOppSPG.BackColor = System.Drawing.Color.Transparent
        Me.labOppSPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOppSPG.ForeColor = System.Drawing.Color.White
        Me.labOppSPG.Location = New System.Drawing.Point(954, 100)
        Me.labOppSPG.Name = "labOppSPG"
        Me.labOppSPG.Size = New System.Drawing.Size(57, 14)
        Me.labOppSPG.TabIndex = 211
        Me.labOppSPG.Text = "70.4 (230)"
        '
        'labOppTOPG
        '
        Me.labOppTOPG.AutoSize = True
        Me.labOppTOPG.BackColor = System.Drawing.Color.Transparent
        Me.labOppTOPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOppTOPG.ForeColor = System.Drawing.Color.White
        Me.labOppTOPG.Location = New System.Drawing.Point(954, 115)
        Me.labOppTOPG.Name = "labOppTOPG"
        Me.labOppTOPG.Size = New System.Drawing.Size(57, 14)
        Me.labOppTOPG.TabIndex = 212
        Me.labOppTOPG.Text = "70.4 (230)"
        '
        'labOppRPG
        '
        Me.labOppRPG.AutoSize = True
        Me.labOppRPG.BackColor = System.Drawing.Color.Transparent
        Me.labOppRPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOppRPG.ForeColor = System.Drawing.Color.White
        Me.labOppRPG.Location = New System.Drawing.Point(954, 70)
        Me.labOppRPG.Name = "labOppRPG"
        Me.labOppRPG.Size = New System.Drawing.Size(57, 14)
        Me.labOppRPG.TabIndex = 209
        Me.labOppRPG.Text = "70.4 (230)"
        '
        'labOppAPG
        '
        Me.labOppAPG.AutoSize = True
        Me.labOppAPG.BackColor = System.Drawing.Color.Transparent
        Me.labOppAPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOppAPG.ForeColor = System.Drawing.Color.White
        Me.labOppAPG.Location = New System.Drawing.Point(954, 55)
        Me.labOppAPG.Name = "labOppAPG"
        Me.labOppAPG.Size = New System.Drawing.Size(57, 14)
        Me.labOppAPG.TabIndex = 208
        Me.labOppAPG.Text = "70.4 (230)"
        '
        'labOppPPG
        '
        Me.labOppPPG.AutoSize = True
        Me.labOppPPG.BackColor = System.Drawing.Color.Transparent
        Me.labOppPPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOppPPG.ForeColor = System.Drawing.Color.White
        Me.labOppPPG.Location = New System.Drawing.Point(954, 40)
        Me.labOppPPG.Name = "labOppPPG"
        Me.labOppPPG.Size = New System.Drawing.Size(57, 14)
        Me.labOppPPG.TabIndex = 207
        Me.labOppPPG.Text = "70.4 (230)"
        '
        'labTeamTOPG
        '
        Me.labTeamTOPG.AutoSize = True
        Me.labTeamTOPG.BackColor = System.Drawing.Color.Transparent
        Me.labTeamTOPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamTOPG.ForeColor = System.Drawing.Color.White
        Me.labTeamTOPG.Location = New System.Drawing.Point(740, 115)
        Me.labTeamTOPG.Name = "labTeamTOPG"
        Me.labTeamTOPG.Size = New System.Drawing.Size(57, 14)
        Me.labTeamTOPG.TabIndex = 206
        Me.labTeamTOPG.Text = "70.4 (230)"
        '
        'labTeamSPG
        '
        Me.labTeamSPG.AutoSize = True
        Me.labTeamSPG.BackColor = System.Drawing.Color.Transparent
        Me.labTeamSPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamSPG.ForeColor = System.Drawing.Color.White
        Me.labTeamSPG.Location = New System.Drawing.Point(740, 100)
        Me.labTeamSPG.Name = "labTeamSPG"
        Me.labTeamSPG.Size = New System.Drawing.Size(57, 14)
        Me.labTeamSPG.TabIndex = 205
        Me.labTeamSPG.Text = "70.4 (230)"
        '
        'labTeamBPG
        '
        Me.labTeamBPG.AutoSize = True
        Me.labTeamBPG.BackColor = System.Drawing.Color.Transparent
        Me.labTeamBPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamBPG.ForeColor = System.Drawing.Color.White
        Me.labTeamBPG.Location = New System.Drawing.Point(740, 85)
        Me.labTeamBPG.Name = "labTeamBPG"
        Me.labTeamBPG.Size = New System.Drawing.Size(57, 14)
        Me.labTeamBPG.TabIndex = 204
        Me.labTeamBPG.Text = "70.4 (230)"
        '
        'labTeamRPG
        '
        Me.labTeamRPG.AutoSize = True
        Me.labTeamRPG.BackColor = System.Drawing.Color.Transparent
        Me.labTeamRPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamRPG.ForeColor = System.Drawing.Color.White
        Me.labTeamRPG.Location = New System.Drawing.Point(740, 70)
        Me.labTeamRPG.Name = "labTeamRPG"
        Me.labTeamRPG.Size = New System.Drawing.Size(57, 14)
        Me.labTeamRPG.TabIndex = 203
        Me.labTeamRPG.Text = "70.4 (230)"
        '
        'labTeamAPG
        '
        Me.labTeamAPG.AutoSize = True
        Me.labTeamAPG.BackColor = System.Drawing.Color.Transparent
        Me.labTeamAPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamAPG.ForeColor = System.Drawing.Color.White
        Me.labTeamAPG.Location = New System.Drawing.Point(740, 55)
        Me.labTeamAPG.Name = "labTeamAPG"
        Me.labTeamAPG.Size = New System.Drawing.Size(57, 14)
        Me.labTeamAPG.TabIndex = 202
        Me.labTeamAPG.Text = "70.4 (230)"
        '
        'labTeamPPG
        '
        Me.labTeamPPG.AutoSize = True
        Me.labTeamPPG.BackColor = System.Drawing.Color.Transparent
        Me.labTeamPPG.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamPPG.ForeColor = System.Drawing.Color.White
        Me.labTeamPPG.Location = New System.Drawing.Point(740, 40)
        Me.labTeamPPG.Name = "labTeamPPG"
        Me.labTeamPPG.Size = New System.Drawing.Size(57, 14)
        Me.labTeamPPG.TabIndex = 201
        Me.labTeamPPG.Text = "70.4 (230)"
        '
        'labTeamTOPGLeader
        '
        Me.labTeamTOPGLeader.AutoSize = True
        Me.labTeamTOPGLeader.BackColor = System.Drawing.Color.Transparent
        Me.labTeamTOPGLeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamTOPGLeader.ForeColor = System.Drawing.Color.White
        Me.labTeamTOPGLeader.Location = New System.Drawing.Point(439, 115)
        Me.labTeamTOPGLeader.Name = "labTeamTOPGLeader"
        Me.labTeamTOPGLeader.Size = New System.Drawing.Size(35, 14)
        Me.labTeamTOPGLeader.TabIndex = 218
        Me.labTeamTOPGLeader.Text = "82-82"
        '
        'labTeamSPGLeader
        '
        Me.labTeamSPGLeader.AutoSize = True
        Me.labTeamSPGLeader.BackColor = System.Drawing.Color.Transparent
        Me.labTeamSPGLeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamSPGLeader.ForeColor = System.Drawing.Color.White
        Me.labTeamSPGLeader.Location = New System.Drawing.Point(439, 100)
        Me.labTeamSPGLeader.Name = "labTeamSPGLeader"
        Me.labTeamSPGLeader.Size = New System.Drawing.Size(35, 14)
        Me.labTeamSPGLeader.TabIndex = 217
        Me.labTeamSPGLeader.Text = "82-82"
        '
        'labTeamBPGLeader
        '
        Me.labTeamBPGLeader.AutoSize = True
        Me.labTeamBPGLeader.BackColor = System.Drawing.Color.Transparent
        Me.labTeamBPGLeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamBPGLeader.ForeColor = System.Drawing.Color.White
        Me.labTeamBPGLeader.Location = New System.Drawing.Point(439, 85)
        Me.labTeamBPGLeader.Name = "labTeamBPGLeader"
        Me.labTeamBPGLeader.Size = New System.Drawing.Size(35, 14)
        Me.labTeamBPGLeader.TabIndex = 216
        Me.labTeamBPGLeader.Text = "82-82"
        '
        'labTeamRPGLeader
        '
        Me.labTeamRPGLeader.AutoSize = True
        Me.labTeamRPGLeader.BackColor = System.Drawing.Color.Transparent
        Me.labTeamRPGLeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamRPGLeader.ForeColor = System.Drawing.Color.White
        Me.labTeamRPGLeader.Location = New System.Drawing.Point(439, 70)
        Me.labTeamRPGLeader.Name = "labTeamRPGLeader"
        Me.labTeamRPGLeader.Size = New System.Drawing.Size(35, 14)
        Me.labTeamRPGLeader.TabIndex = 215
        Me.labTeamRPGLeader.Text = "82-82"
        '
        'labTeamAPGLeader
        '
        Me.labTeamAPGLeader.AutoSize = True
        Me.labTeamAPGLeader.BackColor = System.Drawing.Color.Transparent
        Me.labTeamAPGLeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamAPGLeader.ForeColor = System.Drawing.Color.White
        Me.labTeamAPGLeader.Location = New System.Drawing.Point(439, 55)
        Me.labTeamAPGLeader.Name = "labTeamAPGLeader"
        Me.labTeamAPGLeader.Size = New System.Drawing.Size(35, 14)
        Me.labTeamAPGLeader.TabIndex = 214
        Me.labTeamAPGLeader.Text = "82-82"
        '
        'labTeamPPGLeader
        '
        Me.labTeamPPGLeader.AutoSize = True
        Me.labTeamPPGLeader.BackColor = System.Drawing.Color.Transparent
        Me.labTeamPPGLeader.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamPPGLeader.ForeColor = System.Drawing.Color.White
        Me.labTeamPPGLeader.Location = New System.Drawing.Point(439, 40)
        Me.labTeamPPGLeader.Name = "labTeamPPGLeader"
        Me.labTeamPPGLeader.Size = New System.Drawing.Size(35, 14)
        Me.labTeamPPGLeader.TabIndex = 213
        Me.labTeamPPGLeader.Text = "82-82"
        '
        'picInfo
        '
        Me.picInfo.BackColor = System.Drawing.Color.Transparent
        Me.picInfo.Image = CType(resources.GetObject("picInfo.Image"), System.Drawing.Image)
        Me.picInfo.Location = New System.Drawing.Point(127, 35)
        Me.picInfo.Name = "picInfo"
        Me.picInfo.Size = New System.Drawing.Size(75, 95)
        Me.picInfo.TabIndex = 219
        Me.picInfo.TabStop = False
        '
        'picLeaders
        '
        Me.picLeaders.BackColor = System.Drawing.Color.Transparent
        Me.picLeaders.Image = CType(resources.GetObject("picLeaders.Image"), System.Drawing.Image)
        Me.picLeaders.Location = New System.Drawing.Point(291, 35)
        Me.picLeaders.Name = "picLeaders"
        Me.picLeaders.Size = New System.Drawing.Size(145, 95)
        Me.picLeaders.TabIndex = 220
        Me.picLeaders.TabStop = False
        '
        'picTeam
        '
        Me.picTeam.BackColor = System.Drawing.Color.Transparent
        Me.picTeam.Image = CType(resources.GetObject("picTeam.Image"), System.Drawing.Image)
        Me.picTeam.Location = New System.Drawing.Point(591, 35)
        Me.picTeam.Name = "picTeam"
        Me.picTeam.Size = New System.Drawing.Size(145, 95)
        Me.picTeam.TabIndex = 221
        Me.picTeam.TabStop = False
        '
        'picOpponent
        '
        Me.picOpponent.BackColor = System.Drawing.Color.Transparent
        Me.picOpponent.Image = CType(resources.GetObject("picOpponent.Image"), System.Drawing.Image)
        Me.picOpponent.Location = New System.Drawing.Point(806, 35)
        Me.picOpponent.Name = "picOpponent"
        Me.picOpponent.Size = New System.Drawing.Size(145, 95)
        Me.picOpponent.TabIndex = 222
        Me.picOpponent.TabStop = False
        '
        'frmWidgetBottom
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 130)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.picOpponent)
        Me.Controls.Add(Me.picTeam)
        Me.Controls.Add(Me.picLeaders)
        Me.Controls.Add(Me.labTeamTOPGLeader)
        Me.Controls.Add(Me.labTeamSPGLeader)
        Me.Controls.Add(Me.labTeamBPGLeader)
        Me.Controls.Add(Me.labTeamRPGLeader)
        Me.Controls.Add(Me.labTeamAPGLeader)
        Me.Controls.Add(Me.labTeamPPGLeader)
        Me.Controls.Add(Me.labRPI)
        Me.Controls.Add(Me.labRank)
        Me.Controls.Add(Me.labHomeRecord)
        Me.Controls.Add(Me.labWinPct)
        Me.Controls.Add(Me.labRecord)
        Me.Controls.Add(Me.labAwayRecord)
        Me.Controls.Add(Me.picInfo)
        Me.Controls.Add(Me.labOppBPG)
        Me.Controls.Add(Me.labOppSPG)
        Me.Controls.Add(Me.labOppTOPG)
        Me.Controls.Add(Me.labOppRPG)
        Me.Controls.Add(Me.labOppAPG)
        Me.Controls.Add(Me.labOppPPG)
        Me.Controls.Add(Me.labTeamTOPG)
        Me.Controls.Add(Me.labTeamSPG)
        Me.Controls.Add(Me.labTeamBPG)
        Me.Controls.Add(Me.labTeamRPG)
        Me.Controls.Add(Me.labTeamAPG)
        Me.Controls.Add(Me.labTeamPPG)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.picGradient)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmWidgetBottom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        CType(Me.picGradient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeaders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picTeam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOpponent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picGradient As System.Windows.Forms.PictureBox
    Friend WithEvents labRPI As System.Windows.Forms.Label
    Friend WithEvents labRank As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents labHomeRecord As System.Windows.Forms.Label
    Friend WithEvents labWinPct As System.Windows.Forms.Label
    Friend WithEvents labRecord As System.Windows.Forms.Label
    Friend WithEvents labAwayRecord As System.Windows.Forms.Label
    Friend WithEvents labOppBPG As System.Windows.Forms.Label
    Friend WithEvents labOppSPG As System.Windows.Forms.Label
    Friend WithEvents labOppTOPG As System.Windows.Forms.Label
    Friend WithEvents labOppRPG As System.Windows.Forms.Label
    Friend WithEvents labOppAPG As System.Windows.Forms.Label
    Friend WithEvents labOppPPG As System.Windows.Forms.Label
    Friend WithEvents labTeamTOPG As System.Windows.Forms.Label
    Friend WithEvents labTeamSPG As System.Windows.Forms.Label
    Friend WithEvents labTeamBPG As System.Windows.Forms.Label
    Friend WithEvents labTeamRPG As System.Windows.Forms.Label
    Friend WithEvents labTeamAPG As System.Windows.Forms.Label
    Friend WithEvents labTeamPPG As System.Windows.Forms.Label
    Friend WithEvents labTeamTOPGLeader As System.Windows.Forms.Label
    Friend WithEvents labTeamSPGLeader As System.Windows.Forms.Label
    Friend WithEvents labTeamBPGLeader As System.Windows.Forms.Label
    Friend WithEvents labTeamRPGLeader As System.Windows.Forms.Label
    Friend WithEvents labTeamAPGLeader As System.Windows.Forms.Label
    Friend WithEvents labTeamPPGLeader As System.Windows.Forms.Label
    Friend WithEvents picInfo As System.Windows.Forms.PictureBox
    Friend WithEvents picLeaders As System.Windows.Forms.PictureBox
    Friend WithEvents picTeam As System.Windows.Forms.PictureBox
    Friend WithEvents picOpponent As System.Windows.Forms.PictureBox

End Class
