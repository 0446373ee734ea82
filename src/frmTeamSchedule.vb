' Shows one team's season schedule in a grid, with a header logo, a next-game panel and a
' last-three-results panel, and lets the user pick a conference and then a team. Load moves the
' overlay controls onto their picture boxes, builds the grid's DataTable and binds an alphabetised
' conference list. Choosing a conference rebuilds the sorted team list. Choosing a team sets
' League.TeamLoaded and calls Load_Logo, which rebuilds every grid row and both panels from
' ScheduleList. Two flags hold back team-change and Resize handling until Load has finished, and
' double-clicking a past game opens its box score.
Imports FlexBagLib

Public Class frmTeamSchedule

    ''' <summary>
    ''' Stays False while Load fills the combos, so selection changes raised during filling cannot
    ''' overwrite League.TeamLoaded or redraw the view early.
    ''' </summary>
    Private fullyLoadedForm As Boolean
    ''' <summary>
    ''' Becomes True only at the end of Load; until then the Resize handler does nothing.
    ''' </summary>
    Private boolFormDisplayed As Boolean
    ''' <summary>
    ''' Holds the ValueDescriptionPair items bound to cmbConferences. It is cleared and refilled
    ''' rather than replaced.
    ''' </summary>
    Private ConferenceSource As New ArrayList
    ''' <summary>
    ''' Holds the ValueDescriptionPair items bound to cmbTeams. It is rebuilt on every conference
    ''' change.
    ''' </summary>
    Private TeamSource As New ArrayList
    ''' <summary>
    ''' Backs ScheduleGrid through ScheduleGridSource. Its columns are added once in Load, and
    ''' Load_Logo clears and refills its rows for each team.
    ''' </summary>
    Private gridSource As New DataTable

    Private Sub frmTeamSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strCurrent As String
        Dim i, j As Short
        Dim lngMin As Short
        ' Both arrays hold 36 slots but are filled from index 1, so they fit at most 35
        ' conferences and slot 0 stays unused.
        Dim confList(35) As String
        Dim confIDList(35) As Short


        ' Set up our cheating method...
        sActiveForm = ""
        fullyLoadedForm = False
        boolFormDisplayed = False

        ' Stuff stolen from our last successful form -- !HOW MANY OF THESE DO WE NEED!?!?!?
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader
        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        picSchedHead.Location = picSchedBase.PointToClient(Me.PointToScreen(picSchedHead.Location))
        picSchedHead.Parent = picSchedBase

        labDate.Location = picNextGame.PointToClient(Me.PointToScreen(labDate.Location))
        labDate.Parent = picNextGame
        imgNextHome.Location = picNextGame.PointToClient(Me.PointToScreen(imgNextHome.Location))
        imgNextHome.Parent = picNextGame
        imgNextAway.Location = picNextGame.PointToClient(Me.PointToScreen(imgNextAway.Location))
        imgNextAway.Parent = picNextGame
        labNextAway.Location = picNextGame.PointToClient(Me.PointToScreen(labNextAway.Location))
        labNextAway.Parent = picNextGame
        labNextAwayRec.Location = picNextGame.PointToClient(Me.PointToScreen(labNextAwayRec.Location))
        labNextAwayRec.Parent = picNextGame
        labNextHome.Location = picNextGame.PointToClient(Me.PointToScreen(labNextHome.Location))
        labNextHome.Parent = picNextGame
        labNextHomeRec.Location = picNextGame.PointToClient(Me.PointToScreen(labNextHomeRec.Location))
        labNextHomeRec.Parent = picNextGame

        labLastDate1.Location = picLast3.PointToClient(Me.PointToScreen(labLastDate1.Location))
        labLastDate1.Parent = picLast3
        labLastDate2.Location = picLast3.PointToClient(Me.PointToScreen(labLastDate2.Location))
        labLastDate2.Parent = picLast3
        labLastDate3.Location = picLast3.PointToClient(Me.PointToScreen(labLastDate3.Location))
        labLastDate3.Parent = picLast3
        labLastResult1.Location = picLast3.PointToClient(Me.PointToScreen(labLastResult1.Location))
        labLastResult1.Parent = picLast3
        labLastResult2.Location = picLast3.PointToClient(Me.PointToScreen(labLastResult2.Location))
        labLastResult2.Parent = picLast3
        labLastResult3.Location = picLast3.PointToClient(Me.PointToScreen(labLastResult3.Location))
        labLastResult3.Parent = picLast3
        imgLast1.Location = picLast3.PointToClient(Me.PointToScreen(imgLast1.Location))
        imgLast1.Parent = picLast3
        imgLast2.Location = picLast3.PointToClient(Me.PointToScreen(imgLast2.Location))
        imgLast2.Parent = picLast3
        imgLast3.Location = picLast3.PointToClient(Me.PointToScreen(imgLast3.Location))
        imgLast3.Parent = picLast3

        ' Set up the grid...
        gridSource.Columns.Add("Date", GetType(String))
        gridSource.Columns.Add("Opponent", GetType(String))
        gridSource.Columns.Add("Result", GetType(String))
        gridSource.Columns.Add("Attend", GetType(String))
        gridSource.Columns.Add("gameid", GetType(Short))
        gridSource.Columns.Add("gameday", GetType(Short))
        gridSource.Columns.Add("oppid", GetType(Short))
        Me.ScheduleGridSource.DataSource = Me.gridSource
        ScheduleGrid.DataSource = Me.ScheduleGridSource
        ' 525 × 0.2377 = 124.79, which becomes about 125 px once converted to the Integer width.
        Me.ScheduleGrid.Columns(0).Width = 525 * 0.2377
        Me.ScheduleGrid.Columns(1).Width = 192
        Me.ScheduleGrid.Columns(2).Width = 74
        Me.ScheduleGrid.Columns(3).Width = Me.ScheduleGrid.Columns(3).MinimumWidth
        Me.ScheduleGrid.Columns(4).Width = Me.ScheduleGrid.Columns(4).MinimumWidth
        Me.ScheduleGrid.Columns(5).Width = Me.ScheduleGrid.Columns(5).MinimumWidth

        ' These hidden columns carry the lookup keys used by the next-game search, the last-three
        ' panel and the double-click handler.
        Me.ScheduleGrid.Columns(3).Visible = False
        Me.ScheduleGrid.Columns(4).Visible = False
        Me.ScheduleGrid.Columns(5).Visible = False
        Me.ScheduleGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.ScheduleGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.ScheduleGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        Me.ScheduleGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' The DataSource is detached before Items.Clear, because a ComboBox refuses direct Items
        ' changes while it is data-bound.
        ConferenceSource.Clear()
        Me.cmbConferences.DataSource = Nothing
        Me.cmbConferences.Items.Clear()

        ' ConferenceList is indexed from 1, so names and IDs are copied into the parallel arrays
        ' at the same positions.
        For i = 1 To ConferenceList.Count
            confList(i) = ConferenceList.Item(i).GetConfName
            confIDList(i) = ConferenceList.Item(i).ConferenceID
        Next i

        ' Alpha sort that list
        For i = 1 To ConferenceList.Count
            For j = 1 To ConferenceList.Count - 1
                If confList(j) > confList(j + 1) Then
                    strCurrent = confList(j)
                    confList(j) = confList(j + 1)
                    confList(j + 1) = strCurrent
                    lngMin = confIDList(j)
                    confIDList(j) = confIDList(j + 1)
                    confIDList(j + 1) = lngMin
                End If
            Next j
        Next i

        For i = 1 To ConferenceList.Count
            strCurrent = confList(i)
            ConferenceSource.Add(New ValueDescriptionPair(confIDList(i), strCurrent))
        Next i

        ' DisplayMember and ValueMember are set before DataSource, so the binding uses them at
        ' once and SelectedValue returns the conference ID.
        With Me.cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ConferenceSource
        End With

        ' The loop above leaves i at ConferenceList.Count + 1, so this runs from 0 to Count - 1.
        ' With 12 conferences, i is 13 and indexes 0..11 are checked. Selecting the loaded team's
        ' conference raises cmbConferences_SelectedIndexChanged, which fills the team combo.
        For i = 0 To i - 2
            If Me.ConferenceSource(i).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                Me.cmbConferences.SelectedIndex = i
            End If
        Next i

        ' Set only after both combos are filled, so the selection changes above did not reach
        ' Load_Logo. The explicit call below draws the team that was already loaded.
        fullyLoadedForm = True

        Load_Logo()

        ' Show me!
        Me.MdiParent = frmBackground ' Set main background form...
        Me.Dock = DockStyle.Fill

        ' Called directly because boolFormDisplayed is still False, so Resize events raised by
        ' docking were ignored. Setting the flag afterwards lets later resizes relayout the form.
        Form_Resize()
        boolFormDisplayed = True
    End Sub

    ''' <summary>
    ''' Resize event entry point. It forwards to the parameterless overload once Load has finished.
    ''' </summary>
    Private Sub Form_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        If boolFormDisplayed Then
            Form_Resize()
        End If
    End Sub

    ''' <summary>
    ''' Lays out the header and schedule box for the current form size. On forms taller than 721 px,
    ''' 130 px is held back: a height of 900 leaves 770, while 700 stays 700.
    ''' </summary>
    Private Sub Form_Resize()
        Dim lngFormHeight As Short
        Call DisplayWidgets()
        If Me.Height > 721 Then
            lngFormHeight = Me.Height - 130
        Else
            lngFormHeight = Me.Height
        End If
        ' The schedule box ends 4 px above the usable height, and the grid sits 42 px shorter than
        ' the box.
        picSchedBase.Height = lngFormHeight - picSchedBase.Top - 4
        ScheduleGrid.Height = picSchedBase.Height - 42
        ' Caps the grid at 22 px per row, so 8 rows give 176 px even when the box has more room.
        If ScheduleGrid.Height > ScheduleGrid.RowCount * 22 Then
            ScheduleGrid.Height = ScheduleGrid.RowCount * 22
        End If
        ' With no games yet the grid would be 0 px high, and Mono then hides its sibling controls.
        If ScheduleGrid.Height < 1 Then ScheduleGrid.Height = 1
        ' The logo sits 170 px from the header's right edge. The team name is right-aligned 10 px
        ' left of it using its current width, so longer names reach further left.
        imgHeader.Width = Me.Width
        imgLogo.Left = imgHeader.Width - 170
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10
    End Sub

    ''' <summary>
    ''' Rebuilds the team combo for the chosen conference, sorted by school name, and reselects the
    ''' loaded team when it belongs to this conference.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim i, j As Short
        Dim confLoaded As Short
        ' 19 slots filled from index 1, so a conference can hold at most 18 teams here.
        Dim teamName(18) As String
        Dim teamId(18) As Short
        Dim lngMin As Short
        Dim strCurrent As String
        ' The combo value becomes the global key into ConferenceList, so every value in
        ' ConferenceSource must be a valid ConferenceList index.
        ConferenceLoaded = cmbConferences.SelectedValue

        TeamSource.Clear()
        Me.cmbTeams.DataSource = Nothing
        Me.cmbTeams.Items.Clear()

        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            ' GetTeams(i) gives the i-th member's TeamList index, which is then used to read the
            ' name and ID.
            confLoaded = ConferenceList.Item(ConferenceLoaded).GetTeams(i)
            teamName(i) = TeamList.Item(confLoaded).GetSchoolName()
            teamId(i) = TeamList.Item(confLoaded).TeamID
        Next i

        ' The same paired bubble sort as the conference list: IDs follow their names.
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            For j = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams - 1
                If teamName(j) > teamName(j + 1) Then
                    strCurrent = teamName(j)
                    teamName(j) = teamName(j + 1)
                    teamName(j + 1) = strCurrent
                    lngMin = teamId(j)
                    teamId(j) = teamId(j + 1)
                    teamId(j + 1) = lngMin
                End If
            Next j
        Next i

        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            strCurrent = teamName(i)
            TeamSource.Add(New ValueDescriptionPair(teamId(i), strCurrent))
        Next i

        With Me.cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = TeamSource
        End With

        ' The previous loop leaves i at NumTeams + 1, so this checks indexes 0 to NumTeams - 1.
        ' When the loaded team is not in this conference, nothing is selected here and the combo
        ' keeps whatever entry the binding chose.
        For i = 0 To i - 2
            If Me.TeamSource(i).value = League.TeamLoaded Then
                Me.cmbTeams.SelectedIndex = i
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Skips changes made during Load, and the Nothing value seen while the list is emptied and
    ''' rebound.
    ''' </summary>
    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        If fullyLoadedForm And Me.cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = Me.cmbTeams.SelectedValue
            Call Load_Logo()
        End If
    End Sub

    ''' <summary>
    ''' Redraws everything that depends on League.TeamLoaded: the header logo and name, the schedule
    ''' rows, the next-game panel and the last-three panel.
    ''' </summary>
    Private Sub Load_Logo()
        ' The current images are captured before any box is reassigned, so they can be disposed at
        ' the end. Image.FromFile keeps the file open until its image is disposed.
        Dim oldLogos() As Image = {imgLogo.Image, imgNextHome.Image, imgNextAway.Image, imgLast1.Image, imgLast2.Image, imgLast3.Image}
        ' The logo path is the league logo folder joined with the team's own path. A missing file
        ' leaves the box empty instead of throwing.
        If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
            imgLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
        Else
            imgLogo.Image = Nothing
        End If

        labTeamName.Text = TeamList.Item(League.TeamLoaded).GetSchoolName
        ' Recomputed here because the new name's width differs from the old one.
        labTeamName.Left = imgLogo.Left - labTeamName.Width - 10

        ' Show schedule
        Dim next_line(6) As String
        Dim rowNum As Integer
        Dim i, j, k As Short
        Dim first, last As Short
        Dim teamid As Short
        Dim result As Boolean
        Dim temp As Short

        ' Clear drops the rows but keeps the columns added in Load.
        gridSource.Clear()

        ' Game days 1 through 142 of ScheduleList are scanned.
        first = 1                   ' First
        last = 142                  ' Last
        temp = 0                    ' Count yer games, if you ain't got em, DO NOT DISPLAY THE SHIT!

        ' The first pass counts every game where the team is home or visitor, TBD opponents
        ' included. The count later bounds the next-game search, and zero sends control to the
        ' branch that blanks both panels.
        For i = first To last
            For j = 1 To ScheduleList(i).Count
                If ScheduleList(i).Item(j).Home = League.TeamLoaded Or ScheduleList(i).Item(j).Visitor = League.TeamLoaded Then
                    temp = temp + 1
                End If
            Next j
        Next i
        If temp > 0 Then

            For i = first To last
                For j = 1 To ScheduleList(i).Count
                    ' And binds tighter than Or, so this reads: the team is home and the visitor
                    ' is known, or the team is visitor and the home side is known. The two ElseIf
                    ' branches below take the games where the other side is 0.
                    If ScheduleList(i).Item(j).Home = League.TeamLoaded And ScheduleList(i).Item(j).Visitor > 0 Or ScheduleList(i).Item(j).Visitor = League.TeamLoaded And ScheduleList(i).Item(j).Home > 0 Then

                        ' A nonzero home score marks a played game. Unplayed games get "-" in the
                        ' result column, which the next-game search looks for.
                        If ScheduleList(i).Item(j).HomeScore > 0 Then
                            ' As home team, the opponent is the visitor, shown in upper case with
                            ' no prefix; away opponents get "@ ". Played games use the rank stored
                            ' on the game record, i.e. the rank at game time.
                            If ScheduleList(i).Item(j).Home = League.TeamLoaded Then ' Visitor
                                If ScheduleList(i).Item(j).VisitorRank > 0 Then
                                    next_line(2) = "#" & ScheduleList(i).Item(j).VisitorRank & " " & UCase(TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName)
                                Else
                                    next_line(2) = UCase(TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName)
                                End If
                                teamid = ScheduleList(i).Item(j).Visitor
                            Else ' Home
                                If ScheduleList(i).Item(j).HomeRank > 0 Then
                                    next_line(2) = "@ #" & ScheduleList(i).Item(j).HomeRank & " " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                                Else
                                    next_line(2) = "@ " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                                End If
                                teamid = ScheduleList(i).Item(j).Home
                            End If
                            ' RESULTS
                            If ScheduleList(i).Item(j).Home = League.TeamLoaded Then ' HOME TEAM
                                ' The result reads from the loaded team's side, with its score
                                ' first. Home 78 against 65 gives "W 78-65"; as visitor losing
                                ' 65-78 gives "L 65-78". Equal scores go to the "L" branch.
                                If ScheduleList(i).Item(j).HomeScore > ScheduleList(i).Item(j).VisitorScore Then
                                    next_line(3) = "W " & ScheduleList(i).Item(j).HomeScore & "-" & ScheduleList(i).Item(j).VisitorScore
                                Else
                                    next_line(3) = "L " & ScheduleList(i).Item(j).HomeScore & "-" & ScheduleList(i).Item(j).VisitorScore
                                End If
                            Else
                                If ScheduleList(i).Item(j).VisitorScore > ScheduleList(i).Item(j).HomeScore Then
                                    next_line(3) = "W " & ScheduleList(i).Item(j).VisitorScore & "-" & ScheduleList(i).Item(j).HomeScore
                                Else
                                    next_line(3) = "L " & ScheduleList(i).Item(j).VisitorScore & "-" & ScheduleList(i).Item(j).HomeScore
                                End If
                            End If
                            ' "OT" is appended when either side has an overtime count.
                            If ScheduleList(i).Item(j).HomeOT > 0 Or ScheduleList(i).Item(j).VisitorOT > 0 Then
                                next_line(3) = next_line(3) & " OT"
                            End If
                        Else
                            ' Unplayed games use the opponent's current Rank from TeamList, shown
                            ' through CShort.
                            next_line(3) = "-"
                            If ScheduleList(i).Item(j).Home = League.TeamLoaded Then ' Visitor
                                If TeamList.Item(ScheduleList(i).Item(j).Visitor).Rank > 0 Then
                                    next_line(2) = "#" & CShort(TeamList.Item(ScheduleList(i).Item(j).Visitor).Rank) & " " & UCase(TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName)
                                Else
                                    next_line(2) = UCase(TeamList.Item(ScheduleList(i).Item(j).Visitor).GetSchoolName)
                                End If
                                teamid = ScheduleList(i).Item(j).Visitor
                            Else ' Home
                                If TeamList.Item(ScheduleList(i).Item(j).Home).Rank > 0 Then
                                    next_line(2) = "@ #" & CShort(TeamList.Item(ScheduleList(i).Item(j).Home).Rank) & " " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                                Else
                                    next_line(2) = "@ " & TeamList.Item(ScheduleList(i).Item(j).Home).GetSchoolName
                                End If
                                teamid = ScheduleList(i).Item(j).Home
                            End If
                        End If
                        '  Handle Tournament games
                        If ScheduleList(i).Item(j).Tournament Then
                            If ScheduleList(i).Item(j).Home = League.TeamLoaded Then
                                next_line(2) = ShowTournamentName(ScheduleList(i).Item(j).TournamentNumber) & " (vs. " & TeamList.Item(ScheduleList(i).Item(j).Visitor).GetTeamAbbrev & ")"
                            Else
                                next_line(2) = ShowTournamentName(ScheduleList(i).Item(j).TournamentNumber) & " (vs. " & TeamList.Item(ScheduleList(i).Item(j).Home).GetTeamAbbrev & ")"
                            End If
                        Else
                            ' Handle Conferene games
                            If TeamList.Item(League.TeamLoaded).ConferenceID = TeamList.Item(teamid).ConferenceID Then
                                next_line(2) = next_line(2) + "*"
                            End If
                        End If

                        ' The shown date is ConvertFullDate of GameDate + 196. The game number,
                        ' raw GameDate and opponent index fill the hidden columns by position.
                        gridSource.Rows.Add({ConvertFullDate(ScheduleList(i).Item(j).GameDate + 196), next_line(2), next_line(3), ScheduleList(i).Item(j).GameNo, ScheduleList(i).Item(j).GameDate, teamid})

                    ElseIf ScheduleList(i).Item(j).Home = League.TeamLoaded And ScheduleList(i).Item(j).Visitor = 0 Then
                        next_line(3) = "-"
                        next_line(2) = "TBD"
                        teamid = 0
                        If ScheduleList(i).Item(j).Tournament Then
                            next_line(2) = ShowTournamentName(ScheduleList(i).Item(j).TournamentNumber) & " (vs. TBD)"
                        End If
                        gridSource.Rows.Add({ConvertFullDate(ScheduleList(i).Item(j).GameDate + 196), next_line(2), next_line(3), ScheduleList(i).Item(j).GameNo, ScheduleList(i).Item(j).GameDate, teamid})

                    ElseIf ScheduleList(i).Item(j).Visitor = League.TeamLoaded And ScheduleList(i).Item(j).Home = 0 Then
                        next_line(3) = "-"
                        next_line(2) = "@ TBD"
                        teamid = 0
                        If ScheduleList(i).Item(j).Tournament Then
                            next_line(2) = ShowTournamentName(ScheduleList(i).Item(j).TournamentNumber) & " (vs. TBD)"
                        End If
                        gridSource.Rows.Add({ConvertFullDate(ScheduleList(i).Item(j).GameDate + 196), next_line(2), next_line(3), ScheduleList(i).Item(j).GameNo, ScheduleList(i).Item(j).GameDate, teamid})
                    End If
                Next j
            Next i

            ' **************************************************************************
            ' **************************************************************************
            ' **************************************************************************
            ' Need to now find the last date played
            ' **************************************************************************
            ' **************************************************************************
            ' **************************************************************************
            i = 1
            result = False
            Do While result = False
                If i <= temp Then
                    If ScheduleGrid.Item(2, i - 1).Value = "-" Then
                        ' rowNum keeps the latest "-" row examined. It later bounds the last-three
                        ' range and stays 0 when no unplayed row exists.
                        rowNum = i
                        ' Column 4 holds the game day that picks the ScheduleList entry, and
                        ' column 3 holds the game number matched within that day.
                        For j = 1 To ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Count
                            If ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).GameNo = ScheduleGrid.Item(3, i - 1).Value Then
                                ' HOME TEAM
                                If ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home > 0 Then
                                    If fileExists(League.GetLogoPath & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).GetLogoPath) Then
                                        imgNextHome.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).GetLogoPath)
                                    Else
                                        imgNextHome.Image = Nothing
                                    End If

                                    If TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).Rank > 0 Then
                                        labNextHome.Text = "# " & CShort(TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).Rank) & " " & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).GetSchoolName
                                    Else
                                        labNextHome.Text = TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).GetSchoolName
                                    End If

                                    labNextHomeRec.Text = "(" & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).Wins & "-" & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Home).Losses & ")"
                                Else
                                    imgNextHome.Image = Nothing
                                    labNextHome.Text = "TBD"
                                    labNextHomeRec.Text = ""
                                End If
                                ' VISITOR TEAM
                                If ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor > 0 Then
                                    If fileExists(League.GetLogoPath & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).GetLogoPath) Then
                                        imgNextAway.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).GetLogoPath)
                                    Else
                                        imgNextAway.Image = Nothing
                                    End If

                                    If TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).Rank > 0 Then
                                        labNextAway.Text = "# " & CShort(TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).Rank) & " " & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).GetSchoolName
                                    Else
                                        labNextAway.Text = TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).GetSchoolName
                                    End If

                                    labNextAwayRec.Text = "(" & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).Wins & "-" & TeamList.Item(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).Visitor).Losses & ")"
                                Else
                                    imgNextAway.Image = Nothing
                                    labNextAway.Text = "TBD"
                                    labNextAwayRec.Text = ""
                                End If


                                ' The panel uses ConvertDate rather than ConvertFullDate. Setting
                                ' result ends the loop after i is incremented.
                                labDate.Text = ConvertDate(CShort(ScheduleList(ScheduleGrid.Item(4, i - 1).Value).Item(j).GameDate + 196))
                                result = True
                            End If
                        Next
                    End If
                    i = i + 1
                Else
                    ' With no unplayed row left, the panel is blanked with single spaces.
                    imgNextHome.Image = Nothing
                    labNextHome.Text = " "
                    labNextHomeRec.Text = " "
                    imgNextAway.Image = Nothing
                    labNextAway.Text = " "
                    labNextAwayRec.Text = " "
                    labDate.Text = " "
                    result = True
                End If
            Loop

            Dim startDate, endDate As Short

            imgLast1.Image = Nothing
            labLastDate1.Text = " "
            labLastResult1.Text = " "

            imgLast2.Image = Nothing
            labLastDate2.Text = " "
            labLastResult2.Text = " "

            imgLast3.Image = Nothing
            labLastDate3.Text = " "
            labLastResult3.Text = " "

            ' Examples with 30 games. If all are played, rows 28..30 are used. If the next game is
            ' row 10, rows 7..9. If it is row 3, rows 1..2. If it is row 1, endDate is 0 and the
            ' backward loop never runs.
            If rowNum = 0 Then
                rowNum = temp
                endDate = rowNum
                startDate = Math.Max(rowNum - 2, 1)
            ElseIf rowNum > 3 Then
                endDate = rowNum - 1
                startDate = rowNum - 3
            Else
                endDate = rowNum - 1
                startDate = 1
            End If

            k = 0
            ' Walking backwards makes k = 1 the most recent game. The range holds at most three
            ' rows, so the Else branch is always the third slot.
            For i = endDate To startDate Step -1
                ' Column 5 holds the opponent index. TBD rows (0) are skipped, so fewer than three
                ' slots may fill.
                If Me.ScheduleGrid.Item(5, i - 1).Value <> 0 Then
                    k = k + 1
                    If k = 1 Then
                        If fileExists(League.GetLogoPath & TeamList.Item(Me.ScheduleGrid.Item(5, i - 1).Value).GetLogoPath) Then
                            imgLast1.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(Me.ScheduleGrid.Item(5, i - 1).Value).GetLogoPath)
                        Else
                            imgLast1.Image = Nothing
                        End If
                        ' Column 4 is the raw game day, shifted by the same 196 used in the grid's
                        ' date column. Column 2 is the W/L text.
                        labLastDate1.Text = ConvertFullDate(CShort(Me.ScheduleGrid.Item(4, i - 1).Value + 196))
                        labLastResult1.Text = Me.ScheduleGrid.Item(2, i - 1).Value

                    ElseIf k = 2 Then
                        If fileExists(League.GetLogoPath & TeamList.Item(Me.ScheduleGrid.Item(5, i - 1).Value).GetLogoPath) Then
                            imgLast2.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(Me.ScheduleGrid.Item(5, i - 1).Value).GetLogoPath)
                        Else
                            imgLast2.Image = Nothing
                        End If
                        labLastDate2.Text = ConvertFullDate(CShort(Me.ScheduleGrid.Item(4, i - 1).Value + 196))
                        labLastResult2.Text = Me.ScheduleGrid.Item(2, i - 1).Value

                    Else
                        If fileExists(League.GetLogoPath & TeamList.Item(Me.ScheduleGrid.Item(5, i - 1).Value).GetLogoPath) Then
                            imgLast3.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(Me.ScheduleGrid.Item(5, i - 1).Value).GetLogoPath)
                        Else
                            imgLast3.Image = Nothing
                        End If
                        labLastDate3.Text = ConvertFullDate(CShort(Me.ScheduleGrid.Item(4, i - 1).Value + 196))
                        labLastResult3.Text = Me.ScheduleGrid.Item(2, i - 1).Value

                    End If
                End If
            Next i
        Else
            ' The team has no games at all, so both panels are blanked.
            imgNextHome.Image = Nothing
            labNextHome.Text = " "
            labNextHomeRec.Text = " "
            imgNextAway.Image = Nothing
            labNextAway.Text = " "
            labNextAwayRec.Text = " "
            labDate.Text = " "

            imgLast1.Image = Nothing
            labLastDate1.Text = " "
            labLastResult1.Text = " "

            imgLast2.Image = Nothing
            labLastDate2.Text = " "
            labLastResult2.Text = " "

            imgLast3.Image = Nothing
            labLastDate3.Text = " "
            labLastResult3.Text = " "
        End If
        ' Every box above got a new image or Nothing, so the replaced ones are released.
        For Each oldLogo As Image In oldLogos
            If oldLogo IsNot Nothing Then oldLogo.Dispose()
        Next

    End Sub

    ''' <summary>
    ''' Opens the box score of a double-clicked game that already lies in the past.
    ''' </summary>
    Private Sub ScheduleGrid_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ScheduleGrid.CellDoubleClick
        Dim i As Integer
        Dim j As String
        ' A header-cell double-click reports row -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' j takes the game number from column 3 as text, and i the raw game day from column 4.
        j = Me.ScheduleGrid.Item(3, e.RowIndex).Value
        i = Me.ScheduleGrid.Item(4, e.RowIndex).Value

        ' Only games whose day + 196 is before League.GameDate open. This is the same offset used
        ' for the displayed dates.
        If League.GameDate > i + 196 Then

            ' The popup is shown with an empty progress bar, and DoEvents lets it paint before
            ' ShowBox does its work.
            With frmPopup
                .Show()
                .imgProgressBar.Width = 0
                .imgProgressBar.Visible = True
                iProgress = 3 : iIncrements = 0
                .labMessage.Text = "Loading Box Score"
                Application.DoEvents()
            End With

            ' Show our game
            frmBoxScore.ShowBox(i, j)
            frmBoxScore.Visible = True

        End If
    End Sub
End Class
