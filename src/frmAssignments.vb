''' <summary>
''' Shows the loaded team's three assistant-coach job assignments and twenty practice-set time
''' allocations, and lets the user edit and save them. Load builds the control arrays, moves the
''' controls onto the header and base images, fills a sorted conference list and selects the loaded
''' team's conference. Selecting a conference fills a sorted team list, and selecting a team sets
''' League.TeamLoaded and calls TeamPageLoad, which refills every combo and coach panel.
''' TeamPageLoad holds mblnEnablePractice False while it sets selections, so the job and practice
''' change handlers do not react to its own changes. Outside that window the handlers keep the three
''' jobs distinct and the practice total at or below 100, and butSaveChanges_Click writes both back
''' to the team.
''' </summary>
Public Class frmAssignments
    ''' <summary>
    ''' Practice units still free out of 100, recomputed by TeamPageLoad and Practice_Change and
    ''' shown in labTimeLeft.
    ''' </summary>
    Private intTimeLeft As Integer
    ''' <summary>
    ''' Gate for CoachJob_Change and Practice_Change; it is False while TeamPageLoad clears and
    ''' refills the combos, so those changes are not swapped or capped.
    ''' </summary>
    Private mblnEnablePractice As Boolean
    ''' <summary>
    ''' Becomes True just before the first explicit TeamPageLoad in Load; until then
    ''' cmbTeams_SelectedIndexChanged ignores the events raised while the conference and team lists
    ''' are first filled.
    ''' </summary>
    Private mblnCoachesLoaded As Boolean
    ''' <summary>
    ''' Set only at the end of Load, so Resize events raised by setting MdiParent and Dock during
    ''' Load do not run FormAsignSizing early.
    ''' </summary>
    Private mblnFormLoaded As Boolean
    ''' <summary>
    ''' ValueDescriptionPair lists used as the DataSource of cmbConferences and cmbTeams; each is
    ''' cleared and rebuilt whenever its combo is filled.
    ''' </summary>
    Private arrConferenceKV As ArrayList = New ArrayList()
    Private arrConferenceTeamKV As ArrayList = New ArrayList()
    ''' <summary>
    ''' The code indexes these arrays from 1: 1 to 20 for cmbPractice and labSetUse, and 1 to 3 for
    ''' every per-coach control.
    ''' </summary>
    Private cmbPractice() As ComboBox
    Private labSetUse() As Label
    Private imgCoach() As PictureBox
    Private labCoachName() As Label
    Private cmbJob() As ComboBox
    Private imgOffense() As PictureBox
    Private imgDefense() As PictureBox
    Private imgRecruiting() As PictureBox
    Private imgScouting() As PictureBox
    Private imgPlayerDev() As PictureBox
    Private labOffense() As Label
    Private labDefense() As Label
    Private labRecruiting() As Label
    Private labScouting() As Label
    Private labPlayerDev() As Label

    Private Sub frmAssignments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Slots 1 to ConferenceList.Count are used and slot 0 is left empty, so the conference
        ' count must stay at or below 35.
        Dim arrConfNames(35) As String
        Dim arrConfIDs(35) As Int16
        Dim intCurrentCoach As Int16
        Dim intCurrentCon As Int16
        Dim intCurrentJ As Int16

        '*****************************
        'Misc Startup Actions
        '*****************************
        sActiveForm = ""
        mblnCoachesLoaded = False
        mblnFormLoaded = False
        '*****************************
        'Define array for form elements
        '*****************************
        cmbPractice = ControlArrayUtils.getControlArray(Me, "cmbPractice", "")
        labSetUse = ControlArrayUtils.getControlArray(Me, "labSetUse", "")
        imgCoach = ControlArrayUtils.getControlArray(Me, "imgCoach", "")
        labCoachName = ControlArrayUtils.getControlArray(Me, "labCoachName", "")
        cmbJob = ControlArrayUtils.getControlArray(Me, "cmbJob", "")
        imgOffense = ControlArrayUtils.getControlArray(Me, "imgOffense", "")
        imgDefense = ControlArrayUtils.getControlArray(Me, "imgDefense", "")
        imgRecruiting = ControlArrayUtils.getControlArray(Me, "imgRecruiting", "")
        imgScouting = ControlArrayUtils.getControlArray(Me, "imgScouting", "")
        imgPlayerDev = ControlArrayUtils.getControlArray(Me, "imgPlayerDev", "")
        labOffense = ControlArrayUtils.getControlArray(Me, "labOffense", "")
        labDefense = ControlArrayUtils.getControlArray(Me, "labDefense", "")
        labRecruiting = ControlArrayUtils.getControlArray(Me, "labRecruiting", "")
        labScouting = ControlArrayUtils.getControlArray(Me, "labScouting", "")
        labPlayerDev = ControlArrayUtils.getControlArray(Me, "labPlayerDev", "")
        '*****************************
        'ReParent some elements
        '*****************************
        imgLogo.Location = CType(Me.imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location)), Point)
        imgLogo.Parent = imgHeader
        labTeamName.Location = CType(Me.imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location)), Point)
        labTeamName.Parent = imgHeader

        ' Per-coach controls exist for the three assistant slots.
        For intCurrentCoach = 1 To 3
            imgCoach(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(imgCoach(intCurrentCoach).Location)), Point)
            imgCoach(intCurrentCoach).Parent = imgBase
            labCoachName(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labCoachName(intCurrentCoach).Location)), Point)
            labCoachName(intCurrentCoach).Parent = imgBase
            cmbJob(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(cmbJob(intCurrentCoach).Location)), Point)
            cmbJob(intCurrentCoach).Parent = imgBase
            labOffense(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labOffense(intCurrentCoach).Location)), Point)
            labOffense(intCurrentCoach).Parent = imgBase
            labDefense(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labDefense(intCurrentCoach).Location)), Point)
            labDefense(intCurrentCoach).Parent = imgBase
            labRecruiting(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labRecruiting(intCurrentCoach).Location)), Point)
            labRecruiting(intCurrentCoach).Parent = imgBase
            labScouting(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labScouting(intCurrentCoach).Location)), Point)
            labScouting(intCurrentCoach).Parent = imgBase
            labPlayerDev(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labPlayerDev(intCurrentCoach).Location)), Point)
            labPlayerDev(intCurrentCoach).Parent = imgBase
            imgOffense(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(imgOffense(intCurrentCoach).Location)), Point)
            imgOffense(intCurrentCoach).Parent = imgBase
            imgDefense(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(imgDefense(intCurrentCoach).Location)), Point)
            imgDefense(intCurrentCoach).Parent = imgBase
            imgRecruiting(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(imgRecruiting(intCurrentCoach).Location)), Point)
            imgRecruiting(intCurrentCoach).Parent = imgBase
            imgScouting(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(imgScouting(intCurrentCoach).Location)), Point)
            imgScouting(intCurrentCoach).Parent = imgBase
            imgPlayerDev(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(imgPlayerDev(intCurrentCoach).Location)), Point)
            imgPlayerDev(intCurrentCoach).Parent = imgBase
        Next
        ' One practice combo and one usage label exist for each of the 20 sets.
        For intCurrentCoach = 1 To 20
            labSetUse(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labSetUse(intCurrentCoach).Location)), Point)
            labSetUse(intCurrentCoach).Parent = imgBase
            cmbPractice(intCurrentCoach).Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(cmbPractice(intCurrentCoach).Location)), Point)
            cmbPractice(intCurrentCoach).Parent = imgBase
        Next
        labTimeLeft.Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(labTimeLeft.Location)), Point)
        labTimeLeft.Parent = imgBase
        butSaveChanges.Location = CType(Me.imgBase.PointToClient(Me.PointToScreen(butSaveChanges.Location)), Point)
        butSaveChanges.Parent = imgBase
        '***************************************
        '   Load Conference Drop Down Control
        '***************************************
        For intCurrentCoach = 1 To 3
            ' Handlers are attached before any items exist; both return early until TeamPageLoad
            ' sets mblnEnablePractice.
            AddHandler cmbJob(intCurrentCoach).SelectedValueChanged, AddressOf Me.CoachJob_Change
        Next
        For intCurrentCoach = 1 To 20
            AddHandler cmbPractice(intCurrentCoach).SelectedValueChanged, AddressOf Me.Practice_Change
        Next
        arrConferenceKV.Clear()
        ' DataSource is cleared first because a ComboBox does not allow Items to be modified while
        ' it is data-bound.
        Me.cmbConferences.DataSource = Nothing
        Me.cmbConferences.Items.Clear()
        '*****************
        'Fill array with all conference names and cooresponding ID
        '*****************
        For intCurrentCon = 1 To ConferenceList.Count
            arrConfNames(intCurrentCon) = ConferenceList.Item(intCurrentCon).GetConfName
            arrConfIDs(intCurrentCon) = ConferenceList.Item(intCurrentCon).ConferenceID
        Next
        '*****************
        'Put array into ascending order
        '*****************
        For intCurrentCon = 1 To ConferenceList.Count
            For intCurrentJ = 1 To ConferenceList.Count - 1
                If arrConfNames(intCurrentJ) > arrConfNames(intCurrentJ + 1) Then
                    Dim strTempName As String
                    strTempName = arrConfNames(intCurrentJ)
                    arrConfNames(intCurrentJ) = arrConfNames(intCurrentJ + 1)
                    arrConfNames(intCurrentJ + 1) = strTempName
                    Dim intTempID As Int16
                    intTempID = arrConfIDs(intCurrentJ)
                    arrConfIDs(intCurrentJ) = arrConfIDs(intCurrentJ + 1)
                    arrConfIDs(intCurrentJ + 1) = intTempID
                End If
            Next
        Next
        '*****************
        'Fill combobox with info from array
        '*****************
        Dim intLoop As Int16
        Dim strConfName As String
        ' When this loop ends, intLoop is Count+1, which the selection loop below relies on.
        For intLoop = 1 To ConferenceList.Count
            strConfName = arrConfNames(intLoop)
            arrConferenceKV.Add(New ValueDescriptionPair(arrConfIDs(intLoop), strConfName))
        Next intLoop
        With Me.cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Binding the list can select its first entry and raise SelectedIndexChanged, which
            ' builds the team list for that conference.
            .DataSource = arrConferenceKV
        End With
        '*****************
        'Set Combobox to Currently Viewed Conference ID
        '*****************
        For intCurrentCon = 0 To intLoop - 2
            If arrConferenceKV.Item(intCurrentCon).value = TeamList(League.TeamLoaded).ConferenceID Then
                Me.cmbConferences.SelectedIndex = intCurrentCon
            End If
        Next intCurrentCon
        '**************************
        'Load Team Dorp Down Box
        '**************************
        mblnCoachesLoaded = True
        TeamPageLoad()
        ' Docking resizes the form while mblnFormLoaded is still False, so sizing is run once
        ' explicitly afterwards.
        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill
        FormAsignSizing()
        mblnFormLoaded = True
    End Sub

    Private Sub frmAssignments_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If mblnFormLoaded Then
            FormAsignSizing()
        End If
    End Sub

    Private Sub FormAsignSizing()
        ' Only a form sitting at Top 0 is moved down 107 pixels, with its height reduced by the
        ' same amount; after that Top is no longer 0, so later calls do not shift it again.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If
        DisplayWidgets()
        Dim intTemp, intTempTwo, intActualMiddle, intActualDiff As Int16

        'Set the height of the Base to the screen height
        If Me.Height > 721 Then
            intTemp = Me.Height - 130
        Else
            intTemp = Me.Height
        End If
        'Get the current top before adjusting imgBase.Top
        intActualMiddle = imgBase.Top
        'Then use "Int" to get the screen top
        imgBase.Top = Int((intTemp - imgHeader.Height - imgBase.Height) / 2) + imgHeader.Height
        'Now get the new screen top and create a difference
        intTempTwo = imgBase.Top
        intActualDiff = intTempTwo - intActualMiddle
        'Move the cover pic
        picCover.Top = imgBase.Top
        'Fit the header to the screen
        imgHeader.Width = Me.Width
        ' The logo sits 170 pixels in from the header's right edge, and the team name ends 10
        ' pixels left of the logo.
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10
    End Sub

    Private Sub butSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSaveChanges.Click
        Dim intCurrentCoach As Integer
        Dim intCurrentSet As Integer
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        For intCurrentCoach = 1 To 3
            ' Coach slot i maps to team coach index i+1, as in TeamPageLoad. The job number is
            ' SelectedIndex+1, following the item order Recruiting=1, Scouting=2, Practice=3.
            TeamList(League.TeamLoaded).SetAssignedCoach(CType(intCurrentCoach + 1, Int16), CType(cmbJob(intCurrentCoach).SelectedIndex + 1, Int16))
        Next
        For intCurrentSet = 1 To 20
            ' Items run from "0" to "50" in steps of 5, so the stored value is SelectedIndex*5;
            ' index 3 saves 15 for that set.
            TeamList(League.TeamLoaded).SetPracticeSet(CType(cmbPractice(intCurrentSet).SelectedIndex * 5, Int16), CType(intCurrentSet, Int16))
        Next
    End Sub

    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim intNumOfTeamID As Int16
        ' Slots 1 to NumTeams are used, so a conference must have at most 18 teams.
        Dim arrTeamNames(18) As String
        Dim arrTeamIDs(18) As Int16
        Dim strTempName As String
        Dim intTempID As Int16
        Dim intCurrentTeam As Int16
        Dim intCurrentJ As Int16

        ' The selected conference ID is used directly as the ConferenceList index in the lines
        ' below.
        ConferenceLoaded = Me.cmbConferences.SelectedValue
        '*****************
        'Clear Team Combobox
        '*****************
        arrConferenceTeamKV.Clear()
        Me.cmbTeams.DataSource = Nothing
        Me.cmbTeams.Items.Clear()
        '*****************
        'Fill array with all team names and cooresponding ID
        '*****************
        For intCurrentTeam = 1 To ConferenceList(ConferenceLoaded).NumTeams
            ' GetTeams returns a team ID, which is then used as the TeamList index.
            intNumOfTeamID = ConferenceList(ConferenceLoaded).GetTeams(intCurrentTeam)
            arrTeamNames(intCurrentTeam) = TeamList(intNumOfTeamID).GetSchoolName()
            arrTeamIDs(intCurrentTeam) = TeamList(intNumOfTeamID).TeamID
        Next
        '*****************
        'Put array into ascending order
        '*****************
        For intCurrentTeam = 1 To ConferenceList(ConferenceLoaded).NumTeams
            For intCurrentJ = 1 To ConferenceList(ConferenceLoaded).NumTeams - 1
                If arrTeamNames(intCurrentJ) > arrTeamNames(intCurrentJ + 1) Then
                    strTempName = arrTeamNames(intCurrentJ)
                    arrTeamNames(intCurrentJ) = arrTeamNames(intCurrentJ + 1)
                    arrTeamNames(intCurrentJ + 1) = strTempName
                    intTempID = arrTeamIDs(intCurrentJ)
                    arrTeamIDs(intCurrentJ) = arrTeamIDs(intCurrentJ + 1)
                    arrTeamIDs(intCurrentJ + 1) = intTempID
                End If
            Next
        Next
        '*****************
        'Fill combobox with info from array
        '*****************
        Dim intLoop As Int16
        Dim strSchoolName As String
        For intLoop = 1 To ConferenceList(ConferenceLoaded).NumTeams
            strSchoolName = arrTeamNames(intLoop)
            arrConferenceTeamKV.Add(New ValueDescriptionPair(arrTeamIDs(intLoop), strSchoolName))
        Next intLoop
        With Me.cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Once the form is loaded, binding can select the first team and raise
            ' cmbTeams_SelectedIndexChanged, which changes League.TeamLoaded before the comparison
            ' below runs.
            .DataSource = arrConferenceTeamKV
        End With
        '*****************
        'Set Combobox to Currently Viewed Team ID
        '*****************
        For intCurrentTeam = 0 To intLoop - 2
            If arrConferenceTeamKV.Item(intCurrentTeam).value = League.TeamLoaded Then
                Me.cmbTeams.SelectedIndex = intCurrentTeam
            End If
        Next intCurrentTeam
    End Sub

    Private Sub CoachJob_Change(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intCoachLoop As Int16
        Dim intThisCoachIndex As Int16
        Dim blnSelect(3) As Boolean
        Dim intCurrCoach As Int16

        ' Finds which job combo raised the event by matching its Name against the sender's.
        For intCoachLoop = 1 To 3
            If cmbJob(intCoachLoop).Name = sender.name Then intThisCoachIndex = intCoachLoop
        Next
        If mblnEnablePractice = True Then
            'First clear array
            For intCoachLoop = 1 To 3
                blnSelect(intCoachLoop) = False
            Next
            'Then set array that we wish to keep
            For intCoachLoop = 1 To 3
                ' Marks every job currently in use; an unselected combo (index -1) marks slot 0,
                ' which exists because the array is declared with bound 3.
                blnSelect(cmbJob(intCoachLoop).SelectedIndex + 1) = True
            Next
            ' Any other coach holding the same job as the changed one is moved to the unused job.
            ' With three combos and one duplicate, exactly one job is free. For example,
            ' Recruiting/Scouting/Practice with coach 1 changed to Scouting moves coach 2 to
            ' Recruiting. That change re-enters this handler, which then finds no duplicate.
            For intCoachLoop = 1 To 3
                If intCoachLoop <> intThisCoachIndex Then
                    If cmbJob(intCoachLoop).SelectedIndex + 1 = cmbJob(intThisCoachIndex).SelectedIndex + 1 Then
                        For intCurrCoach = 1 To 3
                            If blnSelect(intCurrCoach) = False Then cmbJob(intCoachLoop).SelectedIndex = intCurrCoach - 1
                        Next
                    End If
                End If
            Next

        End If

    End Sub

    Private Sub Practice_Change(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim intCoachLoop As Int16
        Dim intThisPracticeIndex As Int16
        Dim intTotal As Int16
        Dim blnChange As Boolean
        For intCoachLoop = 1 To 20
            ' Finds the index of the practice combo that raised the event.
            If cmbPractice(intCoachLoop).Name = sender.name Then intThisPracticeIndex = intCoachLoop
        Next
        If mblnEnablePractice = True Then
            intTotal = 0
            ' Each combo contributes SelectedIndex*5 to the total across all 20 sets.
            For intCoachLoop = 1 To 20
                intTotal = intTotal + (cmbPractice(intCoachLoop).SelectedIndex * 5)
            Next
            If intTotal > 100 Then
                blnChange = False
            Else
                blnChange = True
            End If
            If blnChange = True Then
                intTimeLeft = 100
                For intCoachLoop = 1 To 20
                    intTimeLeft = intTimeLeft - (cmbPractice(intCoachLoop).SelectedIndex * 5)
                Next
                labTimeLeft.Text = intTimeLeft
            Else
                ' Reduces the changed combo by the excess: if the other sets hold 90 and the user
                ' picks 25 (index 5), the total is 115 and the index becomes 5-15/5 = 2, giving
                ' 10. Re-entering this handler then finds a total of exactly 100.
                cmbPractice(intThisPracticeIndex).SelectedIndex = cmbPractice(intThisPracticeIndex).SelectedIndex - ((intTotal - 100) / 5)
                labTimeLeft.Text = 0
            End If
        End If
    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' Events raised while the list is being cleared or rebound carry a Nothing SelectedValue
        ' and are skipped.
        If mblnCoachesLoaded And cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = Me.cmbTeams.SelectedValue
            TeamPageLoad()
        End If
    End Sub

    Private Sub TeamPageLoad()
        Dim intCoach As Int16
        Dim intCurrentCoach As Int16
        Dim intCurrentSet As Int16

        ' The page is editable only when no coach is loaded (CoachLoaded 0 or less) or the loaded
        ' coach is the team's coach 1. The cover is also hidden for coaches 2 to 4: with
        ' CoachLoaded 7 and coach IDs 3, 7, 9, 12, the controls are disabled but the cover is
        ' hidden.
        If League.CoachLoaded <> TeamList(League.TeamLoaded).GetCoachID(1) And League.CoachLoaded > 0 Then
            'Disable edit enabled controls
            For intCurrentCoach = 1 To 3
                cmbJob(intCurrentCoach).Enabled = False
            Next
            For intCurrentSet = 1 To 20
                cmbPractice(intCurrentSet).Enabled = False
            Next
            butSaveChanges.Enabled = False
            picCover.Visible = True
            For intCurrentCoach = 2 To 4
                If League.CoachLoaded = TeamList(League.TeamLoaded).GetCoachID(intCurrentCoach) Then picCover.Visible = False
            Next
        Else
            For intCurrentCoach = 1 To 3
                cmbJob(intCurrentCoach).Enabled = True
            Next
            For intCurrentSet = 1 To 20
                cmbPractice(intCurrentSet).Enabled = True
            Next
            butSaveChanges.Enabled = True
            picCover.Visible = False
        End If
        ' Handlers are disabled before the items are cleared, because clearing and reselecting
        ' raises change events.
        intTimeLeft = 100
        mblnEnablePractice = False
        ' The old logo is disposed only after it has been replaced, so the PictureBox never holds
        ' a disposed image; disposing also releases the file that Bitmap.FromFile keeps open.
        Dim oldLogo As System.Drawing.Image = imgLogo.Image
        If fileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath()) Then
            imgLogo.Image = System.Drawing.Bitmap.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath())
        Else
            imgLogo.Image = Nothing
        End If
        If oldLogo IsNot Nothing Then oldLogo.Dispose()
        labTeamName.Text = TeamList(League.TeamLoaded).GetSchoolName
        ' The name is re-anchored to the logo after its text changes.
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

        For intCurrentCoach = 1 To 3
            cmbJob(intCurrentCoach).Items.Clear()
        Next
        For intCurrentSet = 1 To 20
            cmbPractice(intCurrentSet).Items.Clear()
        Next
        ' This item order defines the job numbers used when saving: index+1.
        For intCurrentCoach = 1 To 3
            cmbJob(intCurrentCoach).Items.Add("Recruiting")
            cmbJob(intCurrentCoach).Items.Add("Scouting")
            cmbJob(intCurrentCoach).Items.Add("Practice")
        Next
        For intCurrentSet = 1 To 20
            ' Item index times 5 equals the minutes shown, which both handlers and the save rely
            ' on.
            cmbPractice(intCurrentSet).Items.Add("0")
            cmbPractice(intCurrentSet).Items.Add("5")
            cmbPractice(intCurrentSet).Items.Add("10")
            cmbPractice(intCurrentSet).Items.Add("15")
            cmbPractice(intCurrentSet).Items.Add("20")
            cmbPractice(intCurrentSet).Items.Add("25")
            cmbPractice(intCurrentSet).Items.Add("30")
            cmbPractice(intCurrentSet).Items.Add("35")
            cmbPractice(intCurrentSet).Items.Add("40")
            cmbPractice(intCurrentSet).Items.Add("45")
            cmbPractice(intCurrentSet).Items.Add("50")
        Next
        ' GetAssignedCoach(i) minus 1 picks the coach combo that shows job i; if
        ' GetAssignedCoach(2) returns 4, cmbJob(3) shows Scouting.
        For intCurrentCoach = 1 To 3
            cmbJob(TeamList(League.TeamLoaded).GetAssignedCoach(intCurrentCoach) - 1).SelectedIndex = intCurrentCoach - 1
        Next
        For intCurrentSet = 1 To 20
            ' Stored minutes divided by 5 give the item index (15 gives 3); values outside 0 to 50
            ' have no matching item.
            cmbPractice(intCurrentSet).SelectedIndex = TeamList(League.TeamLoaded).GetPracticeSet(intCurrentSet) / 5
            ' Sets 1 to 10 show offense-set usage and sets 11 to 20 show defense-set usage,
            ' indexed from 1 again.
            If intCurrentSet <= 10 Then
                labSetUse(intCurrentSet).Text = TeamList(League.TeamLoaded).GetOffenseSets(intCurrentSet)
            Else
                labSetUse(intCurrentSet).Text = TeamList(League.TeamLoaded).GetDefenseSets(intCurrentSet - 10)
            End If
        Next
        ' Re-enabled only after every selection is in place, so the initial fill is not capped or
        ' swapped.
        mblnEnablePractice = True
        For intCurrentSet = 1 To 20
            intTimeLeft = intTimeLeft - cmbPractice(intCurrentSet).SelectedIndex * 5
        Next
        labTimeLeft.Text = intTimeLeft

        For intCurrentCoach = 1 To 3
            Dim oldPhoto As System.Drawing.Image = imgCoach(intCurrentCoach).Image
            ' Panels 1 to 3 show the team's coaches 2 to 4; an ID of 0 or less means the slot is
            ' empty.
            intCoach = TeamList(League.TeamLoaded).GetCoachID(intCurrentCoach + 1)
            If intCoach > 0 Then
                Dim thisCoach As clsCoach = CoachList(intCoach)

                ' Names over 20 characters are shortened to an initial plus the last name: a
                ' 22-character full name with last name Vanderberg shows as "C. Vanderberg".
                If Len(thisCoach.GetFirstName & " " & thisCoach.GetLastName()) > 20 Then
                    labCoachName(intCurrentCoach).Text = Trim(Mid(thisCoach.GetFirstName(), 1, 1)) & ". " & thisCoach.GetLastName
                Else
                    labCoachName(intCurrentCoach).Text = thisCoach.GetFirstName & " " & thisCoach.GetLastName
                End If

                If fileExists(League.GetCoachPhotoPath() & thisCoach.GetCoachPhoto()) Then
                    imgCoach(intCurrentCoach).Image = System.Drawing.Bitmap.FromFile(League.GetCoachPhotoPath() & thisCoach.GetCoachPhoto())
                Else
                    imgCoach(intCurrentCoach).Image = Nothing
                End If

                ' Bars scale a 0 to 100 skill to 0 to 75 pixels, rounded down: a skill of 80 gives
                ' 60.
                imgOffense(intCurrentCoach).Width = Int(((thisCoach.GetOffSkill(1)) / 100) * 75)
                imgDefense(intCurrentCoach).Width = Int(((thisCoach.GetDefSkill(1)) / 100) * 75)
                imgRecruiting(intCurrentCoach).Width = Int(((thisCoach.GetRecruiting(1)) / 100) * 75)
                imgScouting(intCurrentCoach).Width = Int(((thisCoach.GetScouting(1)) / 100) * 75)
                imgPlayerDev(intCurrentCoach).Width = Int(((thisCoach.GetDevPlayer(1)) / 100) * 75)

                labOffense(intCurrentCoach).Text = thisCoach.GetOffSkill(1)
                labDefense(intCurrentCoach).Text = thisCoach.GetDefSkill(1)
                labRecruiting(intCurrentCoach).Text = thisCoach.GetRecruiting(1)
                labScouting(intCurrentCoach).Text = thisCoach.GetScouting(1)
                labPlayerDev(intCurrentCoach).Text = thisCoach.GetDevPlayer(1)
            Else
                imgCoach(intCurrentCoach).Image = Nothing
                labCoachName(intCurrentCoach).Text = " "

                imgOffense(intCurrentCoach).Width = 0
                imgDefense(intCurrentCoach).Width = 0
                imgRecruiting(intCurrentCoach).Width = 0
                imgScouting(intCurrentCoach).Width = 0
                imgPlayerDev(intCurrentCoach).Width = 0

                labOffense(intCurrentCoach).Text = " "
                labDefense(intCurrentCoach).Text = " "
                labRecruiting(intCurrentCoach).Text = " "
                labScouting(intCurrentCoach).Text = " "
                labPlayerDev(intCurrentCoach).Text = " "
            End If
            ' The previous photo is disposed after either branch has replaced it, releasing its
            ' file.
            If oldPhoto IsNot Nothing Then oldPhoto.Dispose()
        Next
    End Sub

End Class
