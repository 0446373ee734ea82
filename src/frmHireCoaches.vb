Imports System.ComponentModel

Public Class frmHireCoaches
    ''' <summary>
    ''' CoachID of the coach picked in the grid, read from hidden column 8. Zero means no coach is
    ''' chosen, and butOffer refuses to make an offer while it is zero.
    ''' </summary>
    Dim iSelectedCoachID As Short
    ''' <summary>
    ''' Staff slot from 2 to 4 taken from cmbPosition's bound Value. It indexes the loaded team's
    ''' offer arrays. SetupForm resets it to 0 before the combo selection sets it again, so it stays
    ''' 0 when the team has no vacancy.
    ''' </summary>
    Dim iSelectedPosition As Short
    ''' <summary>
    ''' Only indexes 2 to 4 are filled, by SetupForm, from the loaded team's prestige. LoadCoachList
    ''' shows a free coach when his five-skill sum is at or below the cutoff of at least one checked
    ''' position box.
    ''' </summary>
    Dim iAssistantCutOffs(0 To 4) As Short
    ''' <summary>
    ''' butAdvance sets this True before ScoutingCheck runs. ScoutingCheck sets it False when a
    ''' human-owned team still has an empty assistant slot, and butAdvance then stops before any
    ''' recruiting or emails.
    ''' </summary>
    Dim bDisplayDesigned As Boolean
    ''' <summary>
    ''' Stays False until Form_Load has finished, so Resize events raised while the form is docked
    ''' and set up do not lay out controls too early.
    ''' </summary>
    Dim bLoadHappened As Boolean
    ''' <summary>
    ''' Control array of the position filter boxes. Only indexes 2 to 4 are used, matching the
    ''' assistant slot numbers.
    ''' </summary>
    Dim chkPosition() As CheckBox
    ''' <summary>
    ''' Holds ValueDescriptionPair items for the vacant slots only and is bound to cmbPosition.
    ''' </summary>
    Dim lstPosition As New ArrayList
    ''' <summary>
    ''' Backing table for CoachGrid. Its column order matters, because the grid code reads the coach
    ''' id from column 8 and sorts on column "lname".
    ''' </summary>
    Dim CoachDT As New DataTable

    Private Declare Ansi Function HideCaret Lib "user32" (ByVal hWnd As Long) As Long
    Private Declare Ansi Function ShowCaret Lib "user32" (ByVal hWnd As Long) As Long

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim X As Short

        sActiveForm = ""
        bLoadHappened = False

        ' Each overlay is moved to the same screen spot in imgHeader's client coordinates before
        ' it is reparented. A child's Location is relative to its parent, so without the
        ' conversion the control would jump. Reparenting lets the labels and pictures draw over
        ' the header image.
        imgLogo.Location = imgHeader.PointToClient(PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader
        labTeamName.Location = imgHeader.PointToClient(PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader
        labCoachToHire.Location = imgHeader.PointToClient(PointToScreen(labCoachToHire.Location))
        labCoachToHire.Parent = imgHeader
        labCoachAge.Location = imgHeader.PointToClient(PointToScreen(labCoachAge.Location))
        labCoachAge.Parent = imgHeader
        labAmbition.Location = imgHeader.PointToClient(PointToScreen(labAmbition.Location))
        labAmbition.Parent = imgHeader
        labOffense.Location = imgHeader.PointToClient(PointToScreen(labOffense.Location))
        labOffense.Parent = imgHeader
        labDefense.Location = imgHeader.PointToClient(PointToScreen(labDefense.Location))
        labDefense.Parent = imgHeader
        labRecruiting.Location = imgHeader.PointToClient(PointToScreen(labRecruiting.Location))
        labRecruiting.Parent = imgHeader
        labScouting.Location = imgHeader.PointToClient(PointToScreen(labScouting.Location))
        labScouting.Parent = imgHeader
        labPlayerDev.Location = imgHeader.PointToClient(PointToScreen(labPlayerDev.Location))
        labPlayerDev.Parent = imgHeader
        imgCoach.Location = imgHeader.PointToClient(PointToScreen(imgCoach.Location))
        imgCoach.Parent = imgHeader

        labTeamOffer.Location = imgHeader.PointToClient(PointToScreen(labTeamOffer.Location))
        labTeamOffer.Parent = imgHeader

        ' Boxes 2 to 4 each reload the coach list when clicked, so the grid follows the filter at
        ' once.
        chkPosition = ControlArrayUtils.getControlArray(Me, "chkPosition", "")
        For X = 2 To 4
            AddHandler chkPosition(X).Click, AddressOf chkPosition_Click
        Next

        ' InitializeGrid must run first, because SetupForm calls LoadCoachList, which adds rows to
        ' CoachDT and needs its columns to exist. It runs only here, since adding the same columns
        ' again would fail on duplicate names.
        InitializeGrid()
        SetupForm()

        ' Docking can raise Resize while bLoadHappened is still False, so ResizeScreen is called
        ' once explicitly after docking.
        MdiParent = frmBackground
        Dock = DockStyle.Fill
        ResizeScreen()

        bLoadHappened = True

    End Sub

    Private Sub Form_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        If bLoadHappened Then
            ResizeScreen()
        End If
    End Sub

    Private Sub ResizeScreen()
        ' The first time the form sits at the top, it moves down 107 pixels and shrinks by the
        ' same amount, so its bottom edge stays put. For example, Top 0 and Height 800 become Top
        ' 107 and Height 693. Later resizes skip this because Top is no longer 0.
        If Me.Top = 0 Then
            Me.Top = 107
            Me.Height = Me.Height - 107
        End If

        DisplayWidgets()

        Dim tmpH As Short

        ' Tall forms keep 130 pixels free below the grid. For example, Height 900 gives tmpH 770,
        ' and the grid base then spans from its own Top down to 4 pixels above 770.
        If Me.Height > 721 Then
            tmpH = Me.Height - 130
        Else
            tmpH = Me.Height
        End If

        picGridBase.Height = tmpH - picGridBase.Top - 4

        ' The grid leaves 42 pixels of the base panel free.
        CoachGrid.Height = picGridBase.Height - 42

        ' The grid never grows past 22 pixels per row. With 10 rows it is capped at 220, so no
        ' blank area shows under the last row.
        If CoachGrid.Height > (CoachGrid.RowCount * 22) Then
            CoachGrid.Height = (CoachGrid.RowCount * 22)
        End If

        imgHeader.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Takes no arguments; VB's relaxed delegate conversion lets AddHandler attach it to Click. It
    ''' rebuilds the grid with the current checkbox filter.
    ''' </summary>
    Private Sub chkPosition_Click()
        LoadCoachList()
    End Sub

    Private Sub butAdvance_Click(sender As Object, e As EventArgs) Handles butAdvance.Click
        Dim bMake As Boolean
        Dim P As Short
        Dim rsTemp As DAO.Recordset
        Dim dbwork As DAO.Database
        Dim dbPath As String
        Dim cRecruit As CRecruiting

        cRecruit = New CRecruiting

        ' Advancing first forces every assistant slot to be settled, then starts recruiting and
        ' posts the board meeting email to each human head coach and to the commissioner save.
        ' Finally it returns to the office screen and closes this form.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        bDisplayDesigned = True
        ' Both buttons stay disabled while processing runs. ScoutingCheck turns them back on only
        ' when it aborts because a human team still has a vacancy.
        butAdvance.Enabled = False
        butRunDay.Enabled = False

        ScoutingCheck()

        If bDisplayDesigned = False Then
            Exit Sub
        End If

        ' This call always runs once the vacancy check passes. A second call follows further down
        ' only when bMake stays False.
        cRecruit.InitializeRecruiting(True)

        ' bMake starts True for multiplayer leagues and becomes True when any head coach is human.
        ' Only when it is False does the second InitializeRecruiting call happen.
        If League.IsMPLeague Then
            bMake = True
        Else
            bMake = False
        End If

        For P = 1 To TeamList.Count
            ' Slot 1 holds the head coach, so each team is checked by its head coach's IsHuman
            ' flag.
            If CoachList.Item(TeamList.Item(P).GetCoachID(1)).IsHuman Then
                bMake = True

                ' Each human head coach has his own save file in the saves folder, named after his
                ' first and last name with a .coa extension. The email is appended there through
                ' DAO.
                dbPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(P).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(P).GetCoachID(1)).GetLastName & ".coa"
                dbwork = DAODBEngine_definst.OpenDatabase(dbPath, True, False, ";pwd=YOUR_DB_PASSWORD")
                rsTemp = dbwork.OpenRecordset("Emails")
                ' New row starts unread, with ActionNeeded 1 and ActionTaken 0 and type
                ' "petitionboard". The Day value 358 is the same one written to the commissioner
                ' email below.
                rsTemp.AddNew()
                rsTemp.Fields("From").Value = "Athletic Director"
                rsTemp.Fields("Subject").Value = "Meeting With The Board"
                rsTemp.Fields("Message").Value = "Coach - the school's board of directors is looking forward to meeting with you. It is an opportunity for you to request an increase in one of the three options below. There is no guarantee that the board will accept your request however." & vbNewLine & vbNewLine & "It is also the final week of recruiting so get out there and make sure we get the best recruits we can. Recruiting will be run when you choose one of the options below."
                rsTemp.Fields("Day").Value = 358
                rsTemp.Fields("CoachID").Value = TeamList.Item(P).GetCoachID(1)
                rsTemp.Fields("ActionNeeded").Value = 1
                rsTemp.Fields("ActionTaken").Value = 0
                rsTemp.Fields("Read").Value = 0
                rsTemp.Fields("Player").Value = 0
                rsTemp.Fields("TeamID").Value = CoachList.Item(TeamList.Item(P).GetCoachID(1)).TeamID
                rsTemp.Fields("Type").Value = "petitionboard"
                rsTemp.Update()
                rsTemp.Close()
                dbwork.Close()

                ' The email sound plays only for the coach whose save is currently loaded.
                If CoachList.Item(TeamList.Item(P).GetCoachID(1)).CoachID = League.CoachLoaded Then
                    PlayNonLoopSound(True, "\audio\interface\email.wav")
                End If
            End If
        Next P

        ' The commissioner save gets one matching email with CoachID 0 and no TeamID value,
        ' whatever number of human teams was found.
        dbPath = My.Application.Info.DirectoryPath & "\saves\commish.coa"
        dbwork = DAODBEngine_definst.OpenDatabase(dbPath, True, False, ";pwd=YOUR_DB_PASSWORD")
        rsTemp = dbwork.OpenRecordset("Emails")
        rsTemp.AddNew()
        rsTemp.Fields("From").Value = "DDS:CB2 Developer"
        rsTemp.Fields("Subject").Value = "Board Requests"
        rsTemp.Fields("Message").Value = "To process the individual team requests to the board make sure you have imported all board request files and click the >> button above to begin processing."
        rsTemp.Fields("Day").Value = 358
        rsTemp.Fields("CoachID").Value = 0
        rsTemp.Fields("ActionNeeded").Value = 1
        rsTemp.Fields("ActionTaken").Value = 0
        rsTemp.Fields("Read").Value = 0
        rsTemp.Fields("Player").Value = 0
        rsTemp.Fields("Type").Value = "petitionboard"
        rsTemp.Update()
        rsTemp.Close()
        dbwork.Close()

        If bMake = False Then
            cRecruit.InitializeRecruiting(True)
        End If

        ' A loaded coach returns to his office. With no coach loaded, the commissioner office
        ' rechecks its email.
        If League.CoachLoaded > 0 Then
            frmCoachOffice.DisplayCoach()
        Else
            frmCommishOffice.CheckEmail()
        End If

        Me.Close()
    End Sub

    Private Sub butCancel_Click(sender As Object, e As EventArgs) Handles butCancel.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' The text boxes are always reset. The stored offer is withdrawn only when it is for the
        ' coach now selected, so cancelling while looking at a different coach leaves the existing
        ' offer in place.
        txtContract.Text = 0
        txtYears.Text = 0

        If TeamList.Item(League.TeamLoaded).GetCoachOffering(iSelectedPosition) = iSelectedCoachID Then
            TeamList.Item(League.TeamLoaded).SetCoachOffering(0, iSelectedPosition)
            TeamList.Item(League.TeamLoaded).SetCoachOfferSalary(0, iSelectedPosition)
            TeamList.Item(League.TeamLoaded).SetCoachOfferYears(0, iSelectedPosition)
            DisplayCoachData()
        End If
    End Sub

    Private Sub butExport_Click(sender As Object, e As EventArgs) Handles butExport.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        CreateAsstCoachBinary()
    End Sub

    Private Sub butOffer_Click(sender As Object, e As EventArgs) Handles butOffer.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' Val returns 0 for empty or non-numeric text, so such input is rejected the same way as a
        ' typed zero. Years above 7 are also refused.
        If iSelectedCoachID <= 0 Then
            MsgBox("You must choose a coach first!")
            Exit Sub
        ElseIf Val(txtContract.Text) = 0 Then
            MsgBox("You must enter an amount larger than $0!")
            Exit Sub
        ElseIf Val(txtYears.Text) = 0 Then
            MsgBox("You must enter an amount larger than 0 years!")
            Exit Sub
        ElseIf Val(txtYears.Text) > 7 Then
            MsgBox("You cannot offer more than 7 years")
            Exit Sub
        End If

        ' Each slot holds one offer, so a new offer for the same position replaces the previous
        ' one.
        TeamList.Item(League.TeamLoaded).SetCoachOffering(iSelectedCoachID, iSelectedPosition)
        TeamList.Item(League.TeamLoaded).SetCoachOfferSalary(Val(txtContract.Text), iSelectedPosition)
        TeamList.Item(League.TeamLoaded).SetCoachOfferYears(Val(txtYears.Text), iSelectedPosition)

        ' DisplayCoach resets the text boxes: a fresh figure for proteges, 0 for others.
        ' DisplayCoachData then shows the offer just stored.
        DisplayCoach()
        DisplayCoachData()
    End Sub

    Private Sub butRunDay_Click(sender As Object, e As EventArgs) Handles butRunDay.Click
        Dim frm As frmPopup
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' One manual round runs computer offers and hiring, then rebuilds the screen. The buttons
        ' are disabled during the round so it cannot be started twice.
        butRunDay.Enabled = False
        butAdvance.Enabled = False

        frm = frmPopup
        frm.Show()
        frm.imgProgressBar.Width = 0
        frm.imgProgressBar.Visible = True
        ' The bar's total equals one step per team plus one per coach, because CoachingOffersCPU
        ' advances once per team and HireCoaches once per coach.
        iProgress = TeamList.Count + CoachList.Count
        iIncrements = 0
        ' Clearing frm only drops the local reference. Later lines use the frmPopup default
        ' instance directly.
        frm = Nothing
        PSDoevents()

        frmPopup.labMessage.Text = "Making Computer Offers..."
        CoachingOffersCPU()
        HireCoaches()

        PSDoevents()

        ' Rebuilds the vacancy list and grid, since hired coaches now have a TeamID and drop out
        ' of the free list.
        SetupForm()
        frmPopup.Close()

        butRunDay.Enabled = True
        butAdvance.Enabled = True
    End Sub

    Private Sub cmbPosition_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPosition.SelectedIndexChanged
        ' With ValueMember set to "Value", SelectedValue is the slot number 2 to 4 rather than the
        ' list index.
        iSelectedPosition = cmbPosition.SelectedValue
        DisplayCoachData()
    End Sub

    Private Sub InitializeGrid()
        Dim X As Integer

        ' Columns are added in the order that LoadCoachList's Rows.Add values follow, so both must
        ' change together.
        CoachDT.Columns.Add("Name", GetType(String))
        CoachDT.Columns.Add("Age", GetType(Short))
        CoachDT.Columns.Add("Offense", GetType(Short))
        CoachDT.Columns.Add("Defense", GetType(Short))
        CoachDT.Columns.Add("Recruiting", GetType(Short))
        CoachDT.Columns.Add("Scouting", GetType(Short))
        CoachDT.Columns.Add("Player Dev", GetType(Short))
        CoachDT.Columns.Add("Reputation", GetType(Short))
        CoachDT.Columns.Add("id", GetType(Short))
        CoachDT.Columns.Add("lname", GetType(String))
        CoachGridSource.DataSource = CoachDT
        CoachGrid.DataSource = CoachGridSource

        CoachGrid.Columns(0).Width = 220
        CoachGrid.Columns(1).Width = 100
        CoachGrid.Columns(2).Width = 105
        CoachGrid.Columns(3).Width = 110
        CoachGrid.Columns(4).Width = 115
        CoachGrid.Columns(5).Width = 135
        CoachGrid.Columns(6).Width = 150
        CoachGrid.Columns(7).Width = 51

        ' The id and lname columns are hidden but kept. Selection reads the id from column 8, and
        ' a click on the name header sorts by lname.
        For X = 8 To 9
            CoachGrid.Columns(X).Width = CoachGrid.Columns(X).MinimumWidth
            CoachGrid.Columns(X).Visible = False
        Next X

        ' The name column is left-aligned both in its header and in its cells.
        CoachGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        CoachGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub

    Private Sub SetupForm()
        Dim X As Integer
        Dim bShow As Boolean
        Dim tmpDesignAge As Integer
        Dim tmpStatic As Integer

        txtContract.Text = 0
        txtYears.Text = 0

        bShow = False
        iSelectedPosition = 0
        iSelectedCoachID = 0
        tmpStatic = 0
        labTeamName.Text = " "

        ' TeamLoaded 0 means no team is loaded. The editing controls are then disabled, and
        ' iAssistantCutOffs keeps whatever values it had before.
        If League.TeamLoaded > 0 Then
            ' Current plus historical prestige picks a cutoff tier. For example, 40 + 30 = 70
            ' falls in the 65 tier (300/250/200), so a coach with skill sum 260 is listed when the
            ' 1st Assistant box is checked but not when only the 2nd or 3rd box is.
            tmpDesignAge = TeamList.Item(League.TeamLoaded).CurrentPrestige + TeamList.Item(League.TeamLoaded).HistoricalPrestige
            If tmpDesignAge >= 80 Then
                iAssistantCutOffs(2) = 335
                iAssistantCutOffs(3) = 285
                iAssistantCutOffs(4) = 225
            ElseIf tmpDesignAge >= 65 Then
                iAssistantCutOffs(2) = 300
                iAssistantCutOffs(3) = 250
                iAssistantCutOffs(4) = 200
            ElseIf tmpDesignAge >= 50 Then
                iAssistantCutOffs(2) = 275
                iAssistantCutOffs(3) = 225
                iAssistantCutOffs(4) = 200
            ElseIf tmpDesignAge >= 40 Then
                iAssistantCutOffs(2) = 250
                iAssistantCutOffs(3) = 200
                iAssistantCutOffs(4) = 180
            ElseIf tmpDesignAge >= 30 Then
                iAssistantCutOffs(2) = 190
                iAssistantCutOffs(3) = 155
                iAssistantCutOffs(4) = 150
            Else
                iAssistantCutOffs(2) = 150
                iAssistantCutOffs(3) = 140
                iAssistantCutOffs(4) = 125
            End If

            lstPosition.Clear()

            ' The data source is removed before Items.Clear, because the Items collection of a
            ' bound ComboBox cannot be changed while DataSource is set.
            cmbPosition.DataSource = Nothing
            cmbPosition.Items.Clear()

            ' Only slots whose coach id is 0 become choices, so filled assistant positions cannot
            ' receive offers.
            For X = 2 To 4
                If TeamList.Item(League.TeamLoaded).GetCoachID(X) = 0 Then
                    tmpStatic = tmpStatic + 1
                    If X = 2 Then
                        lstPosition.Add(New ValueDescriptionPair(2, "1st Assistant"))
                    ElseIf X = 3 Then
                        lstPosition.Add(New ValueDescriptionPair(3, "2nd Assistant"))
                    ElseIf X = 4 Then
                        lstPosition.Add(New ValueDescriptionPair(4, "3rd Assistant"))
                    End If

                    bShow = True
                End If
            Next X

            ' DisplayMember and ValueMember are set before DataSource, so the binding shows the
            ' description and SelectedValue returns the slot number.
            With cmbPosition
                .DisplayMember = "Description"
                .ValueMember = "Value"
                .DataSource = lstPosition
            End With

            If bShow Then
                cmbPosition.Enabled = True
                ' Selecting index 0 raises SelectedIndexChanged, which sets iSelectedPosition to
                ' the first vacant slot and shows any existing offer for it.
                cmbPosition.SelectedIndex = 0
                butOffer.Enabled = True
                butCancel.Enabled = True
                butExport.Enabled = True
            Else
                cmbPosition.Enabled = False
                butOffer.Enabled = False
                butCancel.Enabled = False
                butExport.Enabled = False
            End If

            ' The contract and years boxes are enabled whenever a team is loaded, even when no
            ' slot is vacant.
            txtContract.Enabled = True
            txtYears.Enabled = True

            ' The logo path is the league logo folder joined with the team's logo file. A missing
            ' file leaves the picture empty.
            If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
                imgLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
            Else
                imgLogo.Image = Nothing
            End If

            labTeamName.Text = TeamList.Item(League.TeamLoaded).GetSchoolName
        Else
            cmbPosition.Enabled = False
            butOffer.Enabled = False
            txtContract.Enabled = False
            txtYears.Enabled = False
            imgLogo.Image = Nothing
        End If

        ' The detail panel is cleared, and the skill bars shrink to zero width until a coach is
        ' selected.
        labTeamOffer.Text = " "
        labCoachToHire.Text = " "
        labAmbition.Text = " "
        labCoachAge.Text = " "
        labOffense.Text = " "
        labDefense.Text = " "
        labRecruiting.Text = " "
        labScouting.Text = " "
        labPlayerDev.Text = " "

        imgOffense.Width = 0
        imgDefense.Width = 0
        imgRecruiting.Width = 0
        imgScouting.Width = 0
        imgPlayerDev.Width = 0
        imgCoach.Image = Nothing

        iSelectedCoachID = 0

        ' The grid is refilled last, using the cutoffs set above and the current checkbox states.
        LoadCoachList()
        CoachGrid.Visible = True
    End Sub

    Private Sub LoadCoachList()
        Dim X As Short
        Dim tmpSum As Short
        Dim bQue As Boolean
        Dim iX As Short
        Dim iShown As Short

        ' Clear removes the rows but keeps the columns built by InitializeGrid.
        CoachDT.Clear()

        iShown = 0

        ' Only coaches with TeamID 0 and not human are candidates. Each candidate needs a skill
        ' sum at or below the cutoff of at least one checked slot. For example, with cutoffs
        ' 300/250/200 and a sum of 240, checking only box 4 hides the coach, while checking box 3
        ' shows him.
        For X = 1 To CoachList.Count
            If CoachList.Item(X).TeamID = 0 And CoachList.Item(X).IsHuman = False Then
                tmpSum = CoachList.Item(X).GetOffSkill(1) + CoachList.Item(X).GetDefSkill(1) + CoachList.Item(X).GetDevPlayer(1) + CoachList.Item(X).GetRecruiting(1) + CoachList.Item(X).GetScouting(1)
                bQue = False
                For iX = 2 To 4
                    If chkPosition(iX).Checked Then
                        If tmpSum <= iAssistantCutOffs(iX) Then
                            bQue = True
                        End If
                    End If
                Next iX

                ' A protege ignores the checkbox and cutoff filter entirely. He is listed only
                ' when his UniqueCID appears in one of slots 1 to 100 of the loaded team's head
                ' coach protege list.
                If CoachList.Item(X).IsProtege Then
                    bQue = False
                    For iX = 1 To 100
                        If CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachID(1)).GetProteges(iX) = CoachList.Item(X).UniqueCID Then
                            bQue = True
                        End If
                    Next iX
                End If

                If bQue Then
                    iShown = iShown + 1
                End If
            End If
        Next X

        ' When the counting pass finds no one, the table stays empty after the Clear above.
        If iShown <= 0 Then
            Exit Sub
        End If

        If iShown > 0 Then
            ' The second pass repeats the same filter and adds a row for each coach that passes.
            For X = 1 To CoachList.Count
                If CoachList.Item(X).TeamID = 0 And CoachList.Item(X).IsHuman = False Then
                    tmpSum = CoachList.Item(X).GetOffSkill(1) + CoachList.Item(X).GetDefSkill(1) + CoachList.Item(X).GetDevPlayer(1) + CoachList.Item(X).GetRecruiting(1) + CoachList.Item(X).GetScouting(1)
                    bQue = False
                    For iX = 2 To 4
                        If chkPosition(iX).Checked Then
                            If tmpSum <= iAssistantCutOffs(iX) Then
                                bQue = True
                            End If
                        End If
                    Next iX

                    If CoachList.Item(X).IsProtege Then
                        bQue = False
                        For iX = 1 To 100
                            If CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachID(1)).GetProteges(iX) = CoachList.Item(X).UniqueCID Then
                                bQue = True
                            End If
                        Next iX
                    End If

                    If bQue Then
                        iShown = iShown + 1

                        With CoachList.Item(X)
                            ' Values follow the column order. Reputation is CurrentRep plus
                            ' HistoricalRep, column 8 holds CoachID, and lname holds the last name
                            ' for sorting.
                            CoachDT.Rows.Add(.GetFirstName & " " & .GetLastName, .CoachAge, .GetOffSkill(1), .GetDefSkill(1), .GetRecruiting(1), .GetScouting(1), .GetDevPlayer(1), .CurrentRep + .HistoricalRep, .CoachID, .GetLastName)
                        End With
                    End If
                End If
            Next X
        End If
    End Sub

    Private Sub DisplayCoach()
        Dim iTIScore As Short
        Dim tmpPos As Integer
        Dim tmpCoach As clsCoach

        ' A protege's salary is computed here and locked in the text box. Any other coach starts
        ' at 0 with the box left editable.
        If CoachList.Item(iSelectedCoachID).IsProtege Then
            iTIScore = CoachList.Item(iSelectedCoachID).GetOffSkill(1) + CoachList.Item(iSelectedCoachID).GetDefSkill(1) + CoachList.Item(iSelectedCoachID).GetDevPlayer(1) + CoachList.Item(iSelectedCoachID).GetRecruiting(1) + CoachList.Item(iSelectedCoachID).GetScouting(1)
            If iSelectedPosition = 2 Then
                If TeamList.Item(League.TeamLoaded).CurrentPrestige + TeamList.Item(League.TeamLoaded).HistoricalPrestige >= 50 Then
                    ' Int(score * 500 / 1000) * 1000 rounds score * 500 down to whole thousands.
                    ' Int(Rnd() * 10000) - 2000 lies from -2000 to 7999, and after dividing by
                    ' 1000 Int floors it to -2 through 7 thousands. For example, a score of 250 in
                    ' slot 2 with prestige 50 or more gives 125000 plus -2000 to 7000.
                    tmpPos = Int(iTIScore * 500 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                Else
                    tmpPos = Int(iTIScore * 350 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                End If
            ElseIf iSelectedPosition = 3 Then
                tmpPos = Int(iTIScore * 250 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
            Else
                tmpPos = Int(iTIScore * 100 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
            End If

            txtContract.Text = tmpPos
            txtContract.Enabled = False
            txtYears.Text = "0"
        Else
            txtContract.Text = "0"
            txtContract.Enabled = True
            txtYears.Text = "0"
        End If

        ' The header panel shows the coach's photo, name, age, ambition and five skill values with
        ' bars.
        tmpCoach = CoachList.Item(iSelectedCoachID)

        ' The old image is disposed only after the new one is assigned, which releases the file
        ' that Image.FromFile keeps locked.
        Dim tmpOldImage As Image = imgCoach.Image
        imgCoach.Image = Image.FromFile(League.GetCoachPhotoPath & tmpCoach.GetCoachPhoto)
        If tmpOldImage IsNot Nothing Then tmpOldImage.Dispose()
        labCoachToHire.Text = tmpCoach.GetFirstName & " " & tmpCoach.GetLastName

        labCoachAge.Text = tmpCoach.CoachAge
        ' Ambition 5 down to 2 map to their labels, and any other value shows "Very Low".
        If tmpCoach.Ambition = 5 Then
            labAmbition.Text = "Very High"
        ElseIf tmpCoach.Ambition = 4 Then
            labAmbition.Text = "High"
        ElseIf tmpCoach.Ambition = 3 Then
            labAmbition.Text = "Average"
        ElseIf tmpCoach.Ambition = 2 Then
            labAmbition.Text = "Low"
        Else
            labAmbition.Text = "Very Low"
        End If


        ' Bars are 75 pixels wide at skill 100 and truncated. For example, skill 60 gives 45
        ' pixels.
        imgOffense.Width = Int(tmpCoach.GetOffSkill(1) / 100 * 75)
        imgDefense.Width = Int(tmpCoach.GetDefSkill(1) / 100 * 75)
        imgRecruiting.Width = Int(tmpCoach.GetRecruiting(1) / 100 * 75)
        imgScouting.Width = Int(tmpCoach.GetScouting(1) / 100 * 75)
        imgPlayerDev.Width = Int(tmpCoach.GetDevPlayer(1) / 100 * 75)

        labOffense.Text = tmpCoach.GetOffSkill(1)
        labDefense.Text = tmpCoach.GetDefSkill(1)
        labRecruiting.Text = tmpCoach.GetRecruiting(1)
        labScouting.Text = tmpCoach.GetScouting(1)
        labPlayerDev.Text = tmpCoach.GetDevPlayer(1)

        tmpCoach = Nothing
    End Sub

    Private Sub DisplayCoachData()
        labTeamOffer.Text = " "

        ' Shows the loaded team's stored offer for the selected slot as "First Last N yrs. /
        ' $salary". The salary uses format "0,000", so 125000 shows as 125,000.
        If TeamList.Item(League.TeamLoaded).GetCoachOffering(iSelectedPosition) > 0 Then
            labTeamOffer.Text = CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachOffering(iSelectedPosition)).GetFirstName & " " & CoachList.Item(TeamList.Item(League.TeamLoaded).GetCoachOffering(iSelectedPosition)).GetLastName & " " & TeamList.Item(League.TeamLoaded).GetCoachOfferYears(iSelectedPosition) & " yrs. / $" & Format(TeamList.Item(League.TeamLoaded).GetCoachOfferSalary(iSelectedPosition), "0,000")
        End If
    End Sub

    Private Sub CoachingOffersCPU()
        Dim X, P As Short
        Dim tmpCoachOffered, tmpSum, tmpCoachID As Short
        Dim tmpMiss As Short
        Dim tmpCutoff As Short
        Dim tmpSalary As Integer
        Dim Y As Short
        Dim bOffered As Boolean

        For P = 1 To TeamList.Count
            ' Teams are handled here when they are not human-owned, when AutoOffseason is on, or
            ' when their head coach is not human. Others make offers through this form.
            If Not TeamList.Item(P).HumanOwned Or League.AutoOffseason Or Not CoachList.Item(TeamList.Item(P).GetCoachID(1)).IsHuman Then
                ' tmpMiss holds the team's prestige sum, which picks both the slot cutoff and the
                ' salary band.
                tmpMiss = TeamList.Item(P).CurrentPrestige + TeamList.Item(P).HistoricalPrestige
                For X = 2 To 4
                    If TeamList.Item(P).GetCoachID(X) = 0 Then
                        'their assistant coaching positions are vacant
                        'so we want to offer a coach to fill it
                        If tmpMiss >= 80 Then
                            If X = 2 Then
                                tmpCutoff = 350
                            ElseIf X = 3 Then
                                tmpCutoff = 300
                            Else
                                tmpCutoff = 250
                            End If
                        ElseIf tmpMiss >= 65 Then
                            If X = 2 Then
                                tmpCutoff = 315
                            ElseIf X = 3 Then
                                tmpCutoff = 275
                            Else
                                tmpCutoff = 225
                            End If
                        ElseIf tmpMiss >= 50 Then
                            If X = 2 Then
                                tmpCutoff = 290
                            ElseIf X = 3 Then
                                tmpCutoff = 240
                            Else
                                tmpCutoff = 215
                            End If
                        ElseIf tmpMiss >= 40 Then
                            If X = 2 Then
                                tmpCutoff = 270
                            ElseIf X = 3 Then
                                tmpCutoff = 225
                            Else
                                tmpCutoff = 200
                            End If
                        ElseIf tmpMiss >= 30 Then
                            If X = 2 Then
                                tmpCutoff = 230
                            ElseIf X = 3 Then
                                tmpCutoff = 190
                            Else
                                tmpCutoff = 175
                            End If
                        Else
                            If X = 2 Then
                                tmpCutoff = 190
                            ElseIf X = 3 Then
                                tmpCutoff = 180
                            Else
                                tmpCutoff = 170
                            End If
                        End If

                        bOffered = False
                        tmpCoachID = 0
                        tmpCoachOffered = 0

                        ' The best free, non-human, non-protege coach is the one whose skill sum
                        ' plus a random 1 to 15 is highest while staying at or below the cutoff.
                        ' For example, with prestige 70 and slot 3 the cutoff is 275; randomized
                        ' sums of 260 and 270 pick the 270 coach.
                        For Y = 1 To CoachList.Count
                            'assistant coach is not on a team, is not human and is not a protege
                            If CoachList.Item(Y).TeamID = 0 And CoachList.Item(Y).IsHuman = False And CoachList.Item(Y).IsProtege = False Then
                                tmpSum = CoachList.Item(Y).GetOffSkill(1) + CoachList.Item(Y).GetDefSkill(1) + CoachList.Item(Y).GetDevPlayer(1) + CoachList.Item(Y).GetRecruiting(1) + CoachList.Item(Y).GetScouting(1) + Int(Rnd() * 15) + 1
                                If tmpSum <= tmpCutoff Then
                                    ' The comparison is strictly greater, so on equal randomized
                                    ' sums the coach earlier in CoachList is kept.
                                    If tmpSum > tmpCoachOffered Then
                                        'offer the coach the highest quality coach we can
                                        tmpCoachOffered = tmpSum
                                        tmpCoachID = CoachList.Item(Y).CoachID
                                    End If
                                End If
                            End If
                        Next Y
                        ' When the next lower slot is filled, its coach's raw skill sum, without
                        ' the random bonus, is compared with the candidate's. Within 10 points,
                        ' that assistant is promoted instead. With no candidate tmpCoachOffered is
                        ' 0, so any filled lower slot is promoted.
                        If X < 4 Then
                            If TeamList.Item(P).GetCoachID(X + 1) > 0 Then
                                'Team in slot higher rated - should the one they are considering bump him
                                tmpSum = CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).GetOffSkill(1) + CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).GetDefSkill(1) + CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).GetDevPlayer(1) + CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).GetRecruiting(1) + CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).GetScouting(1)
                                If tmpSum >= tmpCoachOffered - 10 Then
                                    'tmpSum is within 10 points of the replacement
                                    tmpCoachID = TeamList.Item(P).GetCoachID(X + 1)
                                    tmpCoachOffered = tmpSum
                                    bOffered = True
                                End If
                            End If
                        End If
                        If tmpCoachID > 0 Then
                            'Only need to make an offer if we picked a coach
                            If bOffered Then
                                'bump a coach up the chain rather than offer a new coach
                                CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).ContractPerYear = Int(CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).ContractPerYear * 1.05)
                                CoachList.Item(TeamList.Item(P).GetCoachID(X + 1)).Level = X
                                ' The coach moves up and his old slot is cleared. Because X counts
                                ' upward, that vacancy is handled on the next pass of this same
                                ' loop.
                                TeamList.Item(P).SetCoachID(TeamList.Item(P).GetCoachID(X + 1), X)
                                TeamList.Item(P).SetCoachID(0, X + 1)
                            Else
                                If X = 2 Then
                                    If tmpMiss >= 80 Then
                                        'using math here to make the offer numbers nicer
                                        tmpSalary = Int(tmpCoachOffered * 500 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                    ElseIf tmpMiss >= 30 Then
                                        tmpSalary = Int(tmpCoachOffered * 350 / 1000) * 1000 + Int((Int(Rnd() * 6000) - 2000) / 1000) * 1000
                                    Else
                                        tmpSalary = Int(tmpCoachOffered * 250 / 1000) * 1000 + Int((Int(Rnd() * 5000) - 2000) / 1000) * 1000
                                    End If
                                ElseIf X = 3 Then
                                    tmpSalary = Int(tmpCoachOffered * 250 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                Else
                                    tmpSalary = Int(tmpCoachOffered * 100 / 1000) * 1000 + Int((Int(Rnd() * 10000) - 2000) / 1000) * 1000
                                End If

                                ' Any earlier offer in this slot is overwritten. The offer runs
                                ' for as many years as the head coach's ContractYears.
                                TeamList.Item(P).SetCoachOffering(tmpCoachID, X)
                                TeamList.Item(P).SetCoachOfferSalary(tmpSalary, X)
                                TeamList.Item(P).SetCoachOfferYears(CoachList.Item(TeamList.Item(P).GetCoachID(1)).ContractYears, X)
                            End If
                        End If
                    End If
                Next X
            End If
            ' The bar advances once per team, including teams that were skipped.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next P
    End Sub

    Private Sub HireCoaches()
        'loop through all the teams, then go through the assistant coaching positions
        'see if they have hired someone
        'call it top down - starting with first assistants
        'see if we can hire a coach based on their offer and availability
        Dim X As Short
        Dim iX, iY, iP, iZ As Short
        Dim tmpMiss As Integer
        Dim tmpOffer As Integer
        Dim tmpSum As Short
        Dim tmpCutoff As Integer
        Dim tmpOfferID As Short

        PSDoevents()
        frmPopup.labMessage.Text = "Making Coach Decisions..."
        txtSignings.Text = ""

        ' Each free, non-human coach weighs his offers. An offer's value is years times salary
        ' times prestige / 100, or times 0.01 when prestige is 0 or less. For example, 3 years at
        ' 90000 from a team with prestige 70 scores 189000.
        For X = 1 To CoachList.Count
            If CoachList.Item(X).TeamID = 0 And CoachList.Item(X).IsHuman = False Then
                'look through coaches who want to get on a team
                tmpOfferID = 0
                iP = 0
                tmpMiss = 0
                For iX = 2 To 4
                    For iY = 1 To TeamList.Count
                        If TeamList.Item(iY).GetCoachOffering(iX) = CoachList.Item(X).CoachID Then
                            'this team has made an offer for the coach
                            If TeamList.Item(iY).CurrentPrestige + TeamList.Item(iY).HistoricalPrestige > 0 Then
                                tmpOffer = TeamList.Item(iY).GetCoachOfferYears(iX) * TeamList.Item(iY).GetCoachOfferSalary(iX) * ((TeamList.Item(iY).CurrentPrestige + TeamList.Item(iY).HistoricalPrestige) / 100)
                            Else
                                tmpOffer = TeamList.Item(iY).GetCoachOfferYears(iX) * TeamList.Item(iY).GetCoachOfferSalary(iX) * 0.01
                            End If

                            ' The comparison is strictly greater, so equal values go to the team
                            ' earlier in TeamList.
                            If tmpOffer > tmpMiss Then
                                'we found a higher all around contract with this team
                                iP = iX
                                tmpMiss = tmpOffer
                                tmpOfferID = TeamList.Item(iY).TeamID
                            End If
                        End If
                    Next iY

                    ' Setting iX to 4 ends the slot loop. Any offer for a higher assistant slot
                    ' therefore wins over every offer for a lower one, whatever its value.
                    If tmpOfferID > 0 Then
                        'bail out and don't look for offers with lower pay
                        iX = 4
                    End If
                Next iX

                ' The hire relies on TeamID matching the team's position in TeamList, because
                ' tmpOfferID is used as a TeamList index below.
                If tmpOfferID > 0 Then
                    'get the sum of good attributes
                    With CoachList.Item(X)
                        tmpSum = .GetOffSkill(1) + .GetDefSkill(1) + .GetDevPlayer(1) + .GetRecruiting(1) + .GetScouting(1)
                    End With
                    'see if the Assistant accepts the job depending on position and team prestige
                    If iP = 2 Then
                        If TeamList.Item(tmpOfferID).CurrentPrestige + TeamList.Item(tmpOfferID).HistoricalPrestige >= 80 Then
                            tmpCutoff = Int(tmpSum * 500 / 1000) * 1000 + 8000
                        ElseIf TeamList.Item(tmpOfferID).CurrentPrestige + TeamList.Item(tmpOfferID).HistoricalPrestige >= 30 Then
                            tmpCutoff = Int(tmpSum * 350 / 1000) * 1000 + 8000
                        Else
                            tmpCutoff = Int(tmpSum * 250 / 1000) * 1000 + 6000
                        End If
                    ElseIf iP = 3 Then
                        tmpCutoff = Int(tmpSum * 250 / 1000) * 1000 + 6000
                    ElseIf iP = 4 Then
                        tmpCutoff = Int(tmpSum * 100 / 1000) * 1000 + 4000
                    End If

                    ' The offer is accepted at 75% of the expected salary or more. For the 95000
                    ' example, that means 71250 or more.
                    If TeamList.Item(tmpOfferID).GetCoachOfferSalary(iP) >= (tmpCutoff * 0.75) Then
                        'Hire the Coach!
                        CoachList.Item(X).TeamID = tmpOfferID
                        CoachList.Item(X).ContractPerYear = TeamList.Item(tmpOfferID).GetCoachOfferSalary(iP)
                        CoachList.Item(X).ContractYears = TeamList.Item(tmpOfferID).GetCoachOfferYears(iP)
                        CoachList.Item(X).Level = iP
                        If iP = 1 And CoachList.Item(X).Mentor > 0 Then
                            'mentors do not leave protege's behind when they leave
                            'so assign the proteges to the mentor again
                            For iY = 1 To CoachList.Count
                                If CoachList.Item(iY).UniqueCID = CoachList.Item(X).Mentor Then
                                    For iZ = 1 To 100
                                        If CoachList.Item(iY).GetProteges(iZ) = 0 Then
                                            'found an open proteges slot
                                            CoachList.Item(iY).SetProteges(CShort(CoachList.Item(X).UniqueCID), iZ)
                                            iZ = 100
                                        End If
                                    Next iZ
                                    iY = CoachList.Count
                                End If
                            Next iY
                        Else
                            ' The new assistant's Mentor becomes the UniqueCID of the team's head
                            ' coach, when slot 1 is filled.
                            If TeamList.Item(tmpOfferID).GetCoachID(1) > 0 Then
                                CoachList.Item(X).Mentor = CoachList.Item(TeamList.Item(tmpOfferID).GetCoachID(1)).UniqueCID
                            End If
                        End If

                        ' The coach fills the slot, and the slot number minus 1 gives the
                        ' assistant number shown in the signings text.
                        TeamList.Item(tmpOfferID).SetCoachID(CoachList.Item(X).CoachID, iP)
                        'notify the user of the newly hired coach
                        txtSignings.Text = txtSignings.Text & vbNewLine & CoachList.Item(X).GetFirstName & " " & CoachList.Item(X).GetLastName & " takes the job of assistant number " & iP - 1 & " with " & TeamList.Item(tmpOfferID).GetSchoolName

                    End If
                End If
            End If
            ' The bar advances once per coach, matching the CoachList part of iProgress.
            iIncrements = iIncrements + 1
            frmPopup.MoveBar()
        Next X
    End Sub

    Private Sub ScoutingCheck()
        Dim bContinue As Boolean
        Dim frm As frmPopup
        Dim X, Y As Integer
        Dim iVacant, iLastVacant, iStalled As Integer

        bContinue = False
        ' With a start value of -1, the first round can never count as a stall. iStalled starts at
        ' Integer's default of 0.
        iLastVacant = -1

        ' Rounds of computer offers and hiring repeat until one of three things happens. Either no
        ' slot 2 to 4 is vacant, a human-owned team has a vacancy, or 30 rounds in a row fail to
        ' lower the vacancy count.
        Do While bContinue = False
            frm = frmPopup
            frm.Show()
            frm.imgProgressBar.Width = 0
            frm.imgProgressBar.Visible = True
            iProgress = TeamList.Count + CoachList.Count
            iIncrements = 0
            frm = Nothing
            PSDoevents()

            frmPopup.labMessage.Text = "Making Computer Offers..."
            CoachingOffersCPU()
            HireCoaches()

            PSDoevents()
            frmPopup.Close()

            bContinue = True
            iVacant = 0

            ' Every team's assistant slots are counted. Any vacancy clears bContinue, so another
            ' round runs.
            For X = 1 To TeamList.Count
                For Y = 2 To 4
                    If TeamList.Item(X).GetCoachID(Y) = 0 Then
                        'coaching position is vacant
                        iVacant = iVacant + 1
                        bContinue = False
                        ' A human-owned vacancy stops everything. It shows one message, vetoes the
                        ' advance through bDisplayDesigned and turns the buttons back on.
                        If TeamList.Item(X).HumanOwned Then
                            MsgBox("Your team still needs to hire one or more assistant coaches")
                            bDisplayDesigned = False
                            bContinue = True
                            ' Setting Y and X to their limits makes both Next statements step past
                            ' the end, which leaves the count loops at once.
                            Y = 4
                            X = TeamList.Count
                            butAdvance.Enabled = True
                            butRunDay.Enabled = True
                        End If
                    End If
                Next Y
            Next X

            ' A round can fill nothing by chance (the pick adds 1 to 15 points), so only 30 such
            ' rounds in a row end the loop.
            If iLastVacant >= 0 And iVacant >= iLastVacant Then iStalled = iStalled + 1 Else iStalled = 0
            ' The stall limit only ends the loop when vacancies remain. In that case butAdvance
            ' goes on with those slots still empty.
            If bContinue = False And iStalled >= 30 Then
                bContinue = True
            End If
            iLastVacant = iVacant
        Loop

    End Sub

    Private Sub CoachGrid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CoachGrid.CellClick
        ' RowIndex -1 is the header row, which has no coach. Column 8 holds the hidden CoachID.
        If e.RowIndex > -1 Then
            iSelectedCoachID = CoachGrid.Item(8, e.RowIndex).Value

            If iSelectedCoachID > 0 Then
                DisplayCoach()
            End If

        End If
    End Sub

    Private Sub CoachGrid_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles CoachGrid.CellDoubleClick
        If e.RowIndex > -1 Then
            ' A double-click opens the coach card for that CoachID. The card is hidden while
            ' FormatCard rebuilds it and ShowCard then displays it.
            If CoachGrid.Item(8, e.RowIndex).Value > 0 Then
                frmCoachCard.txtCID.Text = CoachGrid.Item(8, e.RowIndex).Value
                frmCoachCard.Visible = False
                frmCoachCard.FormatCard()
                frmCoachCard.ShowCard(0, False)
            End If
        End If

    End Sub

    Private Sub CoachGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles CoachGrid.ColumnHeaderMouseClick
        ' Only the name header sorts here. It sorts by the hidden lname column, because the Name
        ' column holds "First Last".
        If e.ColumnIndex = 0 Then
            CoachGrid.Sort(CoachGrid.Columns("lname"), ComponentModel.ListSortDirection.Ascending)
        End If
    End Sub

    Private Sub CoachGrid_SelectionChanged(sender As Object, e As EventArgs) Handles CoachGrid.SelectionChanged
        ' The checks skip selection changes while the grid is hidden or has no current row.
        ' Keyboard moves also refresh the detail panel through this handler.
        If CoachGrid.Visible = True AndAlso CoachGrid.CurrentRow IsNot Nothing Then
            iSelectedCoachID = CoachGrid.Item(8, CoachGrid.CurrentRow.Index).Value

            If iSelectedCoachID > 0 Then
                DisplayCoach()
            End If
        End If
    End Sub
End Class
