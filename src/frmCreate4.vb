<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCreate4
    Inherits LoadOnceForm

    ''' <summary>
    ''' Starts as False, the default for a Boolean field.
    ''' </summary>
    Private mReady As Boolean

    ''' <summary>
    ''' These three Short fields start at 0 and can hold only -32768 through 32767.
    ''' </summary>
    Private mTeamCount As Short
    Private mSelectedTeam As Short
    Private mSelectedCoach As Short

    ''' <summary>
    ''' VB array bounds are inclusive, so each of these three arrays holds 353 entries, indices 0
    ''' through 352.
    ''' </summary>
    Private mTeamIds(352) As Integer
    ''' <summary>
    ''' Declared with the same bounds as mTeamIds, so any index that is valid for mTeamIds is valid
    ''' here too.
    ''' </summary>
    Private mTeamPrestige(352) As Short
    Private mTeamOffers(352) As Short

    ''' <summary>
    ''' Stays Nothing until an array is assigned to it, so indexing it before then throws.
    ''' </summary>
    Private mGoalLabels As Label()

    ''' <summary>
    ''' An ArrayList stores its items as Object, so each read needs a cast back to the item's type.
    ''' </summary>
    Private mJobList As New ArrayList
    ''' <summary>
    ''' Created empty, with no columns or rows.
    ''' </summary>
    Private mJobTable As New DataTable

    ''' <summary>
    ''' Every control field stays Nothing until InitializeComponent runs, so no control may be used
    ''' before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, and other managed objects
            ' must not be touched then.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposes JobGridSource as well, since InitializeComponent creates it inside this
                ' container.
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form still releases its handle if disposing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCreate4))
        Me.labSchoolName = New System.Windows.Forms.Label()
        Me.labFacilities = New System.Windows.Forms.Label()
        Me.labArena = New System.Windows.Forms.Label()
        Me.cmbCoaches = New System.Windows.Forms.ComboBox()
        Me.imgCoach = New System.Windows.Forms.PictureBox()
        Me.labLocation = New System.Windows.Forms.Label()
        Me.labTeamName = New System.Windows.Forms.Label()
        Me.labSchoolAcademics = New System.Windows.Forms.Label()
        Me.butAcceptJob = New System.Windows.Forms.Button()
        Me.labOffer = New System.Windows.Forms.Label()
        Me.labGoal4 = New System.Windows.Forms.Label()
        Me.labGoal3 = New System.Windows.Forms.Label()
        Me.labGoal2 = New System.Windows.Forms.Label()
        Me.labGoal1 = New System.Windows.Forms.Label()
        Me.labGoal0 = New System.Windows.Forms.Label()
        Me.JobGrid = New System.Windows.Forms.DataGridView()
        Me.labPrestige = New System.Windows.Forms.Label()
        Me.imgStar = New System.Windows.Forms.PictureBox()
        Me.imgSchoolLogo = New System.Windows.Forms.PictureBox()
        Me.butBack = New System.Windows.Forms.Button()
        Me.butCancel = New System.Windows.Forms.Button()
        Me.JobGridSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.butNext = New System.Windows.Forms.Button()
        Me.imgBase = New System.Windows.Forms.PictureBox()
        Me.imgInfo = New System.Windows.Forms.PictureBox()
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JobGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgSchoolLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.JobGridSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labSchoolName
        '
        Me.labSchoolName.AutoSize = True
        Me.labSchoolName.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.labSchoolName.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchoolName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchoolName.Location = New System.Drawing.Point(567, 277)
        Me.labSchoolName.Name = "labSchoolName"
        Me.labSchoolName.Size = New System.Drawing.Size(113, 22)
        Me.labSchoolName.TabIndex = 395
        Me.labSchoolName.Text = "Teamname"
        Me.labSchoolName.UseMnemonic = False
        '
        'labFacilities
        '
        Me.labFacilities.AutoSize = True
        Me.labFacilities.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.labFacilities.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labFacilities.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labFacilities.Location = New System.Drawing.Point(423, 448)
        Me.labFacilities.Name = "labFacilities"
        Me.labFacilities.Size = New System.Drawing.Size(80, 16)
        Me.labFacilities.TabIndex = 393
        Me.labFacilities.Text = "Teamname"
        '
        'labArena
        '
        Me.labArena.AutoSize = True
        Me.labArena.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.labArena.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labArena.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labArena.Location = New System.Drawing.Point(423, 409)
        Me.labArena.Name = "labArena"
        Me.labArena.Size = New System.Drawing.Size(80, 16)
        Me.labArena.TabIndex = 392
        Me.labArena.Text = "Teamname"
        '
        'cmbCoaches
        '
        Me.cmbCoaches.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCoaches.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCoaches.FormattingEnabled = True
        Me.cmbCoaches.Location = New System.Drawing.Point(756, 59)
        Me.cmbCoaches.Name = "cmbCoaches"
        Me.cmbCoaches.Size = New System.Drawing.Size(213, 22)
        Me.cmbCoaches.TabIndex = 367
        '
        'imgCoach
        '
        Me.imgCoach.BackColor = System.Drawing.Color.Transparent
        Me.imgCoach.Location = New System.Drawing.Point(294, 130)
        Me.imgCoach.Name = "imgCoach"
        Me.imgCoach.Size = New System.Drawing.Size(65, 90)
        Me.imgCoach.TabIndex = 366
        Me.imgCoach.TabStop = False
        '
        'labLocation
        '
        Me.labLocation.AutoSize = True
        Me.labLocation.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.labLocation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLocation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labLocation.Location = New System.Drawing.Point(423, 368)
        Me.labLocation.Name = "labLocation"
        Me.labLocation.Size = New System.Drawing.Size(80, 16)
        Me.labLocation.TabIndex = 391
        Me.labLocation.Text = "Teamname"
        '
        'labTeamName
        '
        Me.labTeamName.AutoSize = True
        Me.labTeamName.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.labTeamName.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTeamName.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labTeamName.Location = New System.Drawing.Point(423, 328)
        Me.labTeamName.Name = "labTeamName"
        Me.labTeamName.Size = New System.Drawing.Size(80, 16)
        Me.labTeamName.TabIndex = 390
        Me.labTeamName.Text = "Teamname"
        '
        'labSchoolAcademics
        '
        Me.labSchoolAcademics.AutoSize = True
        Me.labSchoolAcademics.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.labSchoolAcademics.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labSchoolAcademics.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labSchoolAcademics.Location = New System.Drawing.Point(423, 490)
        Me.labSchoolAcademics.Name = "labSchoolAcademics"
        Me.labSchoolAcademics.Size = New System.Drawing.Size(80, 16)
        Me.labSchoolAcademics.TabIndex = 394
        Me.labSchoolAcademics.Text = "Teamname"
        '
        'butAcceptJob
        '
        Me.butAcceptJob.FlatAppearance.BorderSize = 0
        Me.butAcceptJob.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.butAcceptJob.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold)
        Me.butAcceptJob.Location = New System.Drawing.Point(891, 492)
        Me.butAcceptJob.Name = "butAcceptJob"
        Me.butAcceptJob.Size = New System.Drawing.Size(105, 22)
        Me.butAcceptJob.TabIndex = 389
        Me.butAcceptJob.Text = "Accept Job"
        Me.butAcceptJob.UseVisualStyleBackColor = True
        '
        'labOffer
        '
        Me.labOffer.AutoSize = True
        Me.labOffer.BackColor = System.Drawing.Color.FromArgb(CType(CType(129, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.labOffer.Font = New System.Drawing.Font("Arial", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labOffer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labOffer.Location = New System.Drawing.Point(613, 486)
        Me.labOffer.Name = "labOffer"
        Me.labOffer.Size = New System.Drawing.Size(250, 34)
        Me.labOffer.TabIndex = 388
        Me.labOffer.Text = "$0,000,000 / 5 yrs"
        '
        'labGoal4
        '
        Me.labGoal4.AutoSize = True
        Me.labGoal4.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.labGoal4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoal4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGoal4.Location = New System.Drawing.Point(616, 415)
        Me.labGoal4.Name = "labGoal4"
        Me.labGoal4.Size = New System.Drawing.Size(53, 16)
        Me.labGoal4.TabIndex = 387
        Me.labGoal4.Text = "1. Goal"
        '
        'labGoal3
        '
        Me.labGoal3.AutoSize = True
        Me.labGoal3.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.labGoal3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoal3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGoal3.Location = New System.Drawing.Point(616, 395)
        Me.labGoal3.Name = "labGoal3"
        Me.labGoal3.Size = New System.Drawing.Size(53, 16)
        Me.labGoal3.TabIndex = 386
        Me.labGoal3.Text = "1. Goal"
        '
        'labGoal2
        '
        Me.labGoal2.AutoSize = True
        Me.labGoal2.BackColor = System.Drawing.Color.FromArgb(CType(CType(125, Byte), Integer), CType(CType(140, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.labGoal2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoal2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGoal2.Location = New System.Drawing.Point(616, 375)
        Me.labGoal2.Name = "labGoal2"
        Me.labGoal2.Size = New System.Drawing.Size(53, 16)
        Me.labGoal2.TabIndex = 385
        Me.labGoal2.Text = "1. Goal"
        '
        'labGoal1
        '
        Me.labGoal1.AutoSize = True
        Me.labGoal1.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.labGoal1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoal1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGoal1.Location = New System.Drawing.Point(616, 355)
        Me.labGoal1.Name = "labGoal1"
        Me.labGoal1.Size = New System.Drawing.Size(53, 16)
        Me.labGoal1.TabIndex = 384
        Me.labGoal1.Text = "1. Goal"
        '
        'labGoal0
        '
        Me.labGoal0.AutoSize = True
        Me.labGoal0.BackColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.labGoal0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labGoal0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.labGoal0.Location = New System.Drawing.Point(616, 335)
        Me.labGoal0.Name = "labGoal0"
        Me.labGoal0.Size = New System.Drawing.Size(53, 16)
        Me.labGoal0.TabIndex = 383
        Me.labGoal0.Text = "1. Goal"
        '
        'JobGrid
        '
        Me.JobGrid.AllowUserToAddRows = False
        Me.JobGrid.AllowUserToDeleteRows = False
        Me.JobGrid.AllowUserToResizeColumns = False
        Me.JobGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer), CType(CType(71, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.JobGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.JobGrid.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(29, Byte), Integer), CType(CType(27, Byte), Integer))
        Me.JobGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.JobGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.JobGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JobGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.JobGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JobGrid.DefaultCellStyle = DataGridViewCellStyle4
        Me.JobGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.JobGrid.EnableHeadersVisualStyles = False
        Me.JobGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(89, Byte), Integer))
        Me.JobGrid.Location = New System.Drawing.Point(524, 84)
        Me.JobGrid.MultiSelect = False
        Me.JobGrid.Name = "JobGrid"
        Me.JobGrid.ReadOnly = True
        Me.JobGrid.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.JobGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.JobGrid.RowHeadersVisible = False
        Me.JobGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.JobGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.JobGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.JobGrid.Size = New System.Drawing.Size(483, 176)
        Me.JobGrid.TabIndex = 382
        Me.JobGrid.Visible = False
        '
        'labPrestige
        '
        Me.labPrestige.AutoSize = True
        Me.labPrestige.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.labPrestige.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labPrestige.ForeColor = System.Drawing.Color.White
        Me.labPrestige.Location = New System.Drawing.Point(963, 280)
        Me.labPrestige.Name = "labPrestige"
        Me.labPrestige.Size = New System.Drawing.Size(29, 16)
        Me.labPrestige.TabIndex = 398
        Me.labPrestige.Text = "100"
        '
        'imgStar
        '
        Me.imgStar.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(152, Byte), Integer))
        Me.imgStar.Image = CType(resources.GetObject("imgStar.Image"), System.Drawing.Image)
        Me.imgStar.Location = New System.Drawing.Point(886, 283)
        Me.imgStar.Name = "imgStar"
        Me.imgStar.Size = New System.Drawing.Size(69, 13)
        Me.imgStar.TabIndex = 397
        Me.imgStar.TabStop = False
        '
        'imgSchoolLogo
        '
        Me.imgSchoolLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(142, Byte), Integer))
        Me.imgSchoolLogo.Location = New System.Drawing.Point(393, 95)
        Me.imgSchoolLogo.Name = "imgSchoolLogo"
        Me.imgSchoolLogo.Size = New System.Drawing.Size(125, 125)
        Me.imgSchoolLogo.TabIndex = 396
        Me.imgSchoolLogo.TabStop = False
        '
        'butBack
        '
        Me.butBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butBack.Enabled = False
        Me.butBack.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butBack.FlatAppearance.BorderSize = 0
        Me.butBack.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butBack.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butBack.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBack.ForeColor = System.Drawing.Color.White
        Me.butBack.Location = New System.Drawing.Point(886, 559)
        Me.butBack.Name = "butBack"
        Me.butBack.Size = New System.Drawing.Size(41, 24)
        Me.butBack.TabIndex = 433
        Me.butBack.Text = "Back"
        Me.butBack.UseVisualStyleBackColor = False
        '
        'butCancel
        '
        Me.butCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butCancel.FlatAppearance.BorderSize = 0
        Me.butCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butCancel.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butCancel.ForeColor = System.Drawing.Color.Red
        Me.butCancel.Location = New System.Drawing.Point(835, 559)
        Me.butCancel.Name = "butCancel"
        Me.butCancel.Size = New System.Drawing.Size(48, 24)
        Me.butCancel.TabIndex = 434
        Me.butCancel.Text = "Cancel"
        Me.butCancel.UseVisualStyleBackColor = False
        '
        'butNext
        '
        Me.butNext.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer), CType(CType(49, Byte), Integer))
        Me.butNext.Enabled = False
        Me.butNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.butNext.FlatAppearance.BorderSize = 0
        Me.butNext.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(152, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.butNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.butNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.butNext.Font = New System.Drawing.Font("Arial", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butNext.ForeColor = System.Drawing.Color.White
        Me.butNext.Location = New System.Drawing.Point(930, 559)
        Me.butNext.Name = "butNext"
        Me.butNext.Size = New System.Drawing.Size(43, 24)
        Me.butNext.TabIndex = 435
        Me.butNext.Text = "Finish"
        Me.butNext.UseVisualStyleBackColor = False
        '
        'imgBase
        '
        Me.imgBase.Image = CType(resources.GetObject("imgBase.Image"), System.Drawing.Image)
        Me.imgBase.Location = New System.Drawing.Point(209, 0)
        Me.imgBase.Name = "imgBase"
        Me.imgBase.Size = New System.Drawing.Size(805, 591)
        Me.imgBase.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgBase.TabIndex = 440
        Me.imgBase.TabStop = False
        '
        'imgInfo
        '
        Me.imgInfo.BackColor = System.Drawing.Color.Transparent
        Me.imgInfo.Image = CType(resources.GetObject("imgInfo.Image"), System.Drawing.Image)
        Me.imgInfo.Location = New System.Drawing.Point(130, 0)
        Me.imgInfo.Name = "imgInfo"
        Me.imgInfo.Size = New System.Drawing.Size(880, 591)
        Me.imgInfo.TabIndex = 441
        Me.imgInfo.TabStop = False
        '
        'frmCreate4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer), CType(CType(14, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 591)
        Me.Controls.Add(Me.cmbCoaches)
        Me.Controls.Add(Me.butAcceptJob)
        Me.Controls.Add(Me.labOffer)
        Me.Controls.Add(Me.JobGrid)
        Me.Controls.Add(Me.labGoal4)
        Me.Controls.Add(Me.labSchoolName)
        Me.Controls.Add(Me.labGoal3)
        Me.Controls.Add(Me.labPrestige)
        Me.Controls.Add(Me.labGoal2)
        Me.Controls.Add(Me.labGoal1)
        Me.Controls.Add(Me.imgStar)
        Me.Controls.Add(Me.labGoal0)
        Me.Controls.Add(Me.labSchoolAcademics)
        Me.Controls.Add(Me.labFacilities)
        Me.Controls.Add(Me.imgSchoolLogo)
        Me.Controls.Add(Me.labArena)
        Me.Controls.Add(Me.butBack)
        Me.Controls.Add(Me.labLocation)
        Me.Controls.Add(Me.butCancel)
        Me.Controls.Add(Me.labTeamName)
        Me.Controls.Add(Me.butNext)
        Me.Controls.Add(Me.imgCoach)
        Me.Controls.Add(Me.imgInfo)
        Me.Controls.Add(Me.imgBase)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Location = New System.Drawing.Point(-1000, -1000)
        Me.Name = "frmCreate4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.imgCoach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JobGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgSchoolLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.JobGridSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' UseMnemonic is off for this label, so an ampersand in a name is shown as is rather than
    ''' underlining the next letter.
    ''' </summary>
    Friend WithEvents labSchoolName As System.Windows.Forms.Label
    Friend WithEvents labFacilities As System.Windows.Forms.Label
    Friend WithEvents labArena As System.Windows.Forms.Label
    ''' <summary>
    ''' The DropDownList style lets the user pick only listed entries, not type text.
    ''' </summary>
    Friend WithEvents cmbCoaches As System.Windows.Forms.ComboBox
    Friend WithEvents imgCoach As System.Windows.Forms.PictureBox
    Friend WithEvents labLocation As System.Windows.Forms.Label
    Friend WithEvents labTeamName As System.Windows.Forms.Label
    Friend WithEvents labSchoolAcademics As System.Windows.Forms.Label
    Friend WithEvents butAcceptJob As System.Windows.Forms.Button
    Friend WithEvents labOffer As System.Windows.Forms.Label
    Friend WithEvents labGoal4 As System.Windows.Forms.Label
    Friend WithEvents labGoal3 As System.Windows.Forms.Label
    Friend WithEvents labGoal2 As System.Windows.Forms.Label
    Friend WithEvents labGoal1 As System.Windows.Forms.Label
    Friend WithEvents labGoal0 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents JobGrid As System.Windows.Forms.DataGridView
    Friend WithEvents labPrestige As System.Windows.Forms.Label
    Friend WithEvents imgStar As System.Windows.Forms.PictureBox
    Friend WithEvents imgSchoolLogo As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Starts disabled, as does butNext, whose caption is Finish.
    ''' </summary>
    Friend WithEvents butBack As System.Windows.Forms.Button
    Friend WithEvents butCancel As System.Windows.Forms.Button
    Friend WithEvents JobGridSource As System.Windows.Forms.BindingSource
    Friend WithEvents butNext As System.Windows.Forms.Button
    ''' <summary>
    ''' imgBase and imgInfo are added to Controls last, so they sit behind every other control, with
    ''' imgBase at the very back.
    ''' </summary>
    Friend WithEvents imgBase As System.Windows.Forms.PictureBox
    Friend WithEvents imgInfo As System.Windows.Forms.PictureBox
End Class
