' Shows, for the coach at CoachList.Item(League.CoachLoaded), up to five protégé rows, lets the
' user create a new protégé coach with random tactics and skill ratings, and lists the protégés of
' any mentor picked in cmbMentors, optionally adding retired coaches read from the working save
' database. Load reparents the controls, binds the rating combos and the mentor list, then calls
' PopulateMenteeList. butAddCoach_Click prepares tmpNewCoach; butSaveCoach_Click fills it, runs
' AdjustNewCoachSkills, appends it to CoachList and repopulates the rows. The fields CatchChecks,
' ModelSelect, PotentialSelect and tmpProtegeList carry state between these handlers, so the order
' Load, Add, Save matters.
Imports VB = Microsoft.VisualBasic
Imports DAO

Public Class frmLineage

    Inherits LoadOnceForm
    ''' <summary>
    ''' Gates frmLineage_Resize: it stays False until Load has finished its own SizeForm call, so
    ''' resize events raised while Load docks the form into the MDI parent do no layout work.
    ''' </summary>
    Dim ManualChange As Boolean
    ''' <summary>
    ''' Gates chkLocked_CheckChanged. It is False while Load first fills the protégé rows, so
    ''' setting the check boxes there does not write IsProtege back to the coaches. Once True, every
    ''' CheckState change made in code also runs the handler.
    ''' </summary>
    Dim CatchChecks As Boolean
    ''' <summary>
    ''' Value of the selected cmbModel entry (150 to 500), kept current by the cmbModel change
    ''' handler. AdjustNewCoachSkills takes 100 from it to get the extra points for skill slot 1.
    ''' </summary>
    Dim ModelSelect As Short
    ''' <summary>
    ''' Value of the selected cmbPotential entry. AdjustNewCoachSkills uses it as the total for
    ''' skill slot 2, minus what slot 1 already holds.
    ''' </summary>
    Dim PotentialSelect As Short
    ''' <summary>
    ''' Number of protégés of the loaded coach that still have IsProtege set. The add button stays
    ''' enabled only while this is below 5.
    ''' </summary>
    Dim CurrentProteges As Short
    ''' <summary>
    ''' Coach being built between butAddCoach_Click and butSaveCoach_Click. The save handler appends
    ''' it to CoachList and then sets this field to Nothing.
    ''' </summary>
    Dim tmpNewCoach As New clsCoach
    ''' <summary>
    ''' Count plus one at the moment Add is clicked. It becomes the new coach's CoachID and is
    ''' stored in the mentor's protégé slot, which other code here reads back as a CoachList index.
    ''' </summary>
    Dim tmpNewCoachID As Short
    ''' <summary>
    ''' CoachList indexes of the protégés shown in rows 1 to 5, with 0 for an empty row. Only
    ''' indexes 1 to 5 are ever written, so slot 0 stays 0 and a handler whose row lookup fails
    ''' changes nothing.
    ''' </summary>
    Dim tmpProtegeList(5) As Short
    ''' <summary>
    ''' Backing lists of ValueDescriptionPair for the rating combos; each combo's SelectedValue
    ''' returns the pair's Value.
    ''' </summary>
    Dim AmbitionList As New ArrayList()
    Dim AcademicsList As New ArrayList()
    Dim DisciplineList As New ArrayList()
    Dim IntegrityList As New ArrayList()
    Dim TemperList As New ArrayList()
    ''' <summary>
    ''' Model and potential entries give skill totals: five skills at a base of 20 make 100, so
    ''' "average" at 275 leaves 175 extra points to spread.
    ''' </summary>
    Dim ModelList As New ArrayList()
    Dim PotentialList As New ArrayList()
    ''' <summary>
    ''' Filled in Load from ControlArrayUtils.getControlArray and read at indexes 1 to 5, one entry
    ''' per protégé row.
    ''' </summary>
    Dim labCoachName() As Label
    Dim labAge() As Label
    Dim labJob() As Label
    Dim chkLocked() As CheckBox
    ''' <summary>
    ''' Entries of cmbMentors. Active coaches use UniqueCID as their value, while retired ones use
    ''' the CoachID column of RetiredCoaches.
    ''' </summary>
    Dim MentorList As New ArrayList()
    ''' <summary>
    ''' Rows for MentorGrid: name, job text, and a hidden third column with the coach's CoachID, or
    ''' 0 for retired coaches so a click on them opens no card.
    ''' </summary>
    Dim MentorTable As New DataTable

    ''' <summary>
    ''' Builds the control arrays, moves the controls onto the header and body boxes, and binds
    ''' every combo. It then fills the protégé rows and only afterwards arms CatchChecks and
    ''' ManualChange.
    ''' </summary>
    Private Sub frmLineage_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ManualChange = False
        CatchChecks = False
        Dim X As Short
    
        ' Each array is indexed 1 to 5 below, matching the protégé rows that PopulateMenteeList
        ' fills.
        labCoachName = ControlArrayUtils.getControlArray(Me, "labCoachName", "")
        labAge = ControlArrayUtils.getControlArray(Me, "labAge", "")
        labJob = ControlArrayUtils.getControlArray(Me, "labJob", "")
        chkLocked = ControlArrayUtils.getControlArray(Me, "chkLocked", "")

        ' All five check boxes share one handler and all five name labels share one double-click
        ' handler. Each handler finds its row by comparing the sender's Name against the array.
        For X = 1 To 5 Step 1
            AddHandler chkLocked(X).CheckedChanged, AddressOf chkLocked_CheckChanged
            AddHandler labCoachName(X).DoubleClick, AddressOf DisplayCoachRecord
        Next X

        For X = 1 To 5
            ' Location is in form client coordinates. Converting it to screen coordinates and then
            ' into imgHeader's client space keeps the label at the same spot on screen once its
            ' parent becomes imgHeader.
            labCoachName(X).Location = imgHeader.PointToClient(Me.PointToScreen(labCoachName(X).Location))
            labCoachName(X).Parent = imgHeader
            labAge(X).Location = imgHeader.PointToClient(Me.PointToScreen(labAge(X).Location))
            labAge(X).Parent = imgHeader
            labJob(X).Location = imgHeader.PointToClient(Me.PointToScreen(labJob(X).Location))
            labJob(X).Parent = imgHeader
        Next

        ' Same coordinate conversion as above, this time moving the mentor and new-coach editing
        ' controls onto picBodyBox.
        cmbMentors.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbMentors.Location))
        cmbMentors.Parent = picBodyBox
        chkShowRetired.Location = picBodyBox.PointToClient(Me.PointToScreen(chkShowRetired.Location))
        chkShowRetired.Parent = picBodyBox
        labMentorJob.Location = picBodyBox.PointToClient(Me.PointToScreen(labMentorJob.Location))
        labMentorJob.Parent = picBodyBox
        imgMentor.Location = picBodyBox.PointToClient(Me.PointToScreen(imgMentor.Location))
        imgMentor.Parent = picBodyBox
        MentorGrid.Location = picBodyBox.PointToClient(Me.PointToScreen(MentorGrid.Location))
        MentorGrid.Parent = picBodyBox
        imgCoach.Location = picBodyBox.PointToClient(Me.PointToScreen(imgCoach.Location))
        imgCoach.Parent = picBodyBox
        txtFirstName.Location = picBodyBox.PointToClient(Me.PointToScreen(txtFirstName.Location))
        txtFirstName.Parent = picBodyBox
        txtLastName.Location = picBodyBox.PointToClient(Me.PointToScreen(txtLastName.Location))
        txtLastName.Parent = picBodyBox
        butBrowse.Location = picBodyBox.PointToClient(Me.PointToScreen(butBrowse.Location))
        butBrowse.Parent = picBodyBox
        txtAge.Location = picBodyBox.PointToClient(Me.PointToScreen(txtAge.Location))
        txtAge.Parent = picBodyBox
        cmbAmbition.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbAmbition.Location))
        cmbAmbition.Parent = picBodyBox
        cmbAcademics.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbAcademics.Location))
        cmbAcademics.Parent = picBodyBox
        cmbDiscipline.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbDiscipline.Location))
        cmbDiscipline.Parent = picBodyBox
        cmbIntegrity.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbIntegrity.Location))
        cmbIntegrity.Parent = picBodyBox
        cmbTemper.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbTemper.Location))
        cmbTemper.Parent = picBodyBox
        cmbModel.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbModel.Location))
        cmbModel.Parent = picBodyBox
        cmbPotential.Location = picBodyBox.PointToClient(Me.PointToScreen(cmbPotential.Location))
        cmbPotential.Parent = picBodyBox
        butSaveCoach.Location = picBodyBox.PointToClient(Me.PointToScreen(butSaveCoach.Location))
        butSaveCoach.Parent = picBodyBox
        butAddCoach.Location = picBodyBox.PointToClient(Me.PointToScreen(butAddCoach.Location))
        butAddCoach.Parent = picBodyBox
        fraCover.Location = picBodyBox.PointToClient(Me.PointToScreen(fraCover.Location))
        fraCover.Parent = picBodyBox

        'load ambition combo
        AmbitionList.Clear()
        ' A ComboBox's Items collection cannot be changed while a DataSource is set. The binding
        ' is therefore dropped before Items.Clear, and each combo below follows the same order.
        cmbAmbition.DataSource = Nothing
        cmbAmbition.Items.Clear()
        ' Entries run from 5 down to 1, so index 2 is "Average" (value 3). butAddCoach_Click
        ' relies on this when it sets SelectedIndex to 2 on the rating combos.
        AmbitionList.Add(New ValueDescriptionPair(5, "Very High"))
        AmbitionList.Add(New ValueDescriptionPair(4, "High"))
        AmbitionList.Add(New ValueDescriptionPair(3, "Average"))
        AmbitionList.Add(New ValueDescriptionPair(2, "Low"))
        AmbitionList.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbAmbition
            ' With these members set, the combo shows Description and SelectedValue returns the
            ' integer Value that butSaveCoach_Click stores on the coach.
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = AmbitionList
        End With

        'load academics combo
        AcademicsList.Clear()
        cmbAcademics.DataSource = Nothing
        cmbAcademics.Items.Clear()
        AcademicsList.Add(New ValueDescriptionPair(5, "Very High"))
        AcademicsList.Add(New ValueDescriptionPair(4, "High"))
        AcademicsList.Add(New ValueDescriptionPair(3, "Average"))
        AcademicsList.Add(New ValueDescriptionPair(2, "Low"))
        AcademicsList.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbAcademics
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = AcademicsList
        End With

        'load discipline combo
        DisciplineList.Clear()
        cmbDiscipline.DataSource = Nothing
        cmbDiscipline.Items.Clear()
        DisciplineList.Add(New ValueDescriptionPair(5, "Very High"))
        DisciplineList.Add(New ValueDescriptionPair(4, "High"))
        DisciplineList.Add(New ValueDescriptionPair(3, "Average"))
        DisciplineList.Add(New ValueDescriptionPair(2, "Low"))
        DisciplineList.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbDiscipline
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = DisciplineList
        End With

        'load integrity combo
        IntegrityList.Clear()
        cmbIntegrity.DataSource = Nothing
        cmbIntegrity.Items.Clear()
        IntegrityList.Add(New ValueDescriptionPair(5, "Very High"))
        IntegrityList.Add(New ValueDescriptionPair(4, "High"))
        IntegrityList.Add(New ValueDescriptionPair(3, "Average"))
        IntegrityList.Add(New ValueDescriptionPair(2, "Low"))
        IntegrityList.Add(New ValueDescriptionPair(1, "Very Low"))
        With cmbIntegrity
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = IntegrityList
        End With

        'load temper combo
        TemperList.Clear()
        cmbTemper.DataSource = Nothing
        cmbTemper.Items.Clear()
        ' Ten entries with values 1 to 10; index 4 is "(5) Balanced", the default chosen in
        ' butAddCoach_Click.
        TemperList.Add(New ValueDescriptionPair(1, "(1) Relaxed"))
        TemperList.Add(New ValueDescriptionPair(2, "(2)"))
        TemperList.Add(New ValueDescriptionPair(3, "(3)"))
        TemperList.Add(New ValueDescriptionPair(4, "(4)"))
        TemperList.Add(New ValueDescriptionPair(5, "(5) Balanced"))
        TemperList.Add(New ValueDescriptionPair(6, "(6)"))
        TemperList.Add(New ValueDescriptionPair(7, "(7)"))
        TemperList.Add(New ValueDescriptionPair(8, "(8)"))
        TemperList.Add(New ValueDescriptionPair(9, "(9)"))
        TemperList.Add(New ValueDescriptionPair(10, "(10) Extreme"))
        With cmbTemper
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = TemperList
        End With

        'load model combo
        ModelList.Clear()
        cmbModel.DataSource = Nothing
        cmbModel.Items.Clear()
        ' Binding this list raises cmbModel's change handler, so ModelSelect starts at 150
        ' ("rookie") until another entry is chosen.
        ModelList.Add(New ValueDescriptionPair(150, "rookie"))
        ModelList.Add(New ValueDescriptionPair(200, "amateur"))
        ModelList.Add(New ValueDescriptionPair(275, "average"))
        ModelList.Add(New ValueDescriptionPair(325, "pro"))
        ModelList.Add(New ValueDescriptionPair(375, "veteran"))
        ModelList.Add(New ValueDescriptionPair(425, "elite"))
        ModelList.Add(New ValueDescriptionPair(500, "custom"))
        With cmbModel
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ModelList
        End With

        'load objective combo
        PotentialList.Clear()
        cmbPotential.DataSource = Nothing
        cmbPotential.Items.Clear()
        ' The same seven totals as the model list. Here they set the target for skill slot 2, and
        ' butAddCoach_Click defaults this combo to index 3, "pro" (325).
        PotentialList.Add(New ValueDescriptionPair(150, "rookie"))
        PotentialList.Add(New ValueDescriptionPair(200, "amateur"))
        PotentialList.Add(New ValueDescriptionPair(275, "average"))
        PotentialList.Add(New ValueDescriptionPair(325, "pro"))
        PotentialList.Add(New ValueDescriptionPair(375, "veteran"))
        PotentialList.Add(New ValueDescriptionPair(425, "elite"))
        PotentialList.Add(New ValueDescriptionPair(500, "custom"))
        With cmbPotential
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = PotentialList
        End With

        imgMentor.Image = Nothing
        labMentorJob.Text = ""

        ' Only active coaches at first. chkShowRetired_CheckedChanged rebuilds this list and adds
        ' retired coaches when its box is ticked.
        MentorList.Clear()
        cmbMentors.DataSource = Nothing
        cmbMentors.Items.Clear()
        For X = 1 To CoachList.Count
            MentorList.Add(New ValueDescriptionPair(CoachList.Item(X).UniqueCID, CoachList.Item(X).GetLastName & ", " & CoachList.Item(X).GetFirstName))
        Next X

        ' The columns must exist before cmbMentors is bound, because binding fills rows into this
        ' table at once.
        MentorTable.Columns.Add("", GetType(String))
        MentorTable.Columns.Add("", GetType(String))
        MentorTable.Columns.Add("", GetType(String))
        MentorGridSource.DataSource = MentorTable
        MentorGrid.DataSource = MentorGridSource
        ' The third column keeps the CoachID for MentorGrid_CellContentClick but is hidden from
        ' view.
        MentorGrid.Columns(0).Width = 150
        MentorGrid.Columns(1).Width = 249
        MentorGrid.Columns(2).Width = MentorGrid.Columns(2).MinimumWidth
        MentorGrid.Columns(2).Visible = False
        ' Bound once the table has its columns: binding selects the first coach and lists his
        ' protégés in it.
        With cmbMentors
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = MentorList
        End With

        'populate mentee table
        PopulateMenteeList()

        ' Armed only after the first PopulateMenteeList, so the check-box states set during load
        ' do not feed back into IsProtege.
        CatchChecks = True

        'Place the MDI parent
        MdiParent = frmBackground
        ' Docking into the MDI parent resizes the form. With ManualChange still False, the Resize
        ' handler skips that event and SizeForm runs once, explicitly, below.
        Dock = DockStyle.Fill

        SizeForm()
        ManualChange = True
    End Sub

    ''' <summary>
    ''' Relayout on every resize after load; see ManualChange.
    ''' </summary>
    Private Sub frmLineage_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Resize
        'Resize all objects on form
        If ManualChange Then
            SizeForm()
        End If
    End Sub

    ''' <summary>
    ''' Centres picBodyBox vertically in the space below imgHeader and stretches imgHeader to the
    ''' form's width. It is called once at the end of Load and then from each Resize.
    ''' </summary>
    Private Sub SizeForm()
        Dim OrigFormHeight As Short
        Dim VertDifference As Short
        Dim OrigVertSpot As Short
        Dim NewVertSpot As Short
        Dim AddOnHeight As Short
        DisplayWidgets()

        'Dynamically adjust shadow picturebox
        If Me.Height > 721 Then
            OrigFormHeight = CShort(Me.Height - 130)
        Else
            OrigFormHeight = CShort(Me.Height)
        End If

        OrigVertSpot = CShort(picBodyBox.Top)
        ' Example: a form height of 900 gives 770. With a header of 100 and a body of 500,
        ' Int((770 - 100 - 500) / 2) + 100 = 185 is the new Top.
        picBodyBox.Top = CInt(Int((OrigFormHeight - imgHeader.Height - picBodyBox.Height) / 2) + imgHeader.Height)
        NewVertSpot = CShort(picBodyBox.Top)
        VertDifference = CShort(NewVertSpot - OrigVertSpot)

        'Dynamically resize header
        If Me.Height > 721 Then
            OrigFormHeight = CShort(Me.Height - 130)
        Else
            OrigFormHeight = CShort(Me.Height)
        End If
        ' The header spans the full form width after every resize.
        imgHeader.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Starts a new protégé. It unlocks the editor by hiding fraCover, swaps which of Add and Save
    ''' is enabled, creates a fresh tmpNewCoach and resets the inputs to defaults.
    ''' </summary>
    Private Sub butAddCoach_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butAddCoach.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav") 'play sound

        butAddCoach.Enabled = False
        butSaveCoach.Enabled = True
        fraCover.Visible = False

        tmpNewCoach = New clsCoach
        ' Count plus one is the position the coach will have once appended; see tmpNewCoachID.
        tmpNewCoachID = CShort(CoachList.Count + 1)

        'coach photo
        Dim photonumber As Short
        ' Int(Rnd() * 121) + 1 gives a whole number from 1 to 121, used as the photo file name
        ' "N.jpg" inside the coach photo folder.
        photonumber = CShort(Int(Rnd() * 121) + 1)
        Dim photoname As String
        photoname = CStr(photonumber) & ".jpg"
        tmpNewCoach.SetCoachPhoto(photoname)
        txtFirstName.Text = ""
        txtLastName.Text = ""
        txtAge.Text = ""
        imgCoach.Image = Image.FromFile(League.GetCoachPhotoPath() & photoname)

        'default combos
        cmbAmbition.SelectedIndex = 2
        cmbAcademics.SelectedIndex = 2
        cmbDiscipline.SelectedIndex = 2
        cmbIntegrity.SelectedIndex = 2
        cmbModel.SelectedIndex = 2
        cmbPotential.SelectedIndex = 3
        cmbTemper.SelectedIndex = 4
    End Sub

    ''' <summary>
    ''' Validates the names and age, records the new coach in the first free protégé slot of the
    ''' loaded coach, fills every field of tmpNewCoach with form values and random tactics, then
    ''' appends it to CoachList and refreshes the rows.
    ''' </summary>
    Private Sub butSaveCoach_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butSaveCoach.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav") 'play sound

        ' Each check compares the text literally, so only an empty field or one single space is
        ' rejected. For the age, "0" is rejected as well.
        If txtFirstName.Text = "" Or txtFirstName.Text = " " Then
            MsgBox("You need to enter a first name!")
            Exit Sub
        End If

        If txtLastName.Text = "" Or txtLastName.Text = " " Then
            MsgBox("You need to enter a last name!")
            Exit Sub
        End If

        If txtAge.Text = "" Or txtAge.Text = " " Or txtAge.Text = "0" Then
            MsgBox("You need to enter a valid age for your coach")
            Exit Sub
        End If

        'find open pals spot
        Dim z As Short
        Dim openpalspot As Short
        ' Finds the first of the loaded coach's 100 protégé slots that holds 0. If every slot is
        ' filled, openpalspot keeps its initial value of 0.
        For z = 1 To 100
            If CoachList.Item(League.CoachLoaded).GetProteges(z) = 0 Then
                openpalspot = z
                ' Setting z to 100 makes Next step past the loop's end, so the first empty slot is
                ' kept rather than being overwritten by a later one.
                z = 100
            End If
        Next
        'add new coach to pals list
        CoachList.Item(League.CoachLoaded).SetProteges(tmpNewCoachID, openpalspot)

        With tmpNewCoach
            'data required for initialization
            .Academics = CShort(cmbAcademics.SelectedValue)
            .AllAmericanPlayers = 0
            .AllConfPlayers = 0
            .Ambition = CShort(cmbAmbition.SelectedValue)
            .AlmaMater = 0
            .CareerEarnings = 0
            .Championships = 0
            .CoachAge = CShort(Val(txtAge.Text))
            .CoachExperience = 0
            .CoachID = tmpNewCoachID
            .CoachLosses = 0
            .CoachWins = 0
            .ConfChamps = 0
            .ContractPerYear = 0
            .ContractYears = 0
            .DevPoints = 0
            .Discipline = CShort(cmbDiscipline.SelectedValue)
            .DraftedPlayers = 0
            .Final4s = 0
            .FireRating = 10
            .Integrity = CShort(cmbIntegrity.SelectedValue)
            .IsHuman = False
            .IsProtege = True
            .Level = 4
            Dim defensenumber As Short
            ' defensenumber runs from 1 to 100. Values 1 to 80 give MainDef 1 with ZoneD 1 to 4;
            ' 81 to 90 give 2, 91 to 94 give 3, 95 to 97 give 4 and 98 to 100 give 5, each of
            ' those with ZoneD 4 to 10.
            defensenumber = CShort(Int(Rnd() * 100) + 1)
            If defensenumber <= 80 Then
                .MainDef = 1
                .ZoneD = CShort(Int(Rnd() * 4) + 1)
            ElseIf defensenumber <= 90 Then
                .MainDef = 2
                .ZoneD = CShort(Int(Rnd() * 7) + 4)
            ElseIf defensenumber <= 94 Then
                .MainDef = 3
                .ZoneD = CShort(Int(Rnd() * 7) + 4)
            ElseIf defensenumber <= 97 Then
                .MainDef = 4
                .ZoneD = CShort(Int(Rnd() * 7) + 4)
            ElseIf defensenumber <= 100 Then
                .MainDef = 5
                .ZoneD = CShort(Int(Rnd() * 7) + 4)
            End If
            Dim pressnumber As Short
            pressnumber = CShort(Int(Rnd() * 100) + 1)
            ' Values 1 to 80 give MainPress 1, 81 to 94 give 2, 95 to 97 give 4 and 98 to 100 give
            ' 5.
            If pressnumber <= 80 Then
                .MainPress = 1
            ElseIf pressnumber <= 90 Then
                .MainPress = 2
            ElseIf pressnumber <= 94 Then
                .MainPress = 2
            ElseIf pressnumber <= 97 Then
                .MainPress = 4
            ElseIf pressnumber <= 100 Then
                .MainPress = 5
            End If
            ' Int(Rnd() * 8) + 2 yields 2 to 9. DefIntesity instead uses Int(Rnd() * 10) + 1,
            ' which yields 1 to 10.
            .CrashDefReb = CShort(Int(Rnd() * 8) + 2)
            .CrashOffReb = CShort(Int(Rnd() * 8) + 2)
            .DefIntesity = CShort(Int(Rnd() * 10) + 1)
            .OffPace = CShort(Int(Rnd() * 8) + 2)
            .PlayerPref = CShort(Int(Rnd() * 8) + 2)
            Dim planfullcourtnumber As Short
            ' Weighted pick: 1 gives 10, 2 to 3 give 9, 4 to 5 give 8, 6 to 10 give 7, 11 to 15
            ' give 6, 16 to 25 give 5, 26 to 50 give 4, 51 to 80 give 3, 81 to 95 give 2 and 96 to
            ' 100 give 1.
            planfullcourtnumber = CShort(Int(Rnd() * 100) + 1)
            If planfullcourtnumber <= 1 Then
                .FullCtD = 10
            ElseIf planfullcourtnumber <= 3 Then
                .FullCtD = 9
            ElseIf planfullcourtnumber <= 5 Then
                .FullCtD = 8
            ElseIf planfullcourtnumber <= 10 Then
                .FullCtD = 7
            ElseIf planfullcourtnumber <= 15 Then
                .FullCtD = 6
            ElseIf planfullcourtnumber <= 25 Then
                .FullCtD = 5
            ElseIf planfullcourtnumber <= 50 Then
                .FullCtD = 4
            ElseIf planfullcourtnumber <= 80 Then
                .FullCtD = 3
            ElseIf planfullcourtnumber <= 95 Then
                .FullCtD = 2
            Else
                .FullCtD = 1
            End If
            .Rotation = CShort(Int(Rnd() * 8) + 2)
            .MainTournAppear = 0
            ' Mentor holds the loaded coach's UniqueCID, the same key cmbMentors uses as its
            ' value. This new coach therefore appears in the grid when that coach is chosen as
            ' mentor.
            .Mentor = CShort(CoachList.Item(League.CoachLoaded).UniqueCID)
            .NationalCOY = 0
            .NationalPOYs = 0
            Dim playoffnumber As Short
            ' 80% of draws fall in 70 to 89, 10% in 40 to 69, 5% in 80 to 99 and 5% in 20 to 39.
            playoffnumber = CShort(Int(Rnd() * 100) + 1)
            If playoffnumber <= 80 Then  'select offensive focus
                .NormalOff = CShort(Int(Rnd() * 20) + 70)
            ElseIf playoffnumber <= 90 Then
                .NormalOff = CShort(Int(Rnd() * 30) + 40)
            ElseIf playoffnumber <= 95 Then
                .NormalOff = CShort(Int(Rnd() * 20) + 80)
            ElseIf playoffnumber <= 100 Then
                .NormalOff = CShort(Int(Rnd() * 20) + 20)
            End If
            ' Rounds down to a multiple of 5. For example, 87 / 100 * 20 = 17.4, Int gives 17, and
            ' 17 * 5 = 85.
            .NormalOff = CShort(Int(.NormalOff / 100 * 20) * 5)
            Dim offsnumber As Short
            offsnumber = CShort(Int(Rnd() * 100) + 1)
            ' Values 1 to 70 give OffFocus 3, 71 to 80 give 4, 81 to 90 give 2, 91 to 95 give 1
            ' and 96 to 100 give 5.
            If offsnumber <= 70 Then
                .OffFocus = 3
            ElseIf offsnumber <= 80 Then
                .OffFocus = 4
            ElseIf offsnumber <= 90 Then
                .OffFocus = 2
            ElseIf offsnumber <= 95 Then
                .OffFocus = 1
            Else
                .OffFocus = 5
            End If
            .RecPoints = 0
            .SecondTournAppear = 0
            .SecondTournChamps = 0
            .SetFirstName(txtFirstName.Text) 'firstname
            .SetLastName(txtLastName.Text) 'lastname
            .SetCoachPassword("password") 'password
            .ScoutPoints = 0 'scout points
            .Sweet16s = 0
            .TeamID = 0
            .Temper = CShort(cmbTemper.SelectedValue)
            .ThirdTournAppear = 0
            .ThirdTournChamps = 0
            ' Makes NormalOff and TransOff add up to 100; a NormalOff of 85 leaves 15.
            .TransOff = 100 - .NormalOff
            .TwentyWinSeasons = 0

            'skills
            AdjustNewCoachSkills()

            'set current and historical reputations
            .CurrentRep = CShort(Int((.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + _
                                    .GetRecruiting(1) + .GetScouting(1)) / 500 * 20)) '1 - 20 default
            ' By this point AdjustNewCoachSkills has filled both skill slots. CurrentRep above
            ' scales the five slot-1 skills to 20, so a sum of 275 gives Int(275 / 500 * 20) = 11.
            ' HistoricalRep follows the model combo's index, 4 for rookie up to 63 for elite.
            If cmbModel.SelectedIndex = 0 Then 'rookie
                .HistoricalRep = 4
            ElseIf cmbModel.SelectedIndex = 1 Then 'amateur
                .HistoricalRep = 12
            ElseIf cmbModel.SelectedIndex = 2 Then 'average
                .HistoricalRep = 29
            ElseIf cmbModel.SelectedIndex = 3 Then 'pro
                .HistoricalRep = 37
            ElseIf cmbModel.SelectedIndex = 4 Then 'veteran
                .HistoricalRep = 50
            ElseIf cmbModel.SelectedIndex = 5 Then 'elite
                .HistoricalRep = 63
            ElseIf cmbModel.SelectedIndex = 6 Then 'custom
                ' For "custom", the slot-1 skill sum is banded using the model totals as limits. A
                ' sum of 300 falls at or below 325 and so gets 37, and anything above 425 gets 70.
                If CShort(.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + _
                          .GetScouting(1)) <= 150 Then
                    .HistoricalRep = 4
                ElseIf CShort(.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + _
                          .GetScouting(1)) <= 200 Then
                    .HistoricalRep = 12
                ElseIf CShort(.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + _
                          .GetScouting(1)) <= 275 Then
                    .HistoricalRep = 29
                ElseIf CShort(.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + _
                          .GetScouting(1)) <= 325 Then
                    .HistoricalRep = 37
                ElseIf CShort(.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + _
                          .GetScouting(1)) <= 375 Then
                    .HistoricalRep = 50
                ElseIf CShort(.GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + _
                          .GetScouting(1)) <= 425 Then
                    .HistoricalRep = 63
                Else
                    .HistoricalRep = 70
                End If
            End If
        End With


        ' The coach is appended only after every field and both skill slots are set.
        CoachList.Add(tmpNewCoach)

        'determine current proteges
        CurrentProteges = 0
        Dim counter As Short
        ' Counts slots that point at a coach still marked IsProtege, so coaches unticked through
        ' chkLocked no longer take up one of the five places.
        For counter = 1 To 100 Step 1
            If CoachList.Item(League.CoachLoaded).GetProteges(counter) > 0 Then
                If CoachList.Item(CoachList.Item(League.CoachLoaded).GetProteges(counter)).IsProtege Then
                    CurrentProteges = CShort(CurrentProteges + 1)
                End If
            End If
        Next counter
        ' Caps a mentor at five active protégés.
        If CurrentProteges < 5 Then
            butAddCoach.Enabled = True
        Else
            butAddCoach.Enabled = False
        End If

        butSaveCoach.Enabled = False
        ' Covering the editor again means a new Add click is needed before the next save.
        fraCover.Visible = True

        'clean up
        tmpNewCoach = Nothing

        ' Redraws the five rows so the new protégé shows up and the add button state is
        ' recomputed.
        PopulateMenteeList()
    End Sub

    ''' <summary>
    ''' Writes a row's tick back to its coach's IsProtege flag. An unticked coach is left out the
    ''' next time PopulateMenteeList builds the rows, which frees one of the five places.
    ''' </summary>
    Private Sub chkLocked_CheckChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim index As Short
        Dim IndexTest As Short
        For IndexTest = 1 To 5 Step 1
            ' The row is found by matching the sender's Name. If nothing matches, index stays 0,
            ' and since tmpProtegeList(0) is 0 the guard below skips the change.
            If chkLocked(IndexTest).Name = eventSender.name Then
                index = IndexTest
            End If
        Next IndexTest


        ' Empty rows hold 0 and are ignored. While CatchChecks is False, during load, the ticks
        ' are not written back.
        If tmpProtegeList(index) > 0 And CatchChecks Then
            If chkLocked(index).CheckState = System.Windows.Forms.CheckState.Unchecked Then
                CoachList.Item(tmpProtegeList(index)).IsProtege = False
            Else
                CoachList.Item(tmpProtegeList(index)).IsProtege = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a protégé name opens that coach's card. The row is found by matching the
    ''' label's Name, in the same way as the check-box handler.
    ''' </summary>
    Private Sub DisplayCoachRecord(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim Index As Short
        Dim cnt As Short

        For cnt = 1 To 5
            If labCoachName(cnt).Name = eventSender.name Then
                Index = cnt
            End If
        Next

        'display coach record
        frmCoachCard.txtCID.Text = CStr(CoachList.Item(CShort(tmpProtegeList(Index))).CoachID)
        ' The CoachID is passed to frmCoachCard through its txtCID text box before FormatCard and
        ' ShowCard run. MentorGrid_CellContentClick uses the same sequence.
        frmCoachCard.Visible = False
        frmCoachCard.FormatCard()
        frmCoachCard.ShowCard(0, False)

    End Sub

    ''' <summary>
    ''' Rebuilds the mentor list from CoachList and, when the box is ticked, adds every row of
    ''' RetiredCoaches. Rebinding at the end selects the first entry again, so the grid and the
    ''' mentor panel refresh too.
    ''' </summary>
    Private Sub chkShowRetired_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkShowRetired.CheckedChanged
        Dim X As Short
        Dim cn As Database
        Dim rs As Recordset

        'blank mentor list
        imgMentor.Image = Nothing
        labMentorJob.Text = ""

        MentorList.Clear()
        cmbMentors.DataSource = Nothing
        cmbMentors.Items.Clear()
        For X = 1 To CoachList.Count
            MentorList.Add(New ValueDescriptionPair(CoachList.Item(X).UniqueCID, CoachList.Item(X).GetLastName & ", " & CoachList.Item(X).GetFirstName))
        Next X

        If chkShowRetired.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The retired coaches live in the working save file under the program's saves folder,
            ' read through DAO. The connection is opened and closed within this handler.
            cn = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath() & "\saves\working.cbb")
            rs = cn.OpenRecordset("SELECT * FROM RetiredCoaches")

            Do While Not (rs.EOF)
                ' Retired entries take their value from the CoachID column, while active entries
                ' use UniqueCID. A retired choice therefore finds no match in CoachList and shows
                ' "Retired".
                MentorList.Add(New ValueDescriptionPair(rs.Fields("CoachID").Value, rs.Fields("LastName").Value & ", " & rs.Fields("FirstName").Value))
                rs.MoveNext()
            Loop

            rs.Close()
            cn.Close()
        End If

        With cmbMentors
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = MentorList
        End With
    End Sub

    ''' <summary>
    ''' Shows the chosen mentor's job and photo, then fills MentorTable with every coach whose
    ''' Mentor equals the chosen value, plus retired ones from the database when the box is ticked.
    ''' </summary>
    Private Sub cmbMentors_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMentors.SelectedIndexChanged
        Dim X As Short
        Dim found As Boolean
        Dim CoachJob As String
        Dim CoachTeam As String
        Dim cn As Database
        Dim rs As Recordset

        CoachJob = ""
        CoachTeam = ""
        found = False

        'figure out coach status
        For X = 1 To CoachList.Count
            ' Matching is by UniqueCID, the value bound for active coaches.
            If CoachList.Item(X).UniqueCID = cmbMentors.SelectedValue Then
                found = True
                If CoachList.Item(X).TeamID > 0 Then
                    ' Level 1 to 4 map to head, 1st, 2nd and 3rd assistant, followed by the school
                    ' of TeamID. A TeamID of 0 means the coach has no position.
                    If CoachList.Item(X).Level = 1 Then
                        CoachJob = "Head Coach - "
                    ElseIf CoachList.Item(X).Level = 2 Then
                        CoachJob = "1st Assistant Coach - "
                    ElseIf CoachList.Item(X).Level = 3 Then
                        CoachJob = "2nd Assistant Coach - "
                    ElseIf CoachList.Item(X).Level = 4 Then
                        CoachJob = "3rd Assistant Coach - "
                    End If
                    CoachJob = CoachJob & TeamList.Item(CoachList.Item(X).TeamID).GetSchoolName
                Else
                    CoachJob = "No current position"
                End If
                labMentorJob.Text = CoachJob
                ' The photo path is the coach photo folder plus the stored file name. When the
                ' file is not found, the picture is cleared.
                If fileExists(League.GetCoachPhotoPath & CoachList.Item(X).GetCoachPhoto) Then
                    imgMentor.Image = Image.FromFile(League.GetCoachPhotoPath & CoachList.Item(X).GetCoachPhoto)
                Else
                    imgMentor.Image = Nothing
                End If
            End If
        Next

        ' No active coach had this value, so the entry came from RetiredCoaches.
        If Not found Then
            labMentorJob.Text = "Retired"
        End If

        'run loop for proteges
        MentorTable.Clear()

        'run loop for current proteges
        For X = 1 To CoachList.Count
            ' A coach counts as a protégé when its Mentor equals the chosen value, whatever its
            ' IsProtege flag says.
            If CoachList.Item(X).Mentor = cmbMentors.SelectedValue Then
                If CoachList.Item(X).TeamID > 0 Then
                    If CoachList.Item(X).Level = 1 Then
                        CoachTeam = "Head Coach - " & TeamList.Item(CoachList.Item(X).TeamID).GetSchoolName
                    ElseIf CoachList.Item(X).Level = 2 Then
                        CoachTeam = "1st Assistant Coach - " & TeamList.Item(CoachList.Item(X).TeamID).GetSchoolName
                    ElseIf CoachList.Item(X).Level = 3 Then
                        CoachTeam = "2nd Assistant Coach - " & TeamList.Item(CoachList.Item(X).TeamID).GetSchoolName
                    ElseIf CoachList.Item(X).Level = 4 Then
                        CoachTeam = "3rd Assistant Coach - " & TeamList.Item(CoachList.Item(X).TeamID).GetSchoolName
                    End If
                Else
                    CoachTeam = "No current position"
                End If

                ' The third value is the CoachID that MentorGrid_CellContentClick passes to the
                ' coach card.
                MentorTable.Rows.Add(CoachList.Item(X).GetFirstName & " " & CoachList.Item(X).GetLastName, CoachTeam, CoachList.Item(X).CoachID)
            End If
        Next

        'run loop for coaches in retired db
        If chkShowRetired.CheckState = System.Windows.Forms.CheckState.Checked Then
            cn = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath() & "\saves\working.cbb")
            ' The selected value is converted to a number before it is joined into the SQL text.
            rs = cn.OpenRecordset("SELECT * FROM RetiredCoaches WHERE Mentor = " & CLng(cmbMentors.SelectedValue))

            Do While Not (rs.EOF)
                ' Retired protégés get 0 in the hidden column, and MentorGrid_CellContentClick
                ' skips those rows.
                MentorTable.Rows.Add(rs.Fields("FirstName").Value & " " & rs.Fields("LastName").Value, "Retired", 0)
                rs.MoveNext()
            Loop

            rs.Close()
            cn.Close()

        End If

    End Sub

    ''' <summary>
    ''' Handles cmbModel. It keeps ModelSelect equal to the chosen total, for example 275 for
    ''' "average".
    ''' </summary>
    Private Sub cmbAmbition_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbModel.SelectedIndexChanged
        ModelSelect = CShort(cmbModel.SelectedValue)
    End Sub

    ''' <summary>
    ''' Keeps PotentialSelect equal to the chosen cmbPotential total.
    ''' </summary>
    Private Sub cmbPotential_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbPotential.SelectedIndexChanged
        PotentialSelect = CShort(cmbPotential.SelectedValue)
    End Sub

    ''' <summary>
    ''' Lets the user pick a photo file for the coach being created, starting from the
    ''' graphics\coaches folder.
    ''' </summary>
    Private Sub butBrowse_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butBrowse.Click
        Dim MyFileDialog As New OpenFileDialog
        Dim result As Integer
        PlayNonLoopSound(True, "\audio\interface\beep.wav") 'play sound

        MyFileDialog.InitialDirectory = My.Application.Info.DirectoryPath + "\graphics\coaches\"
        MyFileDialog.Title = "Available Files"
        result = MyFileDialog.ShowDialog()
        ' 2 is the value of DialogResult.Cancel, so a cancelled dialog leaves the photo unchanged.
        If result = 2 Then
            Exit Sub
        End If

        ' Only the bare file name is stored. The mentor panel later rebuilds the full path with
        ' League.GetCoachPhotoPath, while the preview here loads the picked file directly.
        tmpNewCoach.SetCoachPhoto(MyFileDialog.SafeFileName)
        imgCoach.Image = Image.FromFile(MyFileDialog.FileName)
    End Sub

    ''' <summary>
    ''' Collects up to five protégé indexes of the loaded coach into tmpProtegeList, sets the add
    ''' button state, and writes each row's name, age, job and tick. Rows without a protégé are
    ''' blanked and their check box hidden.
    ''' </summary>
    Private Sub PopulateMenteeList()
        'populate mentee table

        Dim X As Short

        'init protege list
        For X = 1 To 5
            ' Cleared first so rows left over from an earlier call show as empty when fewer
            ' protégés remain.
            tmpProtegeList(X) = (0)
        Next X


        CurrentProteges = 0
        ' Only slots holding a non-zero index whose coach still has IsProtege set are listed.
        ' AndAlso stops CoachList.Item from being called for slot value 0.
        For X = 1 To 100
            If CoachList.Item(League.CoachLoaded).GetProteges(X) > 0 AndAlso _
            CoachList.Item(CoachList.Item(League.CoachLoaded).GetProteges(X)).IsProtege Then
                CurrentProteges = CShort(CurrentProteges + 1)
                ' CurrentProteges doubles as the next free row, so protégés fill rows 1, 2, 3 and
                ' on in slot order.
                tmpProtegeList(CurrentProteges) = CoachList.Item(League.CoachLoaded).GetProteges(X)
            End If
        Next X
        ' The same five-protégé cap as in butSaveCoach_Click.
        If CurrentProteges < 5 Then
            butAddCoach.Enabled = True
        Else
            butAddCoach.Enabled = False
        End If

        Dim cnt As Integer = 0
        For X = 1 To 5
            cnt = CInt(X)
            ' A non-zero entry is a CoachList index. The row shows that coach's full name, age and
            ' job.
            If tmpProtegeList(X) > 0 Then
                labCoachName(cnt).Text = CoachList.Item(tmpProtegeList(X)).GetFirstName & " " & CoachList.Item(tmpProtegeList(X)).GetLastName
                labAge(cnt).Text = CStr(CoachList.Item(tmpProtegeList(X)).CoachAge)

                ' Level and TeamID give the same job text as the mentor panel, except that no team
                ' reads "none".
                If CoachList.Item(tmpProtegeList(X)).TeamID > 0 Then
                    If CoachList.Item(tmpProtegeList(X)).Level = 1 Then
                        labJob(cnt).Text = "Head Coach - "
                    ElseIf CoachList.Item(tmpProtegeList(X)).Level = 2 Then
                        labJob(cnt).Text = "1st Assistant Coach - "
                    ElseIf CoachList.Item(tmpProtegeList(X)).Level = 3 Then
                        labJob(cnt).Text = "2nd Assistant Coach - "
                    ElseIf CoachList.Item(tmpProtegeList(X)).Level = 4 Then
                        labJob(cnt).Text = "3rd Assistant Coach - "
                    End If
                    labJob(cnt).Text = labJob(cnt).Text & TeamList.Item(CoachList.Item(tmpProtegeList(X)).TeamID).GetSchoolName
                Else
                    labJob(cnt).Text = "none"
                End If


                'show kiddos icon
                If CoachList.Item(tmpProtegeList(X)).IsProtege Then
                    ' With CatchChecks True, setting CheckState runs chkLocked_CheckChanged, which
                    ' writes this same IsProtege value back to the coach.
                    chkLocked(cnt).CheckState = System.Windows.Forms.CheckState.Checked
                Else
                    chkLocked(cnt).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                chkLocked(cnt).Visible = True

            Else
                ' Empty rows are unticked and hidden. Their tmpProtegeList entry is 0, so the
                ' handler raised here changes nothing.
                labCoachName(cnt).Text = ""
                labAge(cnt).Text = ""
                labJob(cnt).Text = ""
                chkLocked(cnt).CheckState = System.Windows.Forms.CheckState.Unchecked
                chkLocked(cnt).Visible = False
            End If
        Next X

    End Sub

    ''' <summary>
    ''' Sets tmpNewCoach's five skills in two slots. Slot 1 starts at 20 each and grows to about
    ''' ModelSelect; slot 2 starts from slot 1 and grows to about PotentialSelect. Each slot gets a
    ''' random first pass, then a percentage split of the remainder, then a cap at 100. ModelSelect
    ''' and PotentialSelect must already match the combos, which their change handlers ensure.
    ''' </summary>
    Private Sub AdjustNewCoachSkills()
        ' Indexes 1 to 5 hold percentages; index 0 is never used.
        Dim tmpSkillArray(5) As Short

        With tmpNewCoach
            'Assign 20 points to 1st till center
            Dim availpoints As Short
            Dim pointnumber As Short
            Dim tmpPosition As Short
            Dim X As Short

            ' 20 in each of five skills is 100 points, which is why 100 is taken off ModelSelect
            ' below.
            .SetDefSkill(20, 1)
            .SetDevPlayer(20, 1)
            .SetOffSkill(20, 1)
            .SetRecruiting(20, 1)
            .SetScouting(20, 1)
            ' Example: "average" at 275 leaves 175 points to hand out.
            availpoints = CShort(ModelSelect - 100)


            ' First pass on a 1 to 100 roll. 1 to 5 spread everything evenly; 6 to 10, 11 to 15,
            ' 16 to 20, 21 to 25 and 26 to 30 give up to 40 to defense, player development,
            ' offense, recruiting and scouting in turn. Anything higher gives 10 to each skill.
            pointnumber = CShort(Int(Rnd() * 100) + 1)
            ' Each skill gets Int(availpoints * 0.2). 175 gives 35 each and uses all 175, while
            ' 173 gives 34 each and the 3 left over are dropped when availpoints is zeroed.
            If pointnumber <= 5 Then 'give all five about 20% of their points
                .SetDefSkill(CShort(.GetDefSkill(1) + Int(availpoints * 0.2)), 1)
                .SetDevPlayer(CShort(.GetDevPlayer(1) + Int(availpoints * 0.2)), 1)
                .SetOffSkill(CShort(.GetOffSkill(1) + Int(availpoints * 0.2)), 1)
                .SetRecruiting(CShort(.GetRecruiting(1) + Int(availpoints * 0.2)), 1)
                .SetScouting(CShort(.GetScouting(1) + Int(availpoints * 0.2)), 1)
                availpoints = 0
            ElseIf pointnumber <= 10 Then  'focus on 1st
                ' If fewer than 40 points remain, the focused skill takes them all and nothing is
                ' left for the split.
                If availpoints >= 40 Then
                    .SetDefSkill(CShort(.GetDefSkill(1) + 40), 1)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetDefSkill(CShort(.GetDefSkill(1) + availpoints), 1)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 15 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetDevPlayer(CShort(.GetDevPlayer(1) + 40), 1)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetDevPlayer(CShort(.GetDevPlayer(1) + availpoints), 1)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 20 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetOffSkill(CShort(.GetOffSkill(1) + 40), 1)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetOffSkill(CShort(.GetOffSkill(1) + availpoints), 1)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 25 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetRecruiting(CShort(.GetRecruiting(1) + 40), 1)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetRecruiting(CShort(.GetRecruiting(1) + availpoints), 1)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 30 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetScouting(CShort(.GetScouting(1) + 40), 1)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetScouting(CShort(.GetScouting(1) + availpoints), 1)
                    availpoints = 0
                End If
            Else 'distribute evenish
                ' Example: 175 points give +10 each, so 30 per skill, and leave 125 for the split
                ' below.
                If availpoints >= 50 Then
                    .SetDefSkill(CShort(.GetDefSkill(1) + 10), 1)
                    .SetDevPlayer(CShort(.GetDevPlayer(1) + 10), 1)
                    .SetOffSkill(CShort(.GetOffSkill(1) + 10), 1)
                    .SetRecruiting(CShort(.GetRecruiting(1) + 10), 1)
                    .SetScouting(CShort(.GetScouting(1) + 10), 1)
                    availpoints = CShort(availpoints - 50)
                Else
                    .SetDefSkill(CShort(.GetDefSkill(1) + Int(availpoints * 0.2)), 1)
                    .SetDevPlayer(CShort(.GetDevPlayer(1) + Int(availpoints * 0.2)), 1)
                    .SetOffSkill(CShort(.GetOffSkill(1) + Int(availpoints * 0.2)), 1)
                    .SetRecruiting(CShort(.GetRecruiting(1) + Int(availpoints * 0.2)), 1)
                    .SetScouting(CShort(.GetScouting(1) + Int(availpoints * 0.2)), 1)
                    availpoints = 0
                End If
            End If


            ' The remaining points are split by percentages held in tmpSkillArray: 1 recruiting, 2
            ' offense, 3 defense, 4 player development, 5 scouting. When the first pass used
            ' everything, availpoints is 0 here and the split is skipped, as its caps divide by it.
            If availpoints > 0 Then
                'decide randomly how to allocate extra points
                For X = 1 To 5 Step 1
                    tmpSkillArray(X) = 0
                Next X

                ' Recruiting's share is drawn as Int(Rnd() * 66) + 15, which gives 15 to 80
                ' percent.
                pointnumber = CShort(Int(Rnd() * 66) + 15)

                ' Each share is capped so the skill would not pass 95. Example: recruiting at 30
                ' with 125 points and a 60% draw gives 30 + 75 = 105, so the share falls to
                ' Int((95 - 30) / 125 * 100) = 52.
                If .GetRecruiting(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                    tmpSkillArray(1) = pointnumber
                Else
                    tmpSkillArray(1) = CShort(Int((95 - .GetRecruiting(1)) / availpoints * 100))
                End If

                ' A coin flip decides whether offense or defense draws first. The first one draws
                ' 1 to 90 minus recruiting's share, and the second draws from what remains of 100.
                pointnumber = CShort(Int(Rnd() * 100) + 1)
                If pointnumber <= 50 Then
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - 10)) + 1)
                    If .GetOffSkill(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(2) = pointnumber
                    Else
                        tmpSkillArray(2) = CShort(Int((95 - .GetOffSkill(1)) / availpoints * 100))
                    End If
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - tmpSkillArray(2))) + 1)
                    If .GetDefSkill(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(3) = pointnumber
                    Else
                        tmpSkillArray(3) = CShort(Int((95 - .GetDefSkill(1)) / availpoints * 100))
                    End If
                Else
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - 10)) + 1)
                    If .GetDefSkill(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(3) = pointnumber
                    Else
                        tmpSkillArray(3) = CShort(Int((95 - .GetDefSkill(1)) / availpoints * 100))
                    End If
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - tmpSkillArray(3))) + 1)
                    If .GetOffSkill(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(2) = pointnumber
                    Else
                        tmpSkillArray(2) = CShort(Int((95 - .GetOffSkill(1)) / availpoints * 100))
                    End If
                End If
                ' Player development draws from what the first three shares leave of 100, and
                ' scouting takes the whole remainder.
                pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - tmpSkillArray(2) - tmpSkillArray(3))) + 1)
                If .GetDevPlayer(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                    tmpSkillArray(4) = pointnumber
                Else
                    tmpSkillArray(4) = CShort(Int((95 - .GetDevPlayer(1)) / availpoints * 100))
                End If
                pointnumber = CShort(100 - tmpSkillArray(1) - tmpSkillArray(2) - tmpSkillArray(3) - tmpSkillArray(4))
                If .GetScouting(1) + Int(pointnumber / 100 * availpoints) <= 95 Then
                    tmpSkillArray(5) = pointnumber
                Else
                    tmpSkillArray(5) = CShort(Int((95 - .GetScouting(1)) / availpoints * 100))
                End If

                ' Whatever the caps cut off is spread back in fifths. Int drops a remainder below
                ' 5, and the added share may push a skill past 95, which the clamp at 100 below
                ' limits.
                pointnumber = CShort(100 - tmpSkillArray(1) - tmpSkillArray(2) - tmpSkillArray(3) - tmpSkillArray(4) - tmpSkillArray(5))

                If pointnumber > 0 Then
                    tmpSkillArray(1) = CShort(tmpSkillArray(1) + Int(pointnumber * 0.2))
                    tmpSkillArray(2) = CShort(tmpSkillArray(2) + Int(pointnumber * 0.2))
                    tmpSkillArray(3) = CShort(tmpSkillArray(3) + Int(pointnumber * 0.2))
                    tmpSkillArray(4) = CShort(tmpSkillArray(4) + Int(pointnumber * 0.2))
                    tmpSkillArray(5) = CShort(tmpSkillArray(5) + Int(pointnumber * 0.2))
                End If

                ' Example with 125 points and shares of 40 recruiting, 20 offense, 25 defense, 10
                ' development and 5 scouting. Skills of 30 become 80, 55, 61, 42 and 36. That is
                ' 274 in all, one point lost to Int.
                .SetDefSkill(CShort(.GetDefSkill(1) + Int(availpoints * (tmpSkillArray(3) / 100))), 1)
                .SetDevPlayer(CShort(.GetDevPlayer(1) + Int(availpoints * (tmpSkillArray(4) / 100))), 1)
                .SetOffSkill(CShort(.GetOffSkill(1) + Int(availpoints * (tmpSkillArray(2) / 100))), 1)
                .SetRecruiting(CShort(.GetRecruiting(1) + Int(availpoints * (tmpSkillArray(1) / 100))), 1)
                .SetScouting(CShort(.GetScouting(1) + Int(availpoints * (tmpSkillArray(5) / 100))), 1)

                availpoints = 0
            End If


            ' Clamps each slot-1 skill to at most 100.
            If .GetDefSkill(1) > 100 Then
                .SetDefSkill(100, 1)
            End If
            If .GetDevPlayer(1) > 100 Then
                .SetDevPlayer(100, 1)
            End If
            If .GetOffSkill(1) > 100 Then
                .SetOffSkill(100, 1)
            End If
            If .GetRecruiting(1) > 100 Then
                .SetRecruiting(100, 1)
            End If
            If .GetScouting(1) > 100 Then
                .SetScouting(100, 1)
            End If


            'now do this with all other positions
            availpoints = CShort(PotentialSelect)

            ' Slot 2 starts as a copy of slot 1, so the potential skills are never built from
            ' below the current ones before the adjustment.
            .SetDefSkill(.GetDefSkill(1), 2)
            .SetDevPlayer(.GetDevPlayer(1), 2)
            .SetOffSkill(.GetOffSkill(1), 2)
            .SetRecruiting(.GetRecruiting(1), 2)
            .SetScouting(.GetScouting(1), 2)

            ' Example: "pro" at 325 minus a slot-1 total of 274 leaves 51. If the model total is
            ' higher than the potential, availpoints is negative. The first pass then lowers
            ' slot-2 skills, with Int rounding toward more negative values, and the split below is
            ' skipped.
            availpoints = CShort(availpoints - .GetDefSkill(1) - .GetDevPlayer(1) - _
                                 .GetOffSkill(1) - .GetRecruiting(1) - .GetScouting(1))

            ' The same first-pass rolls and branches as for slot 1, this time reading and writing
            ' slot 2.
            pointnumber = CShort(Int(Rnd() * 100) + 1)
            If pointnumber <= 5 Then 'give all five about 20% of their points
                .SetDefSkill(CShort(.GetDefSkill(2) + Int(availpoints * 0.2)), 2)
                .SetDevPlayer(CShort(.GetDevPlayer(2) + Int(availpoints * 0.2)), 2)
                .SetOffSkill(CShort(.GetOffSkill(2) + Int(availpoints * 0.2)), 2)
                .SetRecruiting(CShort(.GetRecruiting(2) + Int(availpoints * 0.2)), 2)
                .SetScouting(CShort(.GetScouting(2) + Int(availpoints * 0.2)), 2)
                availpoints = 0
            ElseIf pointnumber <= 10 Then  'focus on 1st
                If availpoints >= 40 Then
                    .SetDefSkill(CShort(.GetDefSkill(2) + 40), 2)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetDefSkill(CShort(.GetDefSkill(2) + availpoints), 2)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 15 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetDevPlayer(CShort(.GetDevPlayer(2) + 40), 2)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetDevPlayer(CShort(.GetDevPlayer(2) + availpoints), 2)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 20 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetOffSkill(CShort(.GetOffSkill(2) + 40), 2)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetOffSkill(CShort(.GetOffSkill(2) + availpoints), 2)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 25 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetRecruiting(CShort(.GetRecruiting(2) + 40), 2)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetRecruiting(CShort(.GetRecruiting(2) + availpoints), 2)
                    availpoints = 0
                End If
            ElseIf pointnumber <= 30 Then  'focus on 2nd
                If availpoints >= 40 Then
                    .SetScouting(CShort(.GetScouting(2) + 40), 2)
                    availpoints = CShort(availpoints - 40)
                Else
                    .SetScouting(CShort(.GetScouting(2) + availpoints), 2)
                    availpoints = 0
                End If
            Else 'distribute evenish
                If availpoints >= 50 Then
                    .SetDefSkill(CShort(.GetDefSkill(2) + 10), 2)
                    .SetDevPlayer(CShort(.GetDevPlayer(2) + 10), 2)
                    .SetOffSkill(CShort(.GetOffSkill(2) + 10), 2)
                    .SetRecruiting(CShort(.GetRecruiting(2) + 10), 2)
                    .SetScouting(CShort(.GetScouting(2) + 10), 2)
                    availpoints = CShort(availpoints - 50)
                Else
                    .SetDefSkill(CShort(.GetDefSkill(2) + Int(availpoints * 0.2)), 2)
                    .SetDevPlayer(CShort(.GetDevPlayer(2) + Int(availpoints * 0.2)), 2)
                    .SetOffSkill(CShort(.GetOffSkill(2) + Int(availpoints * 0.2)), 2)
                    .SetRecruiting(CShort(.GetRecruiting(2) + Int(availpoints * 0.2)), 2)
                    .SetScouting(CShort(.GetScouting(2) + Int(availpoints * 0.2)), 2)
                    availpoints = 0
                End If
            End If


            ' The same percentage split as for slot 1, applied to slot 2 and skipped when nothing
            ' is left over.
            If availpoints > 0 Then
                'decide randomly how to allocate extra points
                For X = 1 To 5 Step 1
                    tmpSkillArray(X) = 0
                Next X

                pointnumber = CShort(Int(Rnd() * 66) + 15)

                If .GetRecruiting(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                    tmpSkillArray(1) = pointnumber
                Else
                    tmpSkillArray(1) = CShort(Int((95 - .GetRecruiting(1)) / availpoints * 100))
                End If

                pointnumber = CShort(Int(Rnd() * 100) + 1)
                If pointnumber <= 50 Then
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - 10)) + 1)
                    If .GetOffSkill(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(2) = pointnumber
                    Else
                        tmpSkillArray(2) = CShort(Int((95 - .GetOffSkill(1)) / availpoints * 100))
                    End If
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - tmpSkillArray(2))) + 1)
                    If .GetDefSkill(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(3) = pointnumber
                    Else
                        tmpSkillArray(3) = CShort(Int((95 - .GetDefSkill(1)) / availpoints * 100))
                    End If
                Else
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - 10)) + 1)
                    If .GetDefSkill(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(3) = pointnumber
                    Else
                        tmpSkillArray(3) = CShort(Int((95 - .GetDefSkill(1)) / availpoints * 100))
                    End If
                    pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - tmpSkillArray(3))) + 1)
                    If .GetOffSkill(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                        tmpSkillArray(2) = pointnumber
                    Else
                        tmpSkillArray(2) = CShort(Int((95 - .GetOffSkill(1)) / availpoints * 100))
                    End If
                End If
                pointnumber = CShort(Int(Rnd() * (100 - tmpSkillArray(1) - tmpSkillArray(2) - tmpSkillArray(3))) + 1)
                If .GetDevPlayer(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                    tmpSkillArray(4) = pointnumber
                Else
                    tmpSkillArray(4) = CShort(Int((95 - .GetDevPlayer(1)) / availpoints * 100))
                End If
                pointnumber = CShort(100 - tmpSkillArray(1) - tmpSkillArray(2) - tmpSkillArray(3) - tmpSkillArray(4))
                If .GetScouting(2) + Int(pointnumber / 100 * availpoints) <= 95 Then
                    tmpSkillArray(5) = pointnumber
                Else
                    tmpSkillArray(5) = CShort(Int((95 - .GetScouting(1)) / availpoints * 100))
                End If

                pointnumber = CShort(100 - tmpSkillArray(1) - tmpSkillArray(2) - tmpSkillArray(3) - tmpSkillArray(4) - tmpSkillArray(5))

                If pointnumber > 0 Then
                    tmpSkillArray(1) = CShort(tmpSkillArray(1) + Int(pointnumber * 0.2))
                    tmpSkillArray(2) = CShort(tmpSkillArray(2) + Int(pointnumber * 0.2))
                    tmpSkillArray(3) = CShort(tmpSkillArray(3) + Int(pointnumber * 0.2))
                    tmpSkillArray(4) = CShort(tmpSkillArray(4) + Int(pointnumber * 0.2))
                    tmpSkillArray(5) = CShort(tmpSkillArray(5) + Int(pointnumber * 0.2))
                End If

                .SetDefSkill(CShort(.GetDefSkill(2) + Int(availpoints * (tmpSkillArray(3) / 100))), 2)
                .SetDevPlayer(CShort(.GetDevPlayer(2) + Int(availpoints * (tmpSkillArray(4) / 100))), 2)
                .SetOffSkill(CShort(.GetOffSkill(2) + Int(availpoints * (tmpSkillArray(2) / 100))), 2)
                .SetRecruiting(CShort(.GetRecruiting(2) + Int(availpoints * (tmpSkillArray(1) / 100))), 2)
                .SetScouting(CShort(.GetScouting(2) + Int(availpoints * (tmpSkillArray(5) / 100))), 2)

                availpoints = 0
            End If


            ' Clamps each slot-2 skill to at most 100.
            If .GetDefSkill(2) > 100 Then
                .SetDefSkill(100, 2)
            End If
            If .GetDevPlayer(2) > 100 Then
                .SetDevPlayer(100, 2)
            End If
            If .GetOffSkill(2) > 100 Then
                .SetOffSkill(100, 2)
            End If
            If .GetRecruiting(2) > 100 Then
                .SetRecruiting(100, 2)
            End If
            If .GetScouting(2) > 100 Then
                .SetScouting(100, 2)
            End If

        End With

    End Sub

    ''' <summary>
    ''' Opens the coach card for an active protégé clicked in the mentor grid.
    ''' </summary>
    Private Sub MentorGrid_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles MentorGrid.CellContentClick

        ' RowIndex is -1 for the header row. A hidden ID of 0 marks a retired coach, which has no
        ' card to show.
        If e.RowIndex > -1 AndAlso MentorGrid.Item(2, e.RowIndex).Value > 0 Then
            'display coach record
            frmCoachCard.txtCID.Text = CStr(MentorGrid.Item(2, e.RowIndex).Value)
            frmCoachCard.Visible = False
            frmCoachCard.FormatCard()
            frmCoachCard.ShowCard(0, False)
        End If
    End Sub

End Class
