<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCoachCard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCoachCard))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtCID = New System.Windows.Forms.TextBox()
        Me.butClose = New System.Windows.Forms.Button()
        Me.labNatPOY = New System.Windows.Forms.Label()
        Me.labAllAmericanPlayers = New System.Windows.Forms.Label()
        Me.labDrafted = New System.Windows.Forms.Label()
        Me.labAllConfPlayers = New System.Windows.Forms.Label()
        Me.labSecondTourn = New System.Windows.Forms.Label()
        Me.labNatCOY = New System.Windows.Forms.Label()
        Me.labConfCOY = New System.Windows.Forms.Label()
        Me.labTwentyWin = New System.Windows.Forms.Label()
        Me.labMainTourn = New System.Windows.Forms.Label()
        Me.labFinalFour = New System.Windows.Forms.Label()
        Me.labSweetSixteen = New System.Windows.Forms.Label()
        Me.labSecondTournRec = New System.Windows.Forms.Label()
        Me.labMainTournRec = New System.Windows.Forms.Label()
        Me.labConferenceTitles = New System.Windows.Forms.Label()
        Me.labRecord = New System.Windows.Forms.Label()
        Me.HistoryGrid = New System.Windows.Forms.DataGridView()
        Me.labConfTitles = New System.Windows.Forms.Label()
        Me.labNatTitles = New System.Windows.Forms.Label()
        Me.labEarnings = New System.Windows.Forms.Label()
        Me.labWinPct = New System.Windows.Forms.Label()
        Me.labLosses = New System.Windows.Forms.Label()
        Me.labWins = New System.Windows.Forms.Label()
        Me.labIntegrity = New System.Windows.Forms.Label()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.labDiscipline = New System.Windows.Forms.Label()
        Me.labAmbition = New System.Windows.Forms.Label()
        Me.labAcademics = New System.Windows.Forms.Label()
        Me.labYearsLeft = New System.Windows.Forms.Label()
        Me.labContract = New System.Windows.Forms.Label()
        Me.labExp = New System.Windows.Forms.Label()
        Me.labAge = New System.Windows.Forms.Label()
        Me.labCoachName = New System.Windows.Forms.Label()
        Me.labCurrentRating6 = New System.Windows.Forms.Label()
        Me.labCurrentRating5 = New System.Windows.Forms.Label()
        Me.HistoryGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.labPosition = New System.Windows.Forms.Label()
        Me.labCurrentRating7 = New System.Windows.Forms.Label()
        Me.labCurrentRating4 = New System.Windows.Forms.Label()
        Me.imgCurrentRating7 = New System.Windows.Forms.PictureBox()
        Me.imgCurrentRating6 = New System.Windows.Forms.PictureBox()
        Me.imgCurrentRating5 = New System.Windows.Forms.PictureBox()
        Me.imgCurrentRating4 = New System.Windows.Forms.PictureBox()
        Me.labCurrentRating3 = New System.Windows.Forms.Label()
        Me.labCurrentRating2 = New System.Windows.Forms.Label()
        Me.labCurrentRating1 = New System.Windows.Forms.Label()
        Me.labCurrentRating0 = New System.Windows.Forms.Label()
        Me.imgCurrentRating3 = New System.Windows.Forms.PictureBox()
        Me.imgCurrentRating2 = New System.Windows.Forms.PictureBox()
        Me.imgCurrentRating1 = New System.Windows.Forms.PictureBox()
        Me.imgCurrentRating0 = New System.Windows.Forms.PictureBox()
        Me.imgHeaderT = New System.Windows.Forms.PictureBox()
        Me.labTemper = New System.Windows.Forms.Label()
        Me.imgHeaderL = New System.Windows.Forms.PictureBox()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.labThirdTourn = New System.Windows.Forms.Label()
        Me.labThirdTournRecord = New System.Windows.Forms.Label()
        Me.butNext = New System.Windows.Forms.Button()
        Me.butPrev = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HistoryGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCurrentRating0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeaderT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgHeaderL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCID
        '
        Me.txtCID.Location = New System.Drawing.Point(11, 13)
        Me.txtCID.Name = "txtCID"
        Me.txtCID.Size = New System.Drawing.Size(18, 20)
        Me.txtCID.TabIndex = 547
        Me.txtCID.Visible = False
        '
        'butClose
        '
        Me.butClose.BackColor = System.Drawing.Color.Transparent
        Me.butClose.BackgroundImage = CType(resources.GetObject("butClose.BackgroundImage"), System.Drawing.Image)
        Me.butClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.butClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butClose.FlatAppearance.BorderSize = 0
        Me.butClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClose.ForeColor = System.Drawing.Color.White
        Me.butClose.Location = New System.Drawing.Point(333, 13)
        Me.butClose.Name = "butClose"
        Me.butClose.Size = New System.Drawing.Size(20, 20)
        Me.butClose.TabIndex = 544
        Me.butClose.UseVisualStyleBackColor = False
        '
        'labNatPOY
        '
        Me.labNatPOY.AutoSize = True
        Me.labNatPOY.BackColor = System.Drawing.Color.Transparent
        Me.labNatPOY.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNatPOY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labNatPOY.Location = New System.Drawing.Point(890, 513)
        Me.labNatPOY.Name = "labNatPOY"
        Me.labNatPOY.Size = New System.Drawing.Size(16, 18)
        Me.labNatPOY.TabIndex = 543
        Me.labNatPOY.Text = "0"
        '
        'labAllAmericanPlayers
        '
        Me.labAllAmericanPlayers.AutoSize = True
        Me.labAllAmericanPlayers.BackColor = System.Drawing.Color.Transparent
        Me.labAllAmericanPlayers.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAllAmericanPlayers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAllAmericanPlayers.Location = New System.Drawing.Point(890, 492)
        Me.labAllAmericanPlayers.Name = "labAllAmericanPlayers"
        Me.labAllAmericanPlayers.Size = New System.Drawing.Size(16, 18)
        Me.labAllAmericanPlayers.TabIndex = 542
        Me.labAllAmericanPlayers.Text = "0"
        '
        'labDrafted
        '
        Me.labDrafted.AutoSize = True
        Me.labDrafted.BackColor = System.Drawing.Color.Transparent
        Me.labDrafted.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDrafted.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labDrafted.Location = New System.Drawing.Point(890, 534)
        Me.labDrafted.Name = "labDrafted"
        Me.labDrafted.Size = New System.Drawing.Size(16, 18)
        Me.labDrafted.TabIndex = 541
        Me.labDrafted.Text = "0"
        '
        'labAllConfPlayers
        '
        Me.labAllConfPlayers.AutoSize = True
        Me.labAllConfPlayers.BackColor = System.Drawing.Color.Transparent
        Me.labAllConfPlayers.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAllConfPlayers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labAllConfPlayers.Location = New System.Drawing.Point(890, 470)
        Me.labAllConfPlayers.Name = "labAllConfPlayers"
        Me.labAllConfPlayers.Size = New System.Drawing.Size(16, 18)
        Me.labAllConfPlayers.TabIndex = 540
        Me.labAllConfPlayers.Text = "0"
        '
        'labSecondTourn
        '
        Me.labSecondTourn.AutoSize = True
        Me.labSecondTourn.BackColor = System.Drawing.Color.Transparent
        Me.labSecondTourn.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSecondTourn.ForeColor = System.Drawing.Color.White
        Me.labSecondTourn.Location = New System.Drawing.Point(767, 311)
        Me.labSecondTourn.Name = "labSecondTourn"
        Me.labSecondTourn.Size = New System.Drawing.Size(51, 18)
        Me.labSecondTourn.TabIndex = 539
        Me.labSecondTourn.Text = "WSBA"
        '
        'labNatCOY
        '
        Me.labNatCOY.AutoSize = True
        Me.labNatCOY.BackColor = System.Drawing.Color.Transparent
        Me.labNatCOY.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNatCOY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labNatCOY.Location = New System.Drawing.Point(890, 449)
        Me.labNatCOY.Name = "labNatCOY"
        Me.labNatCOY.Size = New System.Drawing.Size(16, 18)
        Me.labNatCOY.TabIndex = 538
        Me.labNatCOY.Text = "0"
        '
        'labConfCOY
        '
        Me.labConfCOY.AutoSize = True
        Me.labConfCOY.BackColor = System.Drawing.Color.Transparent
        Me.labConfCOY.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfCOY.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConfCOY.Location = New System.Drawing.Point(890, 427)
        Me.labConfCOY.Name = "labConfCOY"
        Me.labConfCOY.Size = New System.Drawing.Size(16, 18)
        Me.labConfCOY.TabIndex = 537
        Me.labConfCOY.Text = "0"
        '
        'labTwentyWin
        '
        Me.labTwentyWin.AutoSize = True
        Me.labTwentyWin.BackColor = System.Drawing.Color.Transparent
        Me.labTwentyWin.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTwentyWin.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTwentyWin.Location = New System.Drawing.Point(839, 405)
        Me.labTwentyWin.Name = "labTwentyWin"
        Me.labTwentyWin.Size = New System.Drawing.Size(16, 18)
        Me.labTwentyWin.TabIndex = 536
        Me.labTwentyWin.Text = "0"
        '
        'labMainTourn
        '
        Me.labMainTourn.AutoSize = True
        Me.labMainTourn.BackColor = System.Drawing.Color.Transparent
        Me.labMainTourn.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMainTourn.ForeColor = System.Drawing.Color.White
        Me.labMainTourn.Location = New System.Drawing.Point(767, 291)
        Me.labMainTourn.Name = "labMainTourn"
        Me.labMainTourn.Size = New System.Drawing.Size(51, 18)
        Me.labMainTourn.TabIndex = 535
        Me.labMainTourn.Text = "WSBA"
        '
        'labFinalFour
        '
        Me.labFinalFour.AutoSize = True
        Me.labFinalFour.BackColor = System.Drawing.Color.Transparent
        Me.labFinalFour.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFinalFour.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFinalFour.Location = New System.Drawing.Point(839, 384)
        Me.labFinalFour.Name = "labFinalFour"
        Me.labFinalFour.Size = New System.Drawing.Size(16, 18)
        Me.labFinalFour.TabIndex = 534
        Me.labFinalFour.Text = "0"
        '
        'labSweetSixteen
        '
        Me.labSweetSixteen.AutoSize = True
        Me.labSweetSixteen.BackColor = System.Drawing.Color.Transparent
        Me.labSweetSixteen.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSweetSixteen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSweetSixteen.Location = New System.Drawing.Point(839, 361)
        Me.labSweetSixteen.Name = "labSweetSixteen"
        Me.labSweetSixteen.Size = New System.Drawing.Size(16, 18)
        Me.labSweetSixteen.TabIndex = 533
        Me.labSweetSixteen.Text = "0"
        '
        'labSecondTournRec
        '
        Me.labSecondTournRec.AutoSize = True
        Me.labSecondTournRec.BackColor = System.Drawing.Color.Transparent
        Me.labSecondTournRec.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSecondTournRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSecondTournRec.Location = New System.Drawing.Point(839, 312)
        Me.labSecondTournRec.Name = "labSecondTournRec"
        Me.labSecondTournRec.Size = New System.Drawing.Size(16, 18)
        Me.labSecondTournRec.TabIndex = 532
        Me.labSecondTournRec.Text = "0"
        '
        'labMainTournRec
        '
        Me.labMainTournRec.AutoSize = True
        Me.labMainTournRec.BackColor = System.Drawing.Color.Transparent
        Me.labMainTournRec.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labMainTournRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labMainTournRec.Location = New System.Drawing.Point(839, 291)
        Me.labMainTournRec.Name = "labMainTournRec"
        Me.labMainTournRec.Size = New System.Drawing.Size(16, 18)
        Me.labMainTournRec.TabIndex = 531
        Me.labMainTournRec.Text = "0"
        '
        'labConferenceTitles
        '
        Me.labConferenceTitles.AutoSize = True
        Me.labConferenceTitles.BackColor = System.Drawing.Color.Transparent
        Me.labConferenceTitles.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConferenceTitles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConferenceTitles.Location = New System.Drawing.Point(839, 248)
        Me.labConferenceTitles.Name = "labConferenceTitles"
        Me.labConferenceTitles.Size = New System.Drawing.Size(16, 18)
        Me.labConferenceTitles.TabIndex = 530
        Me.labConferenceTitles.Text = "0"
        '
        'labRecord
        '
        Me.labRecord.AutoSize = True
        Me.labRecord.BackColor = System.Drawing.Color.Transparent
        Me.labRecord.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labRecord.Location = New System.Drawing.Point(839, 223)
        Me.labRecord.Name = "labRecord"
        Me.labRecord.Size = New System.Drawing.Size(16, 18)
        Me.labRecord.TabIndex = 529
        Me.labRecord.Text = "0"
        '
        'HistoryGrid
        '
        Me.HistoryGrid.AllowUserToAddRows = False
        Me.HistoryGrid.AllowUserToDeleteRows = False
        Me.HistoryGrid.AllowUserToResizeColumns = False
        Me.HistoryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HistoryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.HistoryGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.HistoryGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.HistoryGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.HistoryGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HistoryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.HistoryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.HistoryGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.HistoryGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.HistoryGrid.EnableHeadersVisualStyles = False
        Me.HistoryGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.HistoryGrid.Location = New System.Drawing.Point(27, 375)
        Me.HistoryGrid.MultiSelect = False
        Me.HistoryGrid.Name = "HistoryGrid"
        Me.HistoryGrid.ReadOnly = True
        Me.HistoryGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.HistoryGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.HistoryGrid.RowHeadersVisible = False
        Me.HistoryGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.HistoryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HistoryGrid.Size = New System.Drawing.Size(625, 175)
        Me.HistoryGrid.TabIndex = 528
        '
        'labConfTitles
        '
        Me.labConfTitles.BackColor = System.Drawing.Color.Transparent
        Me.labConfTitles.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labConfTitles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labConfTitles.Location = New System.Drawing.Point(951, 136)
        Me.labConfTitles.Name = "labConfTitles"
        Me.labConfTitles.Size = New System.Drawing.Size(59, 24)
        Me.labConfTitles.TabIndex = 525
        Me.labConfTitles.Text = "25.0"
        Me.labConfTitles.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labNatTitles
        '
        Me.labNatTitles.BackColor = System.Drawing.Color.Transparent
        Me.labNatTitles.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labNatTitles.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labNatTitles.Location = New System.Drawing.Point(876, 136)
        Me.labNatTitles.Name = "labNatTitles"
        Me.labNatTitles.Size = New System.Drawing.Size(59, 24)
        Me.labNatTitles.TabIndex = 524
        Me.labNatTitles.Text = "25.0"
        Me.labNatTitles.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labEarnings
        '
        Me.labEarnings.AutoSize = True
        Me.labEarnings.BackColor = System.Drawing.Color.Transparent
        Me.labEarnings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labEarnings.ForeColor = System.Drawing.Color.White
        Me.labEarnings.Location = New System.Drawing.Point(229, 173)
        Me.labEarnings.Name = "labEarnings"
        Me.labEarnings.Size = New System.Drawing.Size(67, 14)
        Me.labEarnings.TabIndex = 526
        Me.labEarnings.Text = "$10,000,000"
        '
        'labWinPct
        '
        Me.labWinPct.BackColor = System.Drawing.Color.Transparent
        Me.labWinPct.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWinPct.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labWinPct.Location = New System.Drawing.Point(803, 136)
        Me.labWinPct.Name = "labWinPct"
        Me.labWinPct.Size = New System.Drawing.Size(59, 24)
        Me.labWinPct.TabIndex = 527
        Me.labWinPct.Text = "25.0"
        Me.labWinPct.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labLosses
        '
        Me.labLosses.BackColor = System.Drawing.Color.Transparent
        Me.labLosses.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLosses.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLosses.Location = New System.Drawing.Point(729, 136)
        Me.labLosses.Name = "labLosses"
        Me.labLosses.Size = New System.Drawing.Size(59, 24)
        Me.labLosses.TabIndex = 523
        Me.labLosses.Text = "25.0"
        Me.labLosses.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labWins
        '
        Me.labWins.BackColor = System.Drawing.Color.Transparent
        Me.labWins.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labWins.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labWins.Location = New System.Drawing.Point(655, 136)
        Me.labWins.Name = "labWins"
        Me.labWins.Size = New System.Drawing.Size(59, 24)
        Me.labWins.TabIndex = 522
        Me.labWins.Text = "1000"
        Me.labWins.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'labIntegrity
        '
        Me.labIntegrity.AutoSize = True
        Me.labIntegrity.BackColor = System.Drawing.Color.Transparent
        Me.labIntegrity.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labIntegrity.ForeColor = System.Drawing.Color.White
        Me.labIntegrity.Location = New System.Drawing.Point(426, 173)
        Me.labIntegrity.Name = "labIntegrity"
        Me.labIntegrity.Size = New System.Drawing.Size(53, 14)
        Me.labIntegrity.TabIndex = 521
        Me.labIntegrity.Text = "Average"
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Location = New System.Drawing.Point(534, 92)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(95, 95)
        Me.imgLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgLogo.TabIndex = 520
        Me.imgLogo.TabStop = False
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(27, 81)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 519
        Me.imgCoach.TabStop = False
        '
        'labDiscipline
        '
        Me.labDiscipline.AutoSize = True
        Me.labDiscipline.BackColor = System.Drawing.Color.Transparent
        Me.labDiscipline.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDiscipline.ForeColor = System.Drawing.Color.White
        Me.labDiscipline.Location = New System.Drawing.Point(426, 135)
        Me.labDiscipline.Name = "labDiscipline"
        Me.labDiscipline.Size = New System.Drawing.Size(53, 14)
        Me.labDiscipline.TabIndex = 518
        Me.labDiscipline.Text = "Average"
        '
        'labAmbition
        '
        Me.labAmbition.AutoSize = True
        Me.labAmbition.BackColor = System.Drawing.Color.Transparent
        Me.labAmbition.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAmbition.ForeColor = System.Drawing.Color.White
        Me.labAmbition.Location = New System.Drawing.Point(426, 98)
        Me.labAmbition.Name = "labAmbition"
        Me.labAmbition.Size = New System.Drawing.Size(53, 14)
        Me.labAmbition.TabIndex = 517
        Me.labAmbition.Text = "Average"
        '
        'labAcademics
        '
        Me.labAcademics.AutoSize = True
        Me.labAcademics.BackColor = System.Drawing.Color.Transparent
        Me.labAcademics.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAcademics.ForeColor = System.Drawing.Color.White
        Me.labAcademics.Location = New System.Drawing.Point(426, 116)
        Me.labAcademics.Name = "labAcademics"
        Me.labAcademics.Size = New System.Drawing.Size(53, 14)
        Me.labAcademics.TabIndex = 516
        Me.labAcademics.Text = "Average"
        '
        'labYearsLeft
        '
        Me.labYearsLeft.AutoSize = True
        Me.labYearsLeft.BackColor = System.Drawing.Color.Transparent
        Me.labYearsLeft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labYearsLeft.ForeColor = System.Drawing.Color.White
        Me.labYearsLeft.Location = New System.Drawing.Point(229, 154)
        Me.labYearsLeft.Name = "labYearsLeft"
        Me.labYearsLeft.Size = New System.Drawing.Size(13, 14)
        Me.labYearsLeft.TabIndex = 515
        Me.labYearsLeft.Text = "2"
        '
        'labContract
        '
        Me.labContract.AutoSize = True
        Me.labContract.BackColor = System.Drawing.Color.Transparent
        Me.labContract.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labContract.ForeColor = System.Drawing.Color.White
        Me.labContract.Location = New System.Drawing.Point(229, 135)
        Me.labContract.Name = "labContract"
        Me.labContract.Size = New System.Drawing.Size(67, 14)
        Me.labContract.TabIndex = 514
        Me.labContract.Text = "$10,000,000"
        '
        'labExp
        '
        Me.labExp.AutoSize = True
        Me.labExp.BackColor = System.Drawing.Color.Transparent
        Me.labExp.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labExp.ForeColor = System.Drawing.Color.White
        Me.labExp.Location = New System.Drawing.Point(229, 116)
        Me.labExp.Name = "labExp"
        Me.labExp.Size = New System.Drawing.Size(13, 14)
        Me.labExp.TabIndex = 513
        Me.labExp.Text = "5"
        '
        'labAge
        '
        Me.labAge.AutoSize = True
        Me.labAge.BackColor = System.Drawing.Color.Transparent
        Me.labAge.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAge.ForeColor = System.Drawing.Color.White
        Me.labAge.Location = New System.Drawing.Point(229, 98)
        Me.labAge.Name = "labAge"
        Me.labAge.Size = New System.Drawing.Size(19, 14)
        Me.labAge.TabIndex = 512
        Me.labAge.Text = "35"
        '
        'labCoachName
        '
        Me.labCoachName.AutoSize = True
        Me.labCoachName.BackColor = System.Drawing.Color.Transparent
        Me.labCoachName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCoachName.ForeColor = System.Drawing.Color.White
        Me.labCoachName.Location = New System.Drawing.Point(228, 66)
        Me.labCoachName.Name = "labCoachName"
        Me.labCoachName.Size = New System.Drawing.Size(199, 22)
        Me.labCoachName.TabIndex = 510
        Me.labCoachName.Text = "Firstname Lastname"
        '
        'labCurrentRating6
        '
        Me.labCurrentRating6.AutoSize = True
        Me.labCurrentRating6.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating6.Location = New System.Drawing.Point(473, 282)
        Me.labCurrentRating6.Name = "labCurrentRating6"
        Me.labCurrentRating6.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating6.TabIndex = 507
        Me.labCurrentRating6.Text = "100"
        '
        'labCurrentRating5
        '
        Me.labCurrentRating5.AutoSize = True
        Me.labCurrentRating5.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating5.Location = New System.Drawing.Point(473, 258)
        Me.labCurrentRating5.Name = "labCurrentRating5"
        Me.labCurrentRating5.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating5.TabIndex = 506
        Me.labCurrentRating5.Text = "100"
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.Transparent
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.DarkGray
        Me.labTeamName.Location = New System.Drawing.Point(530, 66)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(205, 22)
        Me.labTeamName.TabIndex = 511
        Me.labTeamName.Text = "Cityname Teamname"
        '
        'labPosition
        '
        Me.labPosition.AutoSize = True
        Me.labPosition.BackColor = System.Drawing.Color.Transparent
        Me.labPosition.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPosition.ForeColor = System.Drawing.Color.DarkGray
        Me.labPosition.Location = New System.Drawing.Point(433, 66)
        Me.labPosition.Name = "labPosition"
        Me.labPosition.Size = New System.Drawing.Size(92, 22)
        Me.labPosition.TabIndex = 509
        Me.labPosition.Text = "3rd Asst."
        '
        'labCurrentRating7
        '
        Me.labCurrentRating7.AutoSize = True
        Me.labCurrentRating7.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating7.Location = New System.Drawing.Point(473, 307)
        Me.labCurrentRating7.Name = "labCurrentRating7"
        Me.labCurrentRating7.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating7.TabIndex = 508
        Me.labCurrentRating7.Text = "100"
        '
        'labCurrentRating4
        '
        Me.labCurrentRating4.AutoSize = True
        Me.labCurrentRating4.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating4.Location = New System.Drawing.Point(473, 233)
        Me.labCurrentRating4.Name = "labCurrentRating4"
        Me.labCurrentRating4.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating4.TabIndex = 505
        Me.labCurrentRating4.Text = "100"
        '
        'imgCurrentRating7
        '
        Me.imgCurrentRating7.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating7.BackgroundImage = CType(resources.GetObject("imgCurrentRating7.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating7.Location = New System.Drawing.Point(396, 308)
        Me.imgCurrentRating7.Name = "imgCurrentRating7"
        Me.imgCurrentRating7.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating7.TabIndex = 504
        Me.imgCurrentRating7.TabStop = False
        '
        'imgCurrentRating6
        '
        Me.imgCurrentRating6.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating6.BackgroundImage = CType(resources.GetObject("imgCurrentRating6.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating6.Location = New System.Drawing.Point(396, 284)
        Me.imgCurrentRating6.Name = "imgCurrentRating6"
        Me.imgCurrentRating6.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating6.TabIndex = 503
        Me.imgCurrentRating6.TabStop = False
        '
        'imgCurrentRating5
        '
        Me.imgCurrentRating5.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating5.BackgroundImage = CType(resources.GetObject("imgCurrentRating5.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating5.Location = New System.Drawing.Point(396, 259)
        Me.imgCurrentRating5.Name = "imgCurrentRating5"
        Me.imgCurrentRating5.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating5.TabIndex = 502
        Me.imgCurrentRating5.TabStop = False
        '
        'imgCurrentRating4
        '
        Me.imgCurrentRating4.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating4.BackgroundImage = CType(resources.GetObject("imgCurrentRating4.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating4.Location = New System.Drawing.Point(396, 235)
        Me.imgCurrentRating4.Name = "imgCurrentRating4"
        Me.imgCurrentRating4.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating4.TabIndex = 501
        Me.imgCurrentRating4.TabStop = False
        '
        'labCurrentRating3
        '
        Me.labCurrentRating3.AutoSize = True
        Me.labCurrentRating3.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating3.Location = New System.Drawing.Point(201, 307)
        Me.labCurrentRating3.Name = "labCurrentRating3"
        Me.labCurrentRating3.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating3.TabIndex = 500
        Me.labCurrentRating3.Text = "100"
        '
        'labCurrentRating2
        '
        Me.labCurrentRating2.AutoSize = True
        Me.labCurrentRating2.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating2.Location = New System.Drawing.Point(201, 282)
        Me.labCurrentRating2.Name = "labCurrentRating2"
        Me.labCurrentRating2.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating2.TabIndex = 499
        Me.labCurrentRating2.Text = "100"
        '
        'labCurrentRating1
        '
        Me.labCurrentRating1.AutoSize = True
        Me.labCurrentRating1.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating1.Location = New System.Drawing.Point(201, 258)
        Me.labCurrentRating1.Name = "labCurrentRating1"
        Me.labCurrentRating1.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating1.TabIndex = 498
        Me.labCurrentRating1.Text = "100"
        '
        'labCurrentRating0
        '
        Me.labCurrentRating0.AutoSize = True
        Me.labCurrentRating0.BackColor = System.Drawing.Color.Transparent
        Me.labCurrentRating0.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labCurrentRating0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labCurrentRating0.Location = New System.Drawing.Point(201, 233)
        Me.labCurrentRating0.Name = "labCurrentRating0"
        Me.labCurrentRating0.Size = New System.Drawing.Size(25, 14)
        Me.labCurrentRating0.TabIndex = 497
        Me.labCurrentRating0.Text = "100"
        '
        'imgCurrentRating3
        '
        Me.imgCurrentRating3.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating3.BackgroundImage = CType(resources.GetObject("imgCurrentRating3.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating3.Location = New System.Drawing.Point(124, 308)
        Me.imgCurrentRating3.Name = "imgCurrentRating3"
        Me.imgCurrentRating3.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating3.TabIndex = 496
        Me.imgCurrentRating3.TabStop = False
        '
        'imgCurrentRating2
        '
        Me.imgCurrentRating2.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating2.BackgroundImage = CType(resources.GetObject("imgCurrentRating2.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating2.Location = New System.Drawing.Point(124, 284)
        Me.imgCurrentRating2.Name = "imgCurrentRating2"
        Me.imgCurrentRating2.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating2.TabIndex = 495
        Me.imgCurrentRating2.TabStop = False
        '
        'imgCurrentRating1
        '
        Me.imgCurrentRating1.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating1.BackgroundImage = CType(resources.GetObject("imgCurrentRating1.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating1.Location = New System.Drawing.Point(124, 259)
        Me.imgCurrentRating1.Name = "imgCurrentRating1"
        Me.imgCurrentRating1.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating1.TabIndex = 494
        Me.imgCurrentRating1.TabStop = False
        '
        'imgCurrentRating0
        '
        Me.imgCurrentRating0.BackColor = System.Drawing.Color.Transparent
        Me.imgCurrentRating0.BackgroundImage = CType(resources.GetObject("imgCurrentRating0.BackgroundImage"), System.Drawing.Image)
        Me.imgCurrentRating0.Location = New System.Drawing.Point(124, 235)
        Me.imgCurrentRating0.Name = "imgCurrentRating0"
        Me.imgCurrentRating0.Size = New System.Drawing.Size(75, 7)
        Me.imgCurrentRating0.TabIndex = 493
        Me.imgCurrentRating0.TabStop = False
        '
        'imgHeaderT
        '
        Me.imgHeaderT.BackColor = System.Drawing.Color.Transparent
        Me.imgHeaderT.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeaderT.Image = CType(resources.GetObject("imgHeaderT.Image"), System.Drawing.Image)
        Me.imgHeaderT.Location = New System.Drawing.Point(0, 0)
        Me.imgHeaderT.Name = "imgHeaderT"
        Me.imgHeaderT.Size = New System.Drawing.Size(1018, 54)
        Me.imgHeaderT.TabIndex = 585
        Me.imgHeaderT.TabStop = False
        '
        'labTemper
        '
        Me.labTemper.AutoSize = True
        Me.labTemper.BackColor = System.Drawing.Color.Transparent
        Me.labTemper.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTemper.ForeColor = System.Drawing.Color.White
        Me.labTemper.Location = New System.Drawing.Point(426, 154)
        Me.labTemper.Name = "labTemper"
        Me.labTemper.Size = New System.Drawing.Size(53, 14)
        Me.labTemper.TabIndex = 586
        Me.labTemper.Text = "Average"
        '
        'imgHeaderL
        '
        Me.imgHeaderL.BackColor = System.Drawing.Color.Maroon
        Me.imgHeaderL.BackgroundImage = CType(resources.GetObject("imgHeaderL.BackgroundImage"), System.Drawing.Image)
        Me.imgHeaderL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.imgHeaderL.Image = CType(resources.GetObject("imgHeaderL.Image"), System.Drawing.Image)
        Me.imgHeaderL.Location = New System.Drawing.Point(0, 56)
        Me.imgHeaderL.Name = "imgHeaderL"
        Me.imgHeaderL.Size = New System.Drawing.Size(1018, 140)
        Me.imgHeaderL.TabIndex = 527
        Me.imgHeaderL.TabStop = False
        '
        'imgBase
        '
        Me.imgBase.BackColor = System.Drawing.Color.Transparent
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(0, 197)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(1014, 365)
        Me.imgBase.TabIndex = 587
        Me.imgBase.TabStop = False
        '
        'labThirdTourn
        '
        Me.labThirdTourn.AutoSize = True
        Me.labThirdTourn.BackColor = System.Drawing.Color.Transparent
        Me.labThirdTourn.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labThirdTourn.ForeColor = System.Drawing.Color.White
        Me.labThirdTourn.Location = New System.Drawing.Point(767, 331)
        Me.labThirdTourn.Name = "labThirdTourn"
        Me.labThirdTourn.Size = New System.Drawing.Size(51, 18)
        Me.labThirdTourn.TabIndex = 589
        Me.labThirdTourn.Text = "WSBA"
        '
        'labThirdTournRecord
        '
        Me.labThirdTournRecord.AutoSize = True
        Me.labThirdTournRecord.BackColor = System.Drawing.Color.Transparent
        Me.labThirdTournRecord.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labThirdTournRecord.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labThirdTournRecord.Location = New System.Drawing.Point(839, 332)
        Me.labThirdTournRecord.Name = "labThirdTournRecord"
        Me.labThirdTournRecord.Size = New System.Drawing.Size(16, 18)
        Me.labThirdTournRecord.TabIndex = 588
        Me.labThirdTournRecord.Text = "0"
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.Transparent
        Me.butNext.BackgroundImage = CType(resources.GetObject("butNext.BackgroundImage"), System.Drawing.Image)
        Me.butNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.White
        Me.butNext.Location = New System.Drawing.Point(297, 13)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(20, 20)
        Me.butNext.TabIndex = 590
        Me.butNext.UseVisualStyleBackColor = False
        '
        'butPrev
        '
        Me.butPrev.BackColor = System.Drawing.Color.Transparent
        Me.butPrev.BackgroundImage = CType(resources.GetObject("butPrev.BackgroundImage"), System.Drawing.Image)
        Me.butPrev.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butPrev.FlatAppearance.BorderSize = 0
        Me.butPrev.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.butPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.butPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butPrev.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butPrev.ForeColor = System.Drawing.Color.White
        Me.butPrev.Location = New System.Drawing.Point(269, 13)
        Me.butPrev.Name = "butPrev"
        Me.butPrev.Size = New System.Drawing.Size(20, 20)
        Me.butPrev.TabIndex = 591
        Me.butPrev.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(269, 13)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(20, 20)
        Me.Button1.TabIndex = 593
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Transparent
        Me.Button2.BackgroundImage = CType(resources.GetObject("Button2.BackgroundImage"), System.Drawing.Image)
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(297, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 592
        Me.Button2.UseVisualStyleBackColor = False
        '
        'frmCoachCard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.butPrev)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.labThirdTourn)
        Me.Controls.Add(Me.labThirdTournRecord)
        Me.Controls.Add(Me.imgLogo)
        Me.Controls.Add(Me.labCoachName)
        Me.Controls.Add(Me.txtCID)
        Me.Controls.Add(Me.labConfTitles)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.labPosition)
        Me.Controls.Add(Me.butClose)
        Me.Controls.Add(Me.labNatTitles)
        Me.Controls.Add(Me.labNatPOY)
        Me.Controls.Add(Me.labTemper)
        Me.Controls.Add(Me.labAllAmericanPlayers)
        Me.Controls.Add(Me.labWinPct)
        Me.Controls.Add(Me.labDrafted)
        Me.Controls.Add(Me.labEarnings)
        Me.Controls.Add(Me.labAllConfPlayers)
        Me.Controls.Add(Me.labLosses)
        Me.Controls.Add(Me.labSecondTourn)
        Me.Controls.Add(Me.labIntegrity)
        Me.Controls.Add(Me.labNatCOY)
        Me.Controls.Add(Me.labWins)
        Me.Controls.Add(Me.labConfCOY)
        Me.Controls.Add(Me.labYearsLeft)
        Me.Controls.Add(Me.labTwentyWin)
        Me.Controls.Add(Me.labDiscipline)
        Me.Controls.Add(Me.labMainTourn)
        Me.Controls.Add(Me.labContract)
        Me.Controls.Add(Me.labFinalFour)
        Me.Controls.Add(Me.labAmbition)
        Me.Controls.Add(Me.labSweetSixteen)
        Me.Controls.Add(Me.labAcademics)
        Me.Controls.Add(Me.labSecondTournRec)
        Me.Controls.Add(Me.labExp)
        Me.Controls.Add(Me.labMainTournRec)
        Me.Controls.Add(Me.labAge)
        Me.Controls.Add(Me.labConferenceTitles)
        Me.Controls.Add(Me.imgCoach)
        Me.Controls.Add(Me.labRecord)
        Me.Controls.Add(Me.imgHeaderL)
        Me.Controls.Add(Me.HistoryGrid)
        Me.Controls.Add(Me.labCurrentRating6)
        Me.Controls.Add(Me.labCurrentRating5)
        Me.Controls.Add(Me.labCurrentRating7)
        Me.Controls.Add(Me.labCurrentRating4)
        Me.Controls.Add(Me.imgCurrentRating7)
        Me.Controls.Add(Me.imgCurrentRating6)
        Me.Controls.Add(Me.imgCurrentRating5)
        Me.Controls.Add(Me.imgCurrentRating4)
        Me.Controls.Add(Me.labCurrentRating3)
        Me.Controls.Add(Me.labCurrentRating2)
        Me.Controls.Add(Me.labCurrentRating1)
        Me.Controls.Add(Me.labCurrentRating0)
        Me.Controls.Add(Me.imgCurrentRating3)
        Me.Controls.Add(Me.imgCurrentRating2)
        Me.Controls.Add(Me.imgCurrentRating1)
        Me.Controls.Add(Me.imgCurrentRating0)
        Me.Controls.Add(Me.imgHeaderT)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCoachCard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.HistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HistoryGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCurrentRating0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeaderT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgHeaderL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCID As System.Windows.Forms.TextBox
    Friend WithEvents butClose As System.Windows.Forms.Button
    Friend WithEvents labNatPOY As System.Windows.Forms.Label
    Friend WithEvents labAllAmericanPlayers As System.Windows.Forms.Label
    Friend WithEvents labDrafted As System.Windows.Forms.Label
    Friend WithEvents labAllConfPlayers As System.Windows.Forms.Label
    Friend WithEvents labSecondTourn As System.Windows.Forms.Label
    Friend WithEvents labNatCOY As System.Windows.Forms.Label
    Friend WithEvents labConfCOY As System.Windows.Forms.Label
    Friend WithEvents labTwentyWin As System.Windows.Forms.Label
    Friend WithEvents labMainTourn As System.Windows.Forms.Label
    Friend WithEvents labFinalFour As System.Windows.Forms.Label
    Friend WithEvents labSweetSixteen As System.Windows.Forms.Label
    Friend WithEvents labSecondTournRec As System.Windows.Forms.Label
    Friend WithEvents labMainTournRec As System.Windows.Forms.Label
    Friend WithEvents labConferenceTitles As System.Windows.Forms.Label
    Friend WithEvents labRecord As System.Windows.Forms.Label
    Friend WithEvents HistoryGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labConfTitles As System.Windows.Forms.Label
    Friend WithEvents labNatTitles As System.Windows.Forms.Label
    Friend WithEvents labEarnings As System.Windows.Forms.Label
    Friend WithEvents labWinPct As System.Windows.Forms.Label
    Friend WithEvents labLosses As System.Windows.Forms.Label
    Friend WithEvents labWins As System.Windows.Forms.Label
    Friend WithEvents labIntegrity As System.Windows.Forms.Label
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    Friend WithEvents labDiscipline As System.Windows.Forms.Label
    Friend WithEvents labAmbition As System.Windows.Forms.Label
    Friend WithEvents labAcademics As System.Windows.Forms.Label
    Friend WithEvents labYearsLeft As System.Windows.Forms.Label
    Friend WithEvents labContract As System.Windows.Forms.Label
    Friend WithEvents labExp As System.Windows.Forms.Label
    Friend WithEvents labAge As System.Windows.Forms.Label
    Friend WithEvents labCoachName As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating6 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating5 As System.Windows.Forms.Label
    Friend WithEvents HistoryGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents labPosition As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating7 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating4 As System.Windows.Forms.Label
    Friend WithEvents imgCurrentRating7 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrentRating6 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrentRating5 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrentRating4 As System.Windows.Forms.PictureBox
    Friend WithEvents labCurrentRating3 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating2 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating1 As System.Windows.Forms.Label
    Friend WithEvents labCurrentRating0 As System.Windows.Forms.Label
    Friend WithEvents imgCurrentRating3 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrentRating2 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrentRating1 As System.Windows.Forms.PictureBox
    Friend WithEvents imgCurrentRating0 As System.Windows.Forms.PictureBox
    Friend WithEvents imgHeaderT As System.Windows.Forms.PictureBox
    Friend WithEvents labTemper As System.Windows.Forms.Label
    Friend WithEvents imgHeaderL As System.Windows.Forms.PictureBox
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents labThirdTourn As System.Windows.Forms.Label
    Friend WithEvents labThirdTournRecord As System.Windows.Forms.Label
    Friend WithEvents butNext As System.Windows.Forms.Button
    Friend WithEvents butPrev As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
