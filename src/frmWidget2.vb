Public Class frmWidget2

    ''' <summary>
    ''' Panel number now on show: 1 scores, 2 roster, 3 attitudes, 4 next game, 5 Top 25, 6 Norton,
    ''' 7 awards, 8 signings, 9 targets, 10 top classes. The combo handler and Timer1 dispatch on
    ''' it, and any other value redraws nothing.
    ''' </summary>
    Private iWidget As Short
    ''' <summary>
    ''' Team ID taken from the combo's selected value, falling back to 1 when nothing is selected.
    ''' The scores, roster, awards and signings panels read it, while the attitudes, next game and
    ''' targets panels use the loaded coach's team instead.
    ''' </summary>
    Private iTeamPicked As Short
    ''' <summary>
    ''' Parallel arrays filled from index 1, so up to 352 teams fit. SetupWidgets swaps entries in
    ''' both arrays together, so iTeamIDs(y) stays the ID of the team named in sTeamNames(y).
    ''' </summary>
    Private sTeamNames(352) As String
    Private iTeamIDs(352) As Short
    ''' <summary>
    ''' Zero-based list of ValueDescriptionPair items bound to cmbTeams, so combo index i holds
    ''' sorted team i + 1. SetupWidgets scans it by index to preselect the loaded team.
    ''' </summary>
    Private TeamComboItems As New ArrayList
    ''' <summary>
    ''' A value of 1 makes ShowRoster use the stats table RosterDT1, and any other value makes it
    ''' use the ratings table RosterDT2. SetupWidgets resets it to 1 and RosterTimer_Tick flips it
    ''' between 1 and 2.
    ''' </summary>
    Private iRosterType As Short
    ''' <summary>
    ''' Each table gets its columns once in SetUpWidgetGrids and is then cleared and refilled every
    ''' time its panel is drawn. RosterDT still having no columns is the signal that none of them
    ''' has been built.
    ''' </summary>
    Private RosterDT As New DataTable ' Yesterday
    Private RosterDT1 As New DataTable ' Roster (stats)
    Private RosterDT2 As New DataTable ' Roster (ratings)
    Private RosterDT3 As New DataTable ' Attitudes
    Private RosterDT4 As New DataTable ' Next opponent
    Private RosterDT5 As New DataTable ' Top25
    Private RosterDT6 As New DataTable ' Norton
    Private RosterDT7 As New DataTable ' Awards
    Private RosterDT8 As New DataTable ' Signings
    Private RosterDT9 As New DataTable ' Targets
    Private RosterDT10 As New DataTable ' TopClass

    ''' <summary>
    ''' Forwards the pressed key to the card or recruiting form that sActiveForm names; KeyCode
    ''' carries no modifier bits, so only the key itself is passed on. With any other sActiveForm
    ''' value the key is ignored here.
    ''' </summary>
    Private Sub frmWidget2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Player Card
        If sActiveForm = "PlayerCard" Then
            frmPlayerCard.PassedKey(CShort(e.KeyCode))
            ' Recruit Card
        ElseIf sActiveForm = "RecruitCard" Then
            frmRecruitCard.PassedKey(CShort(e.KeyCode))
            ' Coach Card
        ElseIf sActiveForm = "CoachCard" Then
            frmCoachCard.PassedKey(CShort(e.KeyCode))
            ' Recruiting
        ElseIf sActiveForm = "Recruiting" Then
            frmRecruiting.PassedKey(CShort(e.KeyCode))
        End If

    End Sub

    ''' <summary>
    ''' Making frmBackground the MDI parent keeps the panel inside that window, which is also the
    ''' window SetupWidgets measures when placing it.
    ''' </summary>
    Private Sub frmWidget2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Set the parent explicitly
        Me.MdiParent = frmBackground

    End Sub

    ''' <summary>
    ''' Positions the panel, builds the tables on the first call, restores the last panel number and
    ''' rebinds the team combo. The panel itself is drawn through cmbTeams_SelectedIndexChanged,
    ''' which the rebinding and the SelectedIndex assignments below raise, so iWidget and the grids
    ''' must be ready before the binding step.
    ''' </summary>
    Public Sub SetupWidgets()

        ' This subroutine places the widget on the background
        Dim iWidgetLeft As Short
        Dim iWidgetTop As Short
        Dim x As Short
        Dim y As Short
        Dim i As Short
        Dim k As Short
        Dim sTemp As String

        ' Figure where to put the widgets
        If iWidgetsUsed = 2 Then
            ' Splits the width left after a 1014-wide block and the panels into equal gaps. With
            ' two panels and a 1920-wide background, (1920 - 1014 - 500) / 3 = 135.33, which is
            ' truncated to 135. With any panel count other than 2 or 3, the gap stays 0.
            iWidgetLeft = Int((frmBackground.Width - 1014 - 500) / 3)
        ElseIf iWidgetsUsed = 3 Then
            iWidgetLeft = Int((frmBackground.Width - 1014 - 750) / 4)
        End If
        ' Centres the panel vertically in iMidFormHt after subtracting 210, and 130 more when the
        ' area is taller than 721. For example, a height of 800 with a 300-high form gives (800 -
        ' 130 - 210 - 300) / 2 = 80.
        If iMidFormHt > 721 Then
            iWidgetTop = Int((iMidFormHt - 130 - 210 - Me.Height) / 2)
        Else
            iWidgetTop = Int((iMidFormHt - 210 - Me.Height) / 2)
        End If

        ' If this is the first time the widget has been used, initialize it
        If RosterDT.Columns.Count = 0 Then
            ' RosterDT gains its column in this call, so later calls skip the setup and no column
            ' is added twice.
            SetUpWidgetGrids()
        End If
        ' A stored 0 means no panel has been chosen yet, so the roster panel becomes the default.
        If iWidgetLoaded(2) = 0 Then
            ' The roster panel (2) is the starting panel on first use.
            iWidgetLoaded(2) = 2
        End If

        ' Only records the panel number; nothing is drawn until the combo selection changes below.
        iWidget = iWidgetLoaded(2)

        ' Start with the stats view of the roster
        iRosterType = 1

        ' Fill arrays for usage below
        For y = 1 To TeamList.Count
            ' TeamList is read from index 1, so the arrays use the same 1-based positions.
            sTeamNames(y) = TeamList(y).GetSchoolName
            iTeamIDs(y) = TeamList(y).TeamID
        Next

        ' Bubble sort by school name, with one full pass per team, swapping each ID with its name
        ' so the pairs stay matched. Equal names are never swapped, and the order follows VB
        ' string comparison under the project's Option Compare setting. Example: names "Ohio" and
        ' "Iowa" with IDs 7 and 3 become "Iowa" and "Ohio" with IDs 3 and 7.
        For x = 1 To TeamList.Count
            For y = 1 To TeamList.Count - 1
                If sTeamNames(y) > sTeamNames(y + 1) Then
                    sTemp = sTeamNames(y)
                    sTeamNames(y) = sTeamNames(y + 1)
                    sTeamNames(y + 1) = sTemp
                    k = iTeamIDs(y)
                    iTeamIDs(y) = iTeamIDs(y + 1)
                    iTeamIDs(y + 1) = k
                End If
            Next
        Next

        TeamComboItems.Clear()
        With cmbTeams
            ' The data source is detached before Items.Clear because the item list cannot be
            ' changed while a DataSource is set; this lets the combo be rebound on every call.
            .DataSource = Nothing
            .Items.Clear()
        End With

        ' Add numeric value and a descriptive text for it for each of the items
        For i = 1 To TeamList.Count
            ' Sorted position i becomes list index i - 1, pairing each team's ID as Value with its
            ' school name as Description.
            TeamComboItems.Add(New ValueDescriptionPair(iTeamIDs(i), sTeamNames(i)))
        Next
        With cmbTeams
            ' Set the ValueDescriptionPair class as the data source for combo box control
            ' Which will result to adding items to combo box according to the items in our array
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Assigning the data source selects the first item, which raises SelectedIndexChanged
            ' and draws the current panel for that team.
            .DataSource = TeamComboItems
        End With

        ' Compares each entry's late-bound value with the loaded team's ID and selects the match.
        ' If no entry matches, the selection made by the binding remains.
        If League.TeamLoaded > 0 Then
            For i = 0 To TeamList.Count - 1
                If TeamComboItems(i).value = League.TeamLoaded Then cmbTeams.SelectedIndex = i
            Next
        Else
            ' With no loaded team, the first team alphabetically is shown.
            cmbTeams.SelectedIndex = 0
        End If

        ' Toggling Visible off and on shows the form again even if it was hidden before this call.
        Me.Visible = False
        Me.Visible = True
        ' Places the panel below the 211 offset plus frmTopBar's height. It sits to the right of
        ' the 1014-wide block plus two gaps and 250 more; continuing the 1920 example, Left = 135
        ' + 1014 + 135 + 250 = 1534.
        Me.Top = iWidgetTop + 211 + frmTopBar.Height
        Me.Left = iWidgetLeft + 1014 + iWidgetLeft + 250

    End Sub

    ''' <summary>
    ''' Each panel button plays the same beep, sets iWidget to its panel number and draws that
    ''' panel. None of them touches Timer1, so automatic cycling stays as it was.
    ''' </summary>
    Private Sub butScores_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butScores.Click

        ' Restore original scoreboard
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 1
        ShowScores()

    End Sub

    Private Sub butRoster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRoster.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 2

        ShowRoster()
        ' Only the roster button turns RosterTimer on here. The other buttons leave it running,
        ' but RosterTimer_Tick redraws only while the roster button is hidden, so other panels are
        ' not overwritten.
        RosterTimer.Enabled = True

    End Sub

    Private Sub butAttitude_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAttitude.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 3

        Show_Attitudes()

    End Sub

    Private Sub butNextGame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNextGame.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 4

        ShowNextGame()

    End Sub

    Private Sub butTop25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTop25.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 5

        ShowTop25()

    End Sub

    Private Sub butNorton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNorton.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 6

        ShowNortonList()

    End Sub

    Private Sub butAwards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAwards.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 7

        Show_Awards()

    End Sub

    Private Sub butSignings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSignings.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 8

        ShowSignings()

    End Sub

    Private Sub butTargets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTargets.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 9

        ShowTargets()

    End Sub

    Private Sub butTopClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTopClass.Click

        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidget = 10

        ShowTopClasses()

    End Sub

    Private Sub butCycleOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCycleOff.Click

        ' Stop cycling
        Timer1.Enabled = False
        ' Stopping Timer1 leaves the current panel on show, and the start button reappears so
        ' cycling can be resumed. This pair of handlers switches the visibility of the start
        ' button only.
        butCycleOn.Visible = True

    End Sub

    Private Sub butCycleOn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCycleOn.Click

        ' Start cycling
        Timer1.Enabled = True
        ' While Timer1 runs the start button stays hidden; the next tick moves to the panel after
        ' the current one.
        butCycleOn.Visible = False

    End Sub

    ''' <summary>
    ''' Rebuilds the current panel for the newly chosen team. Like Timer1_Tick, it keeps RosterTimer
    ''' running only while the roster panel (2) is on show.
    ''' </summary>
    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged

        ' Do any/all needed actions to show current widget but for a newly selected team

        ' Set the picked team
        If cmbTeams.SelectedIndex >= 0 Then
            ' SelectedValue is the team ID bound through ValueMember "Value". A SelectedIndex of
            ' -1, as while the combo is being rebound, falls back to team 1.
            iTeamPicked = CShort(cmbTeams.SelectedValue)
        Else
            iTeamPicked = 1
        End If

        ' Then rebuild this widget
        If iWidget = 1 Then
            ShowScores()
        ElseIf iWidget = 2 Then
            ShowRoster()
        ElseIf iWidget = 3 Then
            Show_Attitudes()
        ElseIf iWidget = 4 Then
            ShowNextGame()
        ElseIf iWidget = 5 Then
            ShowTop25()
        ElseIf iWidget = 6 Then
            ShowNortonList()
        ElseIf iWidget = 7 Then
            Show_Awards()
        ElseIf iWidget = 8 Then
            ShowSignings()
        ElseIf iWidget = 9 Then
            ShowTargets()
        ElseIf iWidget = 10 Then
            ShowTopClasses()
        End If

        If iWidget = 2 Then
            RosterTimer.Enabled = True
        Else
            RosterTimer.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Advances to the next panel in the fixed order 1 to 10 and wraps from 10 back to 1, so the
    ''' top-classes panel is followed by scores. The new iWidget then drives the same dispatch as
    ''' the combo handler.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' This code cycles through the widgets
        If iWidget = 10 Then
            iWidget = 1
        Else
            iWidget = iWidget + 1
        End If

        If iWidget = 1 Then
            ShowScores()
        ElseIf iWidget = 2 Then
            ShowRoster()
        ElseIf iWidget = 3 Then
            Show_Attitudes()
        ElseIf iWidget = 4 Then
            ShowNextGame()
        ElseIf iWidget = 5 Then
            ShowTop25()
        ElseIf iWidget = 6 Then
            ShowNortonList()
        ElseIf iWidget = 7 Then
            Show_Awards()
        ElseIf iWidget = 8 Then
            ShowSignings()
        ElseIf iWidget = 9 Then
            ShowTargets()
        ElseIf iWidget = 10 Then
            ShowTopClasses()
        End If

        ' Stops the roster alternation whenever the cycle leaves panel 2, so it runs only while
        ' the roster is displayed.
        If iWidget = 2 Then
            RosterTimer.Enabled = True
        Else
            RosterTimer.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' This must run only once per form, because adding a column name that already exists throws.
    ''' SetupWidgets guards the call with RosterDT having no columns yet.
    ''' </summary>
    Private Sub SetUpWidgetGrids()

        ' This subroutine sets up all the tables that will be used repeatedly

        RosterDT.Columns.Add("Yesterday's Scores", GetType(String))

        ' Column order matters because every Show routine sizes grid columns by index and passes
        ' Rows.Add values by position. Any column added, removed or moved here must be matched
        ' there. "#" is a Short so the jersey sort is numeric, putting 9 before 10.
        RosterDT1.Columns.Add("#", GetType(Short))
        RosterDT1.Columns.Add("P", GetType(String))
        RosterDT1.Columns.Add("Name", GetType(String))
        RosterDT1.Columns.Add("PPG", GetType(String))
        RosterDT1.Columns.Add("APG", GetType(String))
        RosterDT1.Columns.Add("RPG", GetType(String))
        ' The last column (index 6) holds the player ID; ShowRoster hides it at its minimum width.
        RosterDT1.Columns.Add("pid", GetType(Short))

        ' Same seven-column shape as RosterDT1, so ShowRoster can use identical width settings for
        ' either view, with YR, CUR and POT in place of the per-game stats.
        RosterDT2.Columns.Add("#", GetType(Short))
        RosterDT2.Columns.Add("P", GetType(String))
        RosterDT2.Columns.Add("Name", GetType(String))
        RosterDT2.Columns.Add("YR", GetType(String))
        RosterDT2.Columns.Add("CUR", GetType(String))
        RosterDT2.Columns.Add("POT", GetType(String))
        RosterDT2.Columns.Add("pid", GetType(Short))

        RosterDT3.Columns.Add("Pos", GetType(String))
        RosterDT3.Columns.Add("Name", GetType(String))
        RosterDT3.Columns.Add("Coach", GetType(String))
        RosterDT3.Columns.Add("Team", GetType(String))
        ' att receives AttitudeC + AttitudeT as a hidden numeric sort key for Show_Attitudes.
        RosterDT3.Columns.Add("att", GetType(Short))
        RosterDT3.Columns.Add("pid", GetType(Short))

        RosterDT4.Columns.Add("Team Info", GetType(String))

        RosterDT5.Columns.Add("No", GetType(String))
        RosterDT5.Columns.Add("Team", GetType(String))
        ' "No" holds text such as "7.", which would sort as text ("10." before "2."). That is why
        ' ShowTop25 sorts on this hidden numeric rank column instead.
        RosterDT5.Columns.Add("rank", GetType(Short))

        ' One visible text column plus a hidden ID is the shape the Norton, awards and signings
        ' panels share; heading and spacer rows carry 0 as their ID.
        RosterDT6.Columns.Add("Candidate", GetType(String))
        RosterDT6.Columns.Add("pid", GetType(Short))

        RosterDT7.Columns.Add("Award Winner", GetType(String))
        RosterDT7.Columns.Add("pid", GetType(Short))

        RosterDT8.Columns.Add("Recruit Signings", GetType(String))
        RosterDT8.Columns.Add("pid", GetType(Short))

        ' Rank is text with a trailing dot, so the hidden spent column orders the panel. The
        ' column named pid receives the recruit's index in RecruitList.
        RosterDT9.Columns.Add("Rank", GetType(String))
        RosterDT9.Columns.Add("Pos", GetType(String))
        RosterDT9.Columns.Add("Name", GetType(String))
        RosterDT9.Columns.Add("Int", GetType(String))
        RosterDT9.Columns.Add("spent", GetType(Short))
        RosterDT9.Columns.Add("pid", GetType(Short))

        ' There is no hidden key here because ShowTopClasses writes its rows already in rank
        ' order.
        RosterDT10.Columns.Add("Rank", GetType(String))
        RosterDT10.Columns.Add("Team", GetType(String))

    End Sub

    ''' <summary>
    ''' Lists yesterday's result for every game involving a team from the picked team's conference.
    ''' Each game takes three rows: visitor with score, home with score, then a blank spacer.
    ''' </summary>
    Private Sub ShowScores()

        Dim d As Short
        Dim i As Short

        ' The one hidden button marks the active panel, and RosterTimer_Tick relies on that for
        ' the roster button.
        butScores.Visible = False
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        ' Stored in the shared slot so SetupWidgets can reopen this panel next time.
        iWidgetLoaded(2) = 1

        RosterDT.Clear()
        WidgetGridSource.DataSource = RosterDT
        WidgetGrid.DataSource = WidgetGridSource
        ' The width is set after binding because the grid's columns come from the newly bound
        ' table.
        WidgetGrid.Columns(0).Width = 225

        ' Converts the game date to yesterday's schedule day: game date 200 gives 200 - 1 - 196 =
        ' 3.
        d = League.GameDate - 1 - 196
        ' Only schedule days 1 to 142 are read, so game dates outside 198 to 339, or no picked
        ' team, give the placeholder row. A valid day with no conference games leaves the grid
        ' empty instead.
        If d >= 1 And d <= 142 And iTeamPicked > 0 Then

            For i = 1 To ScheduleList(d).Count
                ' Schedule entries with a zero home or visitor team are skipped.
                If ((ScheduleList(d).Item(i).Home > 0) And (ScheduleList(d).Item(i).Visitor > 0)) Then
                    ' A game is listed if either side shares the picked team's conference, so
                    ' non-conference games of conference teams appear too.
                    If (TeamList.Item(ScheduleList(d).Item(i).Home).ConferenceID = TeamList.Item(iTeamPicked).ConferenceID) Or (TeamList.Item(ScheduleList(d).Item(i).Visitor).ConferenceID = TeamList.Item(iTeamPicked).ConferenceID) Then
                        RosterDT.Rows.Add(TeamList.Item(ScheduleList(d).Item(i).Visitor).GetSchoolName & " " & ScheduleList(d).Item(i).VisitorScore)
                        RosterDT.Rows.Add(TeamList.Item(ScheduleList(d).Item(i).Home).GetSchoolName & " " & ScheduleList(d).Item(i).HomeScore)
                        RosterDT.Rows.Add("")
                    End If
                End If
            Next
        Else
            RosterDT.Rows.Add("No games yesterday")
        End If

    End Sub

    ''' <summary>
    ''' Fills the picked team's roster in one of two seven-column views chosen by iRosterType, then
    ''' sorts the rows by jersey number.
    ''' </summary>
    Private Sub ShowRoster()

        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim sAttC As String
        Dim sAttT As String
        Dim sSt As String
        Dim sApt As String
        Dim sRbt As String
        Dim oPlayer As clsPlayer

        ' Hiding the roster button marks this panel as active, which RosterTimer_Tick checks
        ' before redrawing.
        butScores.Visible = True
        butRoster.Visible = False
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 2

        If iRosterType = 1 Then

            RosterDT1.Clear()
            WidgetGridSource.DataSource = RosterDT1
            WidgetGrid.DataSource = WidgetGridSource
            ' Columns 0 to 5 are visible; column 6 is the player ID.
            WidgetGrid.Columns(0).Width = 20
            WidgetGrid.Columns(1).Width = 22
            WidgetGrid.Columns(2).Width = 78
            WidgetGrid.Columns(3).Width = 35
            WidgetGrid.Columns(4).Width = 35
            WidgetGrid.Columns(5).Width = 35
            WidgetGrid.Columns(6).Width = WidgetGrid.Columns(6).MinimumWidth
            WidgetGrid.Columns(6).Visible = False

            ' Roster slots run from 1 to NumPlayers; a slot holding 0 or less is empty and is
            ' skipped.
            For i = 1 To TeamList.Item(iTeamPicked).NumPlayers
                If TeamList.Item(iTeamPicked).GetCurrentPlayers(i) > 0 Then
                    oPlayer = PlayerList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i))

                    ' Zero or negative averages are written as "0.0", and other values are
                    ' formatted to one decimal, so 12.345 shows as "12.3".
                    If CurrentStatsList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i)).PPG > 0 Then
                        sSt = Format(CurrentStatsList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i)).PPG, "0.0")
                    Else
                        sSt = "0.0"
                    End If
                    If CurrentStatsList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i)).APG > 0 Then
                        sApt = Format(CurrentStatsList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i)).APG, "0.0")
                    Else
                        sApt = "0.0"
                    End If
                    If CurrentStatsList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i)).RPG > 0 Then
                        sRbt = Format(CurrentStatsList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i)).RPG, "0.0")
                    Else
                        sRbt = "0.0"
                    End If

                    ' The name is the first initial plus the last name, such as "J. Smith"; Trim
                    ' drops the initial when the first name begins with a space.
                    RosterDT1.Rows.Add(oPlayer.JerseyNum, ConvertPosition(oPlayer.Position), Trim(Mid$(oPlayer.GetFirstName, 1, 1)) & ". " & oPlayer.GetLastName, sSt, sApt, sRbt, oPlayer.PlayerID)
                    oPlayer = Nothing
                End If
            Next

        Else

            ' The ratings view uses the same column sizing as the stats view because RosterDT2 has
            ' the same shape.
            RosterDT2.Clear()
            WidgetGridSource.DataSource = RosterDT2
            WidgetGrid.DataSource = WidgetGridSource
            WidgetGrid.Columns(0).Width = 20
            WidgetGrid.Columns(1).Width = 22
            WidgetGrid.Columns(2).Width = 78
            WidgetGrid.Columns(3).Width = 35
            WidgetGrid.Columns(4).Width = 35
            WidgetGrid.Columns(5).Width = 35
            WidgetGrid.Columns(6).Width = WidgetGrid.Columns(6).MinimumWidth
            WidgetGrid.Columns(6).Visible = False

            For i = 1 To TeamList.Item(iTeamPicked).NumPlayers
                If TeamList.Item(iTeamPicked).GetCurrentPlayers(i) > 0 Then
                    With PlayerList.Item(TeamList.Item(iTeamPicked).GetCurrentPlayers(i))

                        ' Ratings are shown only when GetScoring(3) is above 0. Otherwise both
                        ' values are set to -100, which the check below turns into "-".
                        If .GetScoring(3) > 0 Then
                            k = .GetScoutedCredits(1)
                            j = .GetScoutedPotential(1)
                        Else
                            k = -100
                            j = -100
                        End If

                        ' The current value is capped at the potential value, so the current stars
                        ' never exceed the potential stars. For example, credits 400 and potential
                        ' 350 both become 350.
                        If k > j Then
                            k = j
                        End If

                        sAttC = ""
                        sAttT = ""
                        If k > -100 Then
                            ' Maps the value to a star string: 930 and up gives 5.0, 630 gives
                            ' 4.5, 370 gives 4.0, 300 gives 3.5, 250 gives 3.0, 200 gives 2.5, 150
                            ' gives 2.0, 100 gives 1.5, above 0 gives 1.0, and 0 or below gives
                            ' 0.5. Continuing the example, 350 gives "3.5" for both.
                            If k >= 930 Then
                                sAttC = "5.0"
                            ElseIf k >= 630 Then
                                sAttC = "4.5"
                            ElseIf k >= 370 Then
                                sAttC = "4.0"
                            ElseIf k >= 300 Then
                                sAttC = "3.5"
                            ElseIf k >= 250 Then
                                sAttC = "3.0"
                            ElseIf k >= 200 Then
                                sAttC = "2.5"
                            ElseIf k >= 150 Then
                                sAttC = "2.0"
                            ElseIf k >= 100 Then
                                sAttC = "1.5"
                            ElseIf k > 0 Then
                                sAttC = "1.0"
                            Else
                                sAttC = "0.5"
                            End If

                            ' The same thresholds are applied to the potential value.
                            If j >= 930 Then
                                sAttT = "5.0"
                            ElseIf j >= 630 Then
                                sAttT = "4.5"
                            ElseIf j >= 370 Then
                                sAttT = "4.0"
                            ElseIf j >= 300 Then
                                sAttT = "3.5"
                            ElseIf j >= 250 Then
                                sAttT = "3.0"
                            ElseIf j >= 200 Then
                                sAttT = "2.5"
                            ElseIf j >= 150 Then
                                sAttT = "2.0"
                            ElseIf j >= 100 Then
                                sAttT = "1.5"
                            ElseIf j > 0 Then
                                sAttT = "1.0"
                            Else
                                sAttT = "0.5"
                            End If
                        Else
                            sAttC = "-"
                            sAttT = "-"
                        End If

                        RosterDT2.Rows.Add(.JerseyNum, ConvertPosition(.Position), Trim(Mid$(.GetFirstName, 1, 1)) & ". " & .GetLastName, ConvertToYear(.Experience), sAttC, sAttT, .PlayerID)
                    End With
                End If
            Next
        End If

        ' "#" is a Short column, so in both views jersey 5 sorts before 12.
        WidgetGrid.Sort(WidgetGrid.Columns("#"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Uses the loaded coach's team, not the team picked in the combo, so changing the combo
    ''' redraws the same rows.
    ''' </summary>
    Private Sub Show_Attitudes()

        ' This procedure displays the coach & team attitudes of the players on the coach's team

        Dim q As Short
        Dim sAttC As String
        Dim sAttT As String
        Dim pCoach As Short

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = False
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 3

        ' Display Coach Attitude
        RosterDT3.Clear()
        WidgetGridSource.DataSource = RosterDT3
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 30
        WidgetGrid.Columns(1).Width = 95
        WidgetGrid.Columns(2).Width = 50
        WidgetGrid.Columns(3).Width = 50
        WidgetGrid.Columns(4).Width = WidgetGrid.Columns(4).MinimumWidth
        ' Columns 4 and 5 are the att sort key and the player ID, both hidden.
        WidgetGrid.Columns(4).Visible = False
        WidgetGrid.Columns(5).Width = WidgetGrid.Columns(5).MinimumWidth
        WidgetGrid.Columns(5).Visible = False

        ' When the loaded coach has no team, a single "No data" row is written.
        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            pCoach = CoachList.Item(League.CoachLoaded).TeamID
            ' coach's team
            For q = 1 To TeamList.Item(pCoach).NumPlayers
                If TeamList.Item(pCoach).GetCurrentPlayers(q) > 0 Then
                    With PlayerList.Item(TeamList.Item(pCoach).GetCurrentPlayers(q))
                        ' Coach attitude bands: 50 or less gives "-", above 50 up to 75 gives
                        ' "ok", and above 75 gives "+".
                        If .AttitudeC <= 50 Then
                            sAttC = "-"
                        ElseIf .AttitudeC <= 75 Then
                            sAttC = "ok"
                        Else
                            sAttC = "+"
                        End If

                        ' Team attitude uses lower cut-offs: 25 or less gives "-", above 25 up to
                        ' 50 gives "ok", and above 50 gives "+". For example, AttitudeC 80 and
                        ' AttitudeT 40 show "+" and "ok".
                        If .AttitudeT <= 25 Then
                            sAttT = "-"
                        ElseIf .AttitudeT <= 50 Then
                            sAttT = "ok"
                        Else
                            sAttT = "+"
                        End If
                        ' att field is not visible, and is used to set sorting order

                        RosterDT3.Rows.Add(ConvertPosition(.Position), Trim(Mid$(.GetFirstName, 1, 1)) & ". " & .GetLastName, sAttC, sAttT, .AttitudeC + .AttitudeT, .PlayerID)

                    End With
                End If
            Next
        Else
            ' Only four values are given, so the pid column is left empty.
            RosterDT3.Rows.Add("No data", " ", " ", 0)
        End If

        ' Sorts descending by the hidden sum, so 80 + 40 = 120 is listed above 60 + 55 = 115.
        WidgetGrid.Sort(WidgetGrid.Columns("att"), System.ComponentModel.ListSortDirection.Descending)

    End Sub

    ''' <summary>
    ''' Finds the loaded coach's next scheduled opponent and describes it: record, rank, RPI, head
    ''' coach, scoring averages and five statistical leaders.
    ''' </summary>
    Private Sub ShowNextGame()

        Dim d As Short
        Dim i As Short
        Dim j As Double, uP As Short, m As Double, uAss As Short, r As Double, uReb As Short
        Dim s As Double, uSt As Short, b As Double, uBlk As Short
        Dim oT As clsTeam, oS As clsStat
        Dim iOpp As Short = 0, iTeam As Short, x As Short

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = False
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 4

        RosterDT4.Clear()
        WidgetGridSource.DataSource = RosterDT4
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225

        ' Uses today's schedule day, not yesterday's as in ShowScores: game date 200 gives day 4,
        ' and any date before 197 starts the search at day 1.
        If League.GameDate < 197 Then
            d = 1
        Else
            d = League.GameDate - 196
        End If

        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            iTeam = CoachList.Item(League.CoachLoaded).TeamID
        Else
            ' -1000 matches no home or visitor ID, so a coach without a team always gets "No
            ' opponent scheduled".
            iTeam = -1000
        End If

        ' Scans forward day by day, and within a day the last matching game is kept. Once an
        ' opponent is found, x is set to 142 so the loop ends after that day. iOpp is never reset
        ' inside the loop.
        For x = d To 142
            For i = 1 To ScheduleList(x).Count
                If ScheduleList(x).Item(i).Home = iTeam Then
                    iOpp = ScheduleList(x).Item(i).Visitor
                ElseIf ScheduleList(x).Item(i).Visitor = iTeam Then
                    iOpp = ScheduleList(x).Item(i).Home
                End If
            Next
            If iOpp > 0 Then x = 142
        Next

        If iOpp > 0 Then

            oT = TeamList.Item(iOpp)

            ' Get leaders
            j = 0 : uP = 0 : m = 0 : uAss = 0 : r = 0 : uReb = 0 : s = 0 : uSt = 0 : b = 0 : uBlk = 0
            ' Only players with at least one game count, and each stat must beat the current best
            ' strictly. Ties keep the earlier roster slot, and a stat that is 0 for everyone
            ' leaves that leader at 0, shown as "N/A".
            For i = 1 To TeamList.Item(iOpp).NumPlayers
                If TeamList.Item(iOpp).GetCurrentPlayers(i) > 0 Then
                    oS = CurrentStatsList.Item(TeamList.Item(iOpp).GetCurrentPlayers(i))
                    If oS.G > 0 Then
                        If oS.PPG > j Then
                            j = oS.PPG
                            uP = TeamList.Item(iOpp).GetCurrentPlayers(i)
                        End If
                        If oS.APG > m Then
                            m = oS.APG
                            uAss = TeamList.Item(iOpp).GetCurrentPlayers(i)
                        End If
                        If oS.RPG > r Then
                            r = oS.RPG
                            uReb = TeamList.Item(iOpp).GetCurrentPlayers(i)
                        End If
                        If oS.SPG > s Then
                            s = oS.SPG
                            uSt = TeamList.Item(iOpp).GetCurrentPlayers(i)
                        End If
                        If oS.BPG > b Then
                            b = oS.BPG
                            uBlk = TeamList.Item(iOpp).GetCurrentPlayers(i)
                        End If
                    End If
                    oS = Nothing
                End If
            Next

            ' Add rows to grid
            RosterDT4.Rows.Add(oT.GetSchoolName & " " & oT.GetMascotName)
            ' Shows the overall record, then the conference record, such as "(12-5, 4-2)".
            RosterDT4.Rows.Add("Record : (" & oT.Wins & "-" & oT.Losses & ", " & oT.ConfWins & "-" & oT.ConfLosses & ")")
            If oT.Rank > 0 Then
                RosterDT4.Rows.Add("Rank : " & oT.Rank)
            Else
                RosterDT4.Rows.Add("Rank : N/R")
            End If
            RosterDT4.Rows.Add("RPI : " & Format(oT.RPI, "0.000") & " (rank #" & oT.RPIRank & ")")
            ' GetCoachID(1) supplies the head coach for both coach rows.
            RosterDT4.Rows.Add("Head Coach : " & CoachList.Item(oT.GetCoachID(1)).GetFirstName & " " & CoachList.Item(oT.GetCoachID(1)).GetLastName)
            RosterDT4.Rows.Add("     " & CoachList.Item(oT.GetCoachID(1)).CoachExperience & " seasons - record : (" & CoachList.Item(oT.GetCoachID(1)).CoachWins & "-" & CoachList.Item(oT.GetCoachID(1)).CoachLosses & ")")
            ' Checking TeamG avoids dividing by zero before the opponent has played. "00.0" pads
            ' to two integer digits, so 1500 points over 20 games shows "75.0" and an average of
            ' 7.5 shows "07.5".
            If TeamStatsList.Item(iOpp).TeamG > 0 Then
                RosterDT4.Rows.Add("PTS Scored/Allowed : " & Format(TeamStatsList.Item(iOpp).TeamPoints / TeamStatsList.Item(iOpp).TeamG, "00.0") & "/" & Format(TeamStatsList.Item(iOpp).OpponentPoints / TeamStatsList.Item(iOpp).TeamG, "00.0"))
            Else
                RosterDT4.Rows.Add("PTS Scored/Allowed : 0.0/0.0")
            End If
            RosterDT4.Rows.Add(" ")
            RosterDT4.Rows.Add("Team Leaders")
            If uP > 0 Then
                RosterDT4.Rows.Add("Scoring : " & PlayerList.Item(uP).GetFirstName & " " & PlayerList.Item(uP).GetLastName & " - " & Format(j, "0.0"))
            Else
                RosterDT4.Rows.Add("Scoring : N/A")
            End If
            If uAss > 0 Then
                RosterDT4.Rows.Add("Assists : " & PlayerList.Item(uAss).GetFirstName & " " & PlayerList.Item(uAss).GetLastName & " - " & Format(m, "0.0"))
            Else
                RosterDT4.Rows.Add("Assists : N/A")
            End If
            If uReb > 0 Then
                RosterDT4.Rows.Add("Rebounds : " & PlayerList.Item(uReb).GetFirstName & " " & PlayerList.Item(uReb).GetLastName & " - " & Format(r, "0.0"))
            Else
                RosterDT4.Rows.Add("Rebounds : N/A")
            End If
            If uSt > 0 Then
                RosterDT4.Rows.Add("Steals : " & PlayerList.Item(uSt).GetFirstName & " " & PlayerList.Item(uSt).GetLastName & " - " & Format(s, "0.0"))
            Else
                RosterDT4.Rows.Add("Steals : N/A")
            End If
            If uBlk > 0 Then
                RosterDT4.Rows.Add("Blocks : " & PlayerList.Item(uBlk).GetFirstName & " " & PlayerList.Item(uBlk).GetLastName & " - " & Format(b, "0.0"))
            Else
                RosterDT4.Rows.Add("Blocks : N/A")
            End If

            oT = Nothing
        Else
            RosterDT4.Rows.Add("No opponent scheduled")
        End If

    End Sub

    ''' <summary>
    ''' Lists teams ranked 1 to 25, skipping ranks of 0 or below (which ShowNextGame shows as N/R)
    ''' and anything above 25.
    ''' </summary>
    Private Sub ShowTop25()

        ' Display the top 25 teams

        Dim i As Short

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = False
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 5

        ' Setup grid
        RosterDT5.Clear()
        WidgetGridSource.DataSource = RosterDT5
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 30
        WidgetGrid.Columns(1).Width = 195
        WidgetGrid.Columns(2).Width = WidgetGrid.Columns(2).MinimumWidth
        WidgetGrid.Columns(2).Visible = False

        Dim oTeam As clsTeam
        For i = 1 To TeamList.Count
            oTeam = TeamList.Item(i)

            If oTeam.Rank > 0 And oTeam.Rank <= 25 Then
                ' Each row holds text such as "3." and "School (10-2)", plus the numeric rank for
                ' sorting.
                RosterDT5.Rows.Add(CStr(oTeam.Rank) & ".", oTeam.GetSchoolName & " (" & oTeam.Wins & "-" & oTeam.Losses & ")", oTeam.Rank)
            End If

            oTeam = Nothing
        Next

        ' Sorting on the hidden Short column keeps rank 10 after rank 9.
        WidgetGrid.Sort(WidgetGrid.Columns("rank"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Before game date 99 only a placeholder is shown. Afterwards each of the five
    ''' League.GetNortonList slots that holds a player ID produces four rows.
    ''' </summary>
    Private Sub ShowNortonList()

        Dim m As Short
        Dim j As String, p As String, r As String, b As String, s As String

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = False
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 6

        RosterDT6.Clear()
        WidgetGridSource.DataSource = RosterDT6
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        If League.GameDate < 99 Then
            RosterDT6.Rows.Add("No Candidates Yet", 0)
        Else
            For m = 1 To 5
                ' A slot of 0 or less is skipped, so fewer than five candidates can be listed.
                If League.GetNortonList(m) > 0 Then
                    With PlayerList.Item(League.GetNortonList(m))
                        ' The header row shows position, full name and school, and carries the
                        ' player ID.
                        RosterDT6.Rows.Add(ConvertPosition(.Position) & " - " & .GetFirstName & " " & .GetLastName & " - " & TeamList.Item(.TeamID).GetSchoolName, .PlayerID)
                    End With

                    ' The stat lines read the same player's CurrentStatsList entry, and
                    ' non-positive averages are written as "0.0".
                    With CurrentStatsList.Item(League.GetNortonList(m))
                        If .PPG > 0 Then
                            j = Format(.PPG, "0.0")
                        Else
                            j = "0.0"
                        End If
                        If .APG > 0 Then
                            p = Format(.APG, "0.0")
                        Else
                            p = "0.0"
                        End If
                        If .RPG > 0 Then
                            r = Format(.RPG, "0.0")
                        Else
                            r = "0.0"
                        End If
                        If .SPG > 0 Then
                            s = Format(.SPG, "0.0")
                        Else
                            s = "0.0"
                        End If
                        If .BPG > 0 Then
                            b = Format(.BPG, "0.0")
                        Else
                            b = "0.0"
                        End If
                        ' Both stat lines carry the player ID too, so every row of a candidate
                        ' maps to that player; only the blank spacer carries 0.
                        RosterDT6.Rows.Add("     PPG : " & j & " - APG : " & p & " - RPG : " & r, .PlayerID)
                        RosterDT6.Rows.Add("            SPG : " & s & " - BPG : " & b, .PlayerID)
                        RosterDT6.Rows.Add(" ", 0)
                    End With
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Lists the picked team's conference Player and Freshman of the Week winners, each group under
    ''' a heading, then colours the headings.
    ''' </summary>
    Private Sub Show_Awards()

        ' Display Awards for the picked team's conference

        Dim iConf As Short
        Dim i As Integer

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = False
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 7

        RosterDT7.Clear()
        WidgetGridSource.DataSource = RosterDT7
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        Dim z As Integer, iTempAward As String
        ' ConferenceID of the picked team selects the conference whose name builds both the
        ' headings and the award titles.
        iConf = TeamList.Item(iTeamPicked).ConferenceID
        RosterDT7.Rows.Add(" ", 0)
        RosterDT7.Rows.Add(ConferenceList.Item(iConf).GetConfName & " Player Of The Week", 0)
        ' The award title matched below differs in case from the heading text above; each string
        ' is used only in its own comparison.
        iTempAward = ConferenceList.Item(iConf).GetConfName & " Player of the Week"
        ' Walks AwardList from the highest index down, so entries later in the list appear first.
        ' Each win adds a spacer, a week-ended date row and a row with the winner's name, team and
        ' player ID.
        For i = AwardList.Count To 1 Step -1
            If AwardList.Item(i).GetAward = iTempAward Then
                RosterDT7.Rows.Add(" ", 0)
                ' The week number times 7 is passed to ConvertDate, so week 3 gives day 21.
                RosterDT7.Rows.Add("Week Ended " & ConvertDate(CShort(AwardList.Item(i).Week * 7)), 0)
                RosterDT7.Rows.Add(AwardList.Item(i).GetPlayerName & " - " & AwardList.Item(i).GetTeamName, AwardList.Item(i).PlayerID)

            End If
        Next

        RosterDT7.Rows.Add(" ", 0)
        RosterDT7.Rows.Add(ConferenceList.Item(iConf).GetConfName & " Freshman Of The Week", 0)
        iTempAward = ConferenceList.Item(iConf).GetConfName & " Freshman of the Week"
        For i = AwardList.Count To 1 Step -1
            If AwardList.Item(i).GetAward = iTempAward Then
                RosterDT7.Rows.Add(" ", 0)
                RosterDT7.Rows.Add("Week Ended " & ConvertDate(CShort(AwardList.Item(i).Week * 7)), 0)
                RosterDT7.Rows.Add(AwardList.Item(i).GetPlayerName & " - " & AwardList.Item(i).GetTeamName, AwardList.Item(i).PlayerID)
            End If
        Next

        Dim r As DataGridViewRow
        ' Colouring runs after all rows are added. Rows whose first cell equals either heading get
        ' yellow RGB(255, 225, 0), and all others are white.
        For z = 0 To WidgetGrid.RowCount - 1
            r = WidgetGrid.Rows(z)
            If WidgetGrid.Item(0, z).Value = ConferenceList.Item(iConf).GetConfName & " Player Of The Week" Or WidgetGrid.Item(0, z).Value = ConferenceList.Item(iConf).GetConfName & " Freshman Of The Week" Then
                r.DefaultCellStyle.ForeColor = Color.FromArgb(255, 225, 0)
            Else
                r.DefaultCellStyle.ForeColor = Color.White
            End If
        Next

    End Sub

    ''' <summary>
    ''' For each team in the picked team's conference, in alphabetical order, lists its committed
    ''' recruits marked "(V)" or "(LOI)" from the Signings table, or "No recruits signed".
    ''' </summary>
    Private Sub ShowSignings()

        ' Display the signings of the teams in the picked team's conference

        Dim i As Short
        ' For each team in conference, load arrays with names and teamIDs
        ' and then sort by names while keeping teamIDs in order
        Dim sTeamNames(20) As String
        ' These local arrays hide the form-level ones of the same names, so the full team list
        ' sorted in SetupWidgets is untouched. They hold up to 20 teams at indices 1 to 20.
        Dim iTeamIDs(20) As Short
        Dim k As Short
        Dim n As Short
        Dim sTemp As String
        Dim iTemp As Short
        Dim iConf As Short
        Dim bFlag As Boolean
        Dim conn As DAO.Database
        Dim rs As DAO.Recordset
        Dim j As Short

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = False
        butTargets.Visible = True
        butTopClass.Visible = True

        iWidgetLoaded(2) = 8

        RosterDT8.Clear()
        WidgetGridSource.DataSource = RosterDT8
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        iConf = TeamList.Item(iTeamPicked).ConferenceID

        ' Positions 1 to NumTeams come from the conference's GetTeams list.
        For i = 1 To ConferenceList.Item(iConf).NumTeams
            sTeamNames(i) = TeamList.Item(ConferenceList.Item(iConf).GetTeams(i)).GetSchoolName
            iTeamIDs(i) = TeamList.Item(ConferenceList.Item(iConf).GetTeams(i)).TeamID
        Next

        ' Same bubble sort as in SetupWidgets, swapping names and IDs together; equal names keep
        ' their order.
        For n = 1 To ConferenceList.Item(iConf).NumTeams
            For k = 1 To ConferenceList.Item(iConf).NumTeams - 1
                If sTeamNames(k) > sTeamNames(k + 1) Then
                    sTemp = sTeamNames(k) : sTeamNames(k) = sTeamNames(k + 1) : sTeamNames(k + 1) = sTemp
                    iTemp = iTeamIDs(k) : iTeamIDs(k) = iTeamIDs(k + 1) : iTeamIDs(k + 1) = iTemp
                End If
            Next
        Next

        ' Now sorting is complete, add grid rows
        For n = 1 To ConferenceList.Item(iConf).NumTeams
            ' Each team block is a title row, a dashed rule, its recruits or the placeholder, then
            ' a blank row; every row that is not a recruit carries 0.
            RosterDT8.Rows.Add(TeamList.Item(iTeamIDs(n)).GetSchoolName & " Recruits", 0)
            RosterDT8.Rows.Add("------------------------------------------------------", 0)
            bFlag = False
            For j = 1 To RecruitList.Count
                ' Every recruit committed to this team is listed, in RecruitList order.
                If RecruitList.Item(j).CommittedTeam = TeamList.Item(iTeamIDs(n)).TeamID Then
                    bFlag = True
                    ' The save database is opened and closed again for every committed recruit.
                    ' The Signings row is looked up by the recruit's index j, and the first
                    ' returned row's Type decides the label.
                    conn = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
                    rs = conn.OpenRecordset("SELECT * FROM Signings WHERE Recruit = " & j)
                    ' Rows of Type "V" and "S" get labels. Any other Type adds no row, but bFlag
                    ' is already set, so the placeholder is not written either.
                    If rs.Fields("Type").Value = "V" Then
                        RosterDT8.Rows.Add(ConvertPosition(RecruitList.Item(j).Position) & " " & RecruitList.Item(j).GetFirstName & " " & RecruitList.Item(j).GetLastName & " (V)", j)
                    ElseIf rs.Fields("Type").Value = "S" Then
                        RosterDT8.Rows.Add(ConvertPosition(RecruitList.Item(j).Position) & " " & RecruitList.Item(j).GetFirstName & " " & RecruitList.Item(j).GetLastName & " (LOI)", j)
                    End If
                    rs.Close()
                    conn.Close()
                End If
            Next
            If bFlag = False Then
                RosterDT8.Rows.Add("No recruits signed", 0)
            End If
            RosterDT8.Rows.Add(" ", 0)
        Next

    End Sub

    ''' <summary>
    ''' Lists the recruits the loaded coach's team has spent points on, with an interest band,
    ''' sorted by points spent. Recruits holding a scholarship offer from that team are coloured.
    ''' </summary>
    Private Sub ShowTargets()

        ' Display your targets and their interest level 

        Dim i As Short
        Dim sInterest As String, sName As String
        Dim j As Short

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = False
        butTopClass.Visible = True

        iWidgetLoaded(2) = 9

        RosterDT9.Clear()
        WidgetGridSource.DataSource = RosterDT9
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 40
        WidgetGrid.Columns(1).Width = 25
        WidgetGrid.Columns(2).Width = 120
        WidgetGrid.Columns(3).Width = 40
        WidgetGrid.Columns(4).Width = WidgetGrid.Columns(4).MinimumWidth
        WidgetGrid.Columns(4).Visible = False
        WidgetGrid.Columns(5).Width = WidgetGrid.Columns(5).MinimumWidth
        WidgetGrid.Columns(5).Visible = False

        ' j stays 0 when the coach has no team, and the colouring below depends on that.
        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            j = CoachList.Item(League.CoachLoaded).TeamID
            For i = 1 To RecruitList.Count
                ' Only recruits that team j has spent more than 0 points on are listed.
                If RecruitList.Item(i).GetPointsSpent(j) > 0 Then
                    With RecruitList.Item(i)
                        sInterest = "?"
                        ' Interest cut-offs rise once the game date passes 99 - 6 = 93. Early on,
                        ' above 10 gives "+++", above 5 "++" and above 0 "+"; later the bands are
                        ' above 30, above 15 and above 0. An interest of 12 shows "+++" early but
                        ' "+" later, and 0 or less shows "-" in both.
                        If (League.GameDate) <= (99 - 6) Then
                            If .GetInterest(j) > 0 Then
                                If .GetInterest(j) > 10 Then
                                    sInterest = "+++"
                                ElseIf .GetInterest(j) > 5 Then
                                    sInterest = "++"
                                ElseIf .GetInterest(j) > 0 Then
                                    sInterest = "+"
                                End If
                            Else
                                sInterest = "-"
                            End If
                        Else
                            If .GetInterest(j) > 0 Then
                                If .GetInterest(j) > 30 Then
                                    sInterest = "+++"
                                ElseIf .GetInterest(j) > 15 Then
                                    sInterest = "++"
                                ElseIf .GetInterest(j) > 0 Then
                                    sInterest = "+"
                                End If
                            Else
                                sInterest = "-"
                            End If
                        End If

                        ' Recruits already committed get their team's abbreviation appended in
                        ' brackets.
                        If .CommittedTeam = 0 Then
                            sName = Trim(Mid$(.GetFirstName, 1, 1)) & ". " & .GetLastName
                        Else
                            sName = Trim(Mid$(.GetFirstName, 1, 1)) & ". " & .GetLastName & " (" & TeamList.Item(.CommittedTeam).GetTeamAbbrev & ")"
                        End If

                        ' The last column, named pid, receives the recruit index i, which the
                        ' colouring loop uses to find the recruit again after sorting.
                        RosterDT9.Rows.Add(.GetWSSNRank(1) & ".", ConvertPosition(.Position), sName, sInterest, .GetPointsSpent(j), i)

                    End With
                End If
            Next
        Else
            ' The placeholder's 0 in the last column is never used as a recruit index, because j
            ' is 0 in this case.
            RosterDT9.Rows.Add(" ", " ", "No Data", " ", 0, 0)
        End If

        ' Sorting comes before colouring so the loop reads each displayed row's own recruit index.
        WidgetGrid.Sort(WidgetGrid.Columns("spent"), System.ComponentModel.ListSortDirection.Descending)

        ' Add any styling
        Dim z As Short
        Dim r As DataGridViewRow
        ' AndAlso skips the offer lookup when j is 0, so the placeholder row stays white. Recruits
        ' with an offer from team j turn yellow RGB(255, 225, 0).
        For z = 0 To WidgetGrid.RowCount - 1
            ' get the first/next row in the grid...
            r = WidgetGrid.Rows(z)

            ' Highlight recruits that have a scholarship offer in a yellowish color
            If j > 0 AndAlso RecruitList.Item(WidgetGrid.Item(5, z).Value).GetScholarshipOffer(j) Then
                r.DefaultCellStyle.ForeColor = Color.FromArgb(255, 225, 0)
            Else
                r.DefaultCellStyle.ForeColor = Color.White
            End If

        Next

    End Sub

    ''' <summary>
    ''' Scores every team's committed recruits by ranking band, sorts the teams by total and lists
    ''' the top 50 with conference abbreviations.
    ''' </summary>
    Private Sub ShowTopClasses()

        ' Display the top 50 recruiting classes

        Dim i As Short, j As Short, k As Short, n As Short
        ' Indexed by team ID 1 to 352: iVal holds the class total and iTeam the ID, kept paired
        ' through the sort.
        Dim iVal(352) As Short, iTeam(352) As Short

        butScores.Visible = True
        butRoster.Visible = True
        butAttitude.Visible = True
        butNextGame.Visible = True
        butTop25.Visible = True
        butNorton.Visible = True
        butAwards.Visible = True
        butSignings.Visible = True
        butTargets.Visible = True
        butTopClass.Visible = False

        iWidgetLoaded(2) = 10

        RosterDT10.Clear()
        WidgetGridSource.DataSource = RosterDT10
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 40
        WidgetGrid.Columns(1).Width = 185

        ' Build the listing
        For i = 1 To 352
            ' Every team starts at 0 points, so teams without commits still take part in the sort.
            iVal(i) = 0
            iTeam(i) = i
        Next

        For i = 1 To RecruitList.Count
            If RecruitList.Item(i).CommittedTeam > 0 Then
                If RecruitList.Item(i).GetWSSNRank(1) <= 100 Then
                    ' Rank 1 to 100 adds 201 - rank, so rank 1 adds 200 and rank 100 adds 101.
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + (201 - RecruitList.Item(i).GetWSSNRank(1))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 250 Then
                    ' Rank 101 to 250 adds 75 minus the rank's whole tens: rank 150 adds 75 - 15 =
                    ' 60, and rank 250 adds 50.
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + (75 - Int(RecruitList.Item(i).GetWSSNRank(1) / 10))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 500 Then
                    ' Rank 251 to 500 adds Int(500 / rank * 25): rank 251 adds Int(49.80) = 49,
                    ' and rank 500 adds 25.
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + Int(500 / RecruitList.Item(i).GetWSSNRank(1) * 25)
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 750 Then
                    ' Rank 501 to 750 adds Int(750 / rank * 15): rank 501 adds Int(22.46) = 22,
                    ' and rank 750 adds 15.
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + Int(750 / RecruitList.Item(i).GetWSSNRank(1) * 15)
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 1000 Then
                    ' The same formula continues up to rank 1000, which adds Int(11.25) = 11.
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + Int(750 / RecruitList.Item(i).GetWSSNRank(1) * 15)
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 1500 Then
                    ' Rank 1001 to 1500 adds 5, and each commit beyond that adds 1.
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + 5
                Else
                    iVal(RecruitList.Item(i).CommittedTeam) = iVal(RecruitList.Item(i).CommittedTeam) + 1
                End If
            End If
        Next

        'Sort the list            
        For i = 1 To 352
            ' Descending bubble sort over all 352 slots. Equal totals are never swapped, so ties
            ' stay in ascending team ID order.
            For j = 1 To 351
                If iVal(j) < iVal(j + 1) Then
                    k = iVal(j) : iVal(j) = iVal(j + 1) : iVal(j + 1) = k
                    n = iTeam(j) : iTeam(j) = iTeam(j + 1) : iTeam(j + 1) = n
                End If
            Next
        Next

        ' Write top 50
        For i = 1 To 50
            ' Exactly 50 rows are written whatever the totals, so if fewer than 50 teams have
            ' points, zero-point teams fill the rest in ID order.
            RosterDT10.Rows.Add(CStr(i) & ".", TeamList.Item(iTeam(i)).GetSchoolName & " (" & ConferenceList.Item(TeamList.Item(iTeam(i)).ConferenceID).GetConfAbbrev & ")")
        Next

    End Sub

    ''' <summary>
    ''' Flips iRosterType on every tick, even while another panel is shown. It redraws only when the
    ''' roster panel is active, which it detects from the roster button being hidden.
    ''' </summary>
    Private Sub RosterTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RosterTimer.Tick

        ' Alternate between the two roster views
        If iRosterType = 1 Then
            iRosterType = 2
        Else
            iRosterType = 1
        End If

        If Me.butRoster.Visible = False Then
            ShowRoster()
        End If

    End Sub

End Class
