''' <summary>
''' Shows one of ten information panels in a single grid inside the background MDI window:
''' yesterday's conference scores, the roster or its scouted preview, player attitudes, next
''' opponent, Top 25, the watch list, weekly conference awards, conference signings, recruiting
''' targets and top recruiting classes. SetupWidgets must run first. It defines the table columns
''' once, fills the team combo and positions the window, and the combo's selection event then draws
''' the panel saved in iWidgetLoaded(3). Buttons, the combo and the Timer1 auto-cycle set
''' iWidgetType and call the matching WidgetPanelN, which clears and rebinds its own table through
''' WidgetGridSource.
''' </summary>
Public Class frmWidget3
    ''' <summary>
    ''' Forwards the pressed key code to whichever card or recruiting form sActiveForm names, so
    ''' keys pressed while this widget has focus still reach that form. Any other sActiveForm value
    ''' drops the key.
    ''' </summary>
    Private Sub frmWidget3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) _
    Handles MyBase.KeyDown
        If sActiveForm = "PlayerCard" Then
            frmPlayerCard.PassedKey(e.KeyCode)
        ElseIf sActiveForm = "RecruitCard" Then
            frmRecruitCard.PassedKey(e.KeyCode)
        ElseIf sActiveForm = "CoachCard" Then
            frmCoachCard.PassedKey(e.KeyCode)
        ElseIf sActiveForm = "Recruiting" Then
            frmRecruiting.PassedKey(e.KeyCode)
        End If
    End Sub

    Private Sub frmWidget3_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Docking under frmBackground makes this an MDI child, so the Top and Left values set in
        ' SetupWidgets are measured inside that parent's client area.
        Me.MdiParent = frmBackground
    End Sub
    ''' <summary>
    ''' Which of the ten panels is showing, 1 to 10 in button order. The selection handler and both
    ''' timers branch on it.
    ''' </summary>
    Private iWidgetType As Short
    ''' <summary>
    ''' Team ID taken from the combo's selected value. The scores, roster, awards and signings
    ''' panels filter on it, and it falls back to 1 when nothing is selected.
    ''' </summary>
    Private iTeamFilter As Short
    ''' <summary>
    ''' Sorting buffers are filled from TeamList starting at index 1, so index 0 is unused and at
    ''' most 352 teams fit. sTeamName and iTeamID stay paired because they are always swapped
    ''' together.
    ''' </summary>
    Private sTeamName(352) As String
    Private iTeamID(352) As Short
    ''' <summary>
    ''' Holds the ValueDescriptionPair items bound to cmbTeams. It is cleared and refilled in
    ''' SetupWidgets, and its zero-based index matches the combo's SelectedIndex.
    ''' </summary>
    Private FormData As System.Collections.ArrayList = New System.Collections.ArrayList()
    ''' <summary>
    ''' A value of 1 shows roster stats and 2 shows the scouted preview. RosterTimer flips it, and
    ''' SetupWidgets resets it to 1.
    ''' </summary>
    Private iOptionNum As Short


    ''' <summary>
    ''' There is one table per panel, kept for the form's life. WidgetsToLoad gives each table its
    ''' columns, and each panel clears only the rows before refilling.
    ''' </summary>
    Private dtYest As New System.Data.DataTable
    Private dtTeamRoster As New System.Data.DataTable
    Private dtPreview As New System.Data.DataTable
    Private dtTeamInfo As New System.Data.DataTable
    Private dtNextOpp As New System.Data.DataTable
    Private dtTop25 As New System.Data.DataTable
    Private dtNorton As New System.Data.DataTable
    Private dtATOW As New System.Data.DataTable
    Private dtSignings As New System.Data.DataTable
    Private dtTopTen As New System.Data.DataTable
    Private dtTopRec As New System.Data.DataTable
    ''' <summary>
    ''' Must run before any panel is drawn. Until WidgetsToLoad runs here the tables have no
    ''' columns, and every panel's Columns(n) width settings depend on those columns being generated
    ''' by binding.
    ''' </summary>
    Sub SetupWidgets()
        Dim z As Short
        Dim x, y, a, iSwap As Short
        Dim c As String
        Dim v As Short
        ' Spare width beyond 1014 + 750 is split into four gaps. For example, a background 2000
        ' wide gives Int(236 / 4) = 59, and Left below becomes 1014 + 3 * 59 + 500 = 1691.
        z = Int((frmBackground.Width - 1014 - 750) / 4)
        ' Vertical centring subtracts 210 from iMidFormHt, plus a further 130 when iMidFormHt
        ' exceeds 721. For example, 800 with a form height of 300 gives v = Int((800 - 340 - 300)
        ' / 2) = 80.
        If iMidFormHt > 721 Then
            v = Int((iMidFormHt - 130 - 210 - Me.Height) / 2)
        Else
            v = Int((iMidFormHt - 210 - Me.Height) / 2)
        End If

        ' Columns are added only once per form, since adding them again to the same tables
        ' would throw on duplicate column names. The value 5 makes Top 25 the first view.
        If dtYest.Columns.Count = 0 Then
            WidgetsToLoad()
        End If
        If iWidgetLoaded(3) = 0 Then
            iWidgetLoaded(3) = 5
        End If
        ' The stored panel number is only recorded here. The panel itself is drawn by
        ' cmbTeams_SelectedIndexChanged, which fires as the combo is rebound and reselected below.
        iWidgetType = iWidgetLoaded(3)
        ' The roster always reopens on its stats view after setup.
        iOptionNum = 1
        For x = 1 To TeamList.Count
            sTeamName(x) = TeamList.Item(x).GetSchoolName
            iTeamID(x) = TeamList.Item(x).TeamID
        Next x
        ' Bubble sort by school name, making one full pass per team so even a reversed list ends
        ' sorted. Each swap moves the matching team ID too, keeping both arrays aligned.
        For y = 1 To TeamList.Count
            For a = 1 To TeamList.Count - 1
                If sTeamName(a) > sTeamName(a + 1) Then
                    c = sTeamName(a)
                    sTeamName(a) = sTeamName(a + 1)
                    sTeamName(a + 1) = c
                    iSwap = iTeamID(a)
                    iTeamID(a) = iTeamID(a + 1)
                    iTeamID(a + 1) = iSwap
                End If
            Next a
        Next y

        FormData.Clear()
        ' The DataSource is detached before Items.Clear because WinForms does not allow Items to
        ' be modified while a combo is bound. Rebinding then repopulates the list from FormData.
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()
        For x = 1 To TeamList.Count
            ' FormData is zero-based while the arrays start at 1, so combo index x - 1 holds team
            ' iTeamID(x) named sTeamName(x).
            FormData.Add(New ValueDescriptionPair(iTeamID(x), sTeamName(x)))
        Next x
        With Me.cmbTeams
            ' These member names must match the ValueDescriptionPair properties, so that
            ' SelectedValue returns the team ID the selection handler reads.
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = FormData
        End With
        ' Selects the loaded team when there is one, otherwise the first name. The loop keeps
        ' scanning after a match, so the last matching entry wins. Changing SelectedIndex raises
        ' SelectedIndexChanged, which sets iTeamFilter and draws the panel.
        If League.TeamLoaded > 0 Then
            For x = 0 To TeamList.Count - 1
                If FormData.Item(x).value = League.TeamLoaded Then
                    cmbTeams.SelectedIndex = x
                End If
            Next
        Else
            cmbTeams.SelectedIndex = 0
        End If
        Me.Visible = False
        Me.Visible = True

        ' Top adds the fixed 211 offset and the top bar's height to the centring gap v. Left
        ' places the form three gaps and two 250-wide spans to the right of x = 1014.
        Me.Top = 211 + frmTopBar.Height + v
        Me.Left = 1014 + z + 250 + z + 250 + z

    End Sub

    ''' <summary>
    ''' Every panel button follows the same order: beep, set iWidgetType so the combo handler and
    ''' the timers know the current panel, then draw it.
    ''' </summary>
    Private Sub butScores_Click(sender As System.Object, e As System.EventArgs) Handles butScores.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 1
        WidgetPanel1()
    End Sub

    Private Sub butRoster_Click(sender As System.Object, e As System.EventArgs) Handles butRoster.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 2
        WidgetPanel2()
        ' Starts the flip between the two roster views. Only the selection handler and Timer1
        ' switch it off, but FlipValues redraws only while the roster panel is showing.
        RosterTimer.Enabled = True
    End Sub

    Private Sub butAttitude_Click(sender As System.Object, e As System.EventArgs) Handles butAttitude.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 3
        WidgetPanel3()
    End Sub

    Private Sub butNextGame_Click(sender As System.Object, e As System.EventArgs) Handles butNextGame.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 4
        WidgetPanel4()
    End Sub

    Private Sub butTop25_Click(sender As System.Object, e As System.EventArgs) Handles butTop25.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 5
        WidgetPanel5()
    End Sub

    Private Sub butNorton_Click(sender As System.Object, e As System.EventArgs) Handles butNorton.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 6
        WidgetPanel6()
    End Sub

    Private Sub butAwards_Click(sender As System.Object, e As System.EventArgs) Handles butAwards.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 7
        WidgetPanel7()
    End Sub

    Private Sub butSignings_Click(sender As System.Object, e As System.EventArgs) Handles butSignings.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 8
        WidgetPanel8()
    End Sub

    Private Sub butTargets_Click(sender As System.Object, e As System.EventArgs) Handles butTargets.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 9
        WidgetPanel9()
    End Sub

    Private Sub butTopClass_Click(sender As System.Object, e As System.EventArgs) Handles butTopClass.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        iWidgetType = 10
        WidgetPanel10()
    End Sub

    Private Sub butCycleOff_Click(sender As System.Object, e As System.EventArgs) Handles butCycleOff.Click
        ' Stops the auto-cycle and shows the button that restarts it, so butCycleOn is visible
        ' only while cycling is off.
        Timer1.Enabled = False
        butCycleOn.Visible = True
    End Sub

    Private Sub butCycleOn_Click(sender As System.Object, e As System.EventArgs) Handles butCycleOn.Click
        ' Restarts the auto-cycle from whatever panel is current, and hides the restart button
        ' again.
        Timer1.Enabled = True
        butCycleOn.Visible = False
    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' SelectedIndex is -1 when the combo has no selection, and in that case team 1 is used
        ' instead of a combo value.
        If cmbTeams.SelectedIndex >= 0 Then
            iTeamFilter = cmbTeams.SelectedValue
        Else
            iTeamFilter = 1
        End If

        ' Redraws the current panel for the new team, so changing the combo never switches panels.
        ' Panels 3, 4, 5, 6, 9 and 10 do not read iTeamFilter and simply redraw the same data.
        If iWidgetType = 1 Then
            WidgetPanel1()
        ElseIf iWidgetType = 2 Then
            WidgetPanel2()
        ElseIf iWidgetType = 3 Then
            WidgetPanel3()
        ElseIf iWidgetType = 4 Then
            WidgetPanel4()
        ElseIf iWidgetType = 5 Then
            WidgetPanel5()
        ElseIf iWidgetType = 6 Then
            WidgetPanel6()
        ElseIf iWidgetType = 7 Then
            WidgetPanel7()
        ElseIf iWidgetType = 8 Then
            WidgetPanel8()
        ElseIf iWidgetType = 9 Then
            WidgetPanel9()
        ElseIf iWidgetType = 10 Then
            WidgetPanel10()
        End If
        ' RosterTimer runs only on the roster panel, so the stats/preview flip stops whenever
        ' another panel is shown.
        If iWidgetType = 2 Then
            RosterTimer.Enabled = True
        Else
            RosterTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Auto-cycle step that advances iWidgetType by one and wraps 10 back to 1. With Timer1 enabled
    ''' the panels rotate 1, 2, ..., 10, 1, and a button choice only sets the starting point.
    ''' </summary>
    Private Sub WidgetTimer_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        If iWidgetType = 10 Then
            iWidgetType = 1
        Else
            iWidgetType = iWidgetType + 1
        End If
        If iWidgetType = 1 Then
            WidgetPanel1()
        ElseIf iWidgetType = 2 Then
            WidgetPanel2()
        ElseIf iWidgetType = 3 Then
            WidgetPanel3()
        ElseIf iWidgetType = 4 Then
            WidgetPanel4()
        ElseIf iWidgetType = 5 Then
            WidgetPanel5()
        ElseIf iWidgetType = 6 Then
            WidgetPanel6()
        ElseIf iWidgetType = 7 Then
            WidgetPanel7()
        ElseIf iWidgetType = 8 Then
            WidgetPanel8()
        ElseIf iWidgetType = 9 Then
            WidgetPanel9()
        ElseIf iWidgetType = 10 Then
            WidgetPanel10()
        End If
        If iWidgetType = 2 Then
            RosterTimer.Enabled = True
        Else
            RosterTimer.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Defines every panel's columns. Columns typed Short (#, pid, att, rank, spent) sort
    ''' numerically when the grid sorts on them. The columns the panels hide hold player IDs,
    ''' recruit indexes or sort keys rather than display text.
    ''' </summary>
    Private Sub WidgetsToLoad()
        dtYest.Columns.Add("Yesterday's Scores", GetType(String))

        ' Roster stats view: jersey, position, short name, three per-game averages as preformatted
        ' strings, and the hidden player ID.
        dtTeamRoster.Columns.Add("#", GetType(Short))
        dtTeamRoster.Columns.Add("P", GetType(String))
        dtTeamRoster.Columns.Add("Name", GetType(String))
        dtTeamRoster.Columns.Add("PPG", GetType(String))
        dtTeamRoster.Columns.Add("APG", GetType(String))
        dtTeamRoster.Columns.Add("RPG", GetType(String))
        dtTeamRoster.Columns.Add("pid", GetType(Short))

        ' The preview view has the same shape as the roster view, so WidgetPanel2 applies
        ' identical widths to either. YR, CUR and POT hold text.
        dtPreview.Columns.Add("#", GetType(Short))
        dtPreview.Columns.Add("P", GetType(String))
        dtPreview.Columns.Add("Name", GetType(String))
        dtPreview.Columns.Add("YR", GetType(String))
        dtPreview.Columns.Add("CUR", GetType(String))
        dtPreview.Columns.Add("POT", GetType(String))
        dtPreview.Columns.Add("pid", GetType(Short))

        ' att is the hidden numeric sum of both attitudes used for the descending sort, and pid
        ' carries the player ID.
        dtTeamInfo.Columns.Add("Pos", GetType(String))
        dtTeamInfo.Columns.Add("Name", GetType(String))
        dtTeamInfo.Columns.Add("Coach", GetType(String))
        dtTeamInfo.Columns.Add("Team", GetType(String))
        dtTeamInfo.Columns.Add("att", GetType(Short))
        dtTeamInfo.Columns.Add("pid", GetType(Short))

        dtNextOpp.Columns.Add("Team Info", GetType(String))

        ' No holds text such as "3.", so the hidden Short rank column supplies the numeric sort
        ' key.
        dtTop25.Columns.Add("No", GetType(String))
        dtTop25.Columns.Add("Team", GetType(String))
        dtTop25.Columns.Add("rank", GetType(Short))

        dtNorton.Columns.Add("Candidate", GetType(String))
        dtNorton.Columns.Add("pid", GetType(Short))

        dtATOW.Columns.Add("Award Winner", GetType(String))
        dtATOW.Columns.Add("pid", GetType(Short))

        dtSignings.Columns.Add("Recruit Signings", GetType(String))
        dtSignings.Columns.Add("pid", GetType(Short))

        ' spent drives the descending sort, and pid holds the RecruitList index used for the gold
        ' highlight.
        dtTopTen.Columns.Add("Rank", GetType(String))
        dtTopTen.Columns.Add("Pos", GetType(String))
        dtTopTen.Columns.Add("Name", GetType(String))
        dtTopTen.Columns.Add("Int", GetType(String))
        dtTopTen.Columns.Add("spent", GetType(Short))
        dtTopTen.Columns.Add("pid", GetType(Short))

        dtTopRec.Columns.Add("Rank", GetType(String))
        dtTopRec.Columns.Add("Team", GetType(String))
    End Sub

    ''' <summary>
    ''' Scores panel, listing yesterday's results for games that involve the selected team's
    ''' conference.
    ''' </summary>
    Private Sub WidgetPanel1() 'Scores
        ' Each panel hides only its own button and shows the other nine, so the hidden button
        ' marks the current panel. FlipValues relies on butRoster being hidden only by
        ' WidgetPanel2.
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
        ' Recording the panel in iWidgetLoaded(3) makes SetupWidgets reopen it the next time the
        ' widget is set up.
        iWidgetLoaded(3) = 1

        ' Rows are cleared but columns are kept. Widths are set after binding because the grid
        ' generates its columns from the table when DataSource is assigned.
        dtYest.Clear()
        WidgetGridSource.DataSource = dtYest
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225

        Dim x, y As Short
        Dim n(0) As Object
        Dim iYest As Short

        ' Day offset into ScheduleList. GameDate 198 gives day 1, and GameDate 340 gives day 143,
        ' which fails the 1 to 142 check below and shows the no-games line.
        iYest = League.GameDate - 1 - 196

        ' Needs a valid day and a selected team. A valid day with no matching games leaves the
        ' grid empty rather than showing the message.
        If iYest >= 1 And iYest <= 142 And iTeamFilter > 0 Then
            For y = 1 To ScheduleList(iYest).Count
                ' Entries with a zero home or visitor are skipped. A game is shown when either
                ' side shares the filter team's conference, as three rows: visitor and score, home
                ' and score, then a blank spacer.
                If ScheduleList(iYest).Item(y).Home > 0 And ScheduleList(iYest).Item(y).Visitor > 0 Then
                    If TeamList.Item(ScheduleList(iYest).Item(y).Home).ConferenceID = TeamList.Item(iTeamFilter).ConferenceID Or TeamList.Item(ScheduleList(iYest).Item(y).Visitor).ConferenceID = TeamList.Item(iTeamFilter).ConferenceID Then
                        n(0) = TeamList.Item(ScheduleList(iYest).Item(y).Visitor).GetSchoolName & " " & ScheduleList(iYest).Item(y).VisitorScore
                        dtYest.Rows.Add(n)
                        n(0) = TeamList.Item(ScheduleList(iYest).Item(y).Home).GetSchoolName & " " & ScheduleList(iYest).Item(y).HomeScore
                        dtYest.Rows.Add(n)
                        n(0) = ""
                        dtYest.Rows.Add(n)
                    End If
                End If
            Next y
        Else
            n(0) = "No games yesterday"
            dtYest.Rows.Add(n)
        End If
    End Sub

    ''' <summary>
    ''' Roster panel with two views chosen by iOptionNum. RosterTimer alternates them, and
    ''' FlipValues calls back here to redraw.
    ''' </summary>
    Private Sub WidgetPanel2() 'Team Roster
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
        iWidgetLoaded(3) = 2

        Dim x, y, z As Short
        Dim n, fp, fc As String
        Dim iP1, iP2 As String
        Dim n2(6) As Object

        ' Stats view: per-game scoring, assists and rebounds from CurrentStatsList for each player
        ' on the filter team.
        If iOptionNum = 1 Then
            dtTeamRoster.Clear()
            WidgetGridSource.DataSource = dtTeamRoster
            WidgetGrid.DataSource = WidgetGridSource
            ' Visible widths total 225, the same as the single-column panels, and the pid column
            ' is shrunk and hidden.
            WidgetGrid.Columns(0).Width = 20
            WidgetGrid.Columns(1).Width = 22
            WidgetGrid.Columns(2).Width = 78
            WidgetGrid.Columns(3).Width = 35
            WidgetGrid.Columns(4).Width = 35
            WidgetGrid.Columns(5).Width = 35
            WidgetGrid.Columns(6).Width = WidgetGrid.Columns(6).MinimumWidth
            WidgetGrid.Columns(6).Visible = False
            For x = 1 To TeamList.Item(iTeamFilter).NumPlayers
                ' A zero in GetCurrentPlayers is an empty roster slot and is skipped. The value
                ' otherwise indexes both PlayerList and CurrentStatsList.
                If TeamList.Item(iTeamFilter).GetCurrentPlayers(x) > 0 Then
                    Dim pCheck As clsPlayer
                    pCheck = PlayerList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x))
                    ' Averages that are zero or negative show as "0.0". Positive ones are
                    ' formatted to one decimal, so 12.46 gives "12.5".
                    If CurrentStatsList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x)).PPG > 0 Then
                        iP1 = Format(CurrentStatsList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x)).PPG, "0.0")
                    Else
                        iP1 = "0.0"
                    End If
                    If CurrentStatsList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x)).APG > 0 Then
                        n = Format(CurrentStatsList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x)).APG, "0.0")
                    Else
                        n = "0.0"
                    End If
                    If CurrentStatsList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x)).RPG > 0 Then
                        iP2 = Format(CurrentStatsList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x)).RPG, "0.0")
                    Else
                        iP2 = "0.0"
                    End If
                    n2(0) = pCheck.JerseyNum
                    n2(1) = ConvertPosition(pCheck.Position)
                    ' The short name is the trimmed first initial, a period and a space, then the
                    ' last name.
                    n2(2) = Trim(Mid(pCheck.GetFirstName, 1, 1)) & ". " & pCheck.GetLastName
                    n2(3) = iP1
                    n2(4) = n
                    n2(5) = iP2
                    n2(6) = pCheck.PlayerID
                    dtTeamRoster.Rows.Add(n2)
                    pCheck = Nothing
                End If
            Next x
        Else
            ' Preview view: scouted current and potential ratings shown on a half-step scale from
            ' "0.5" to "5.0".
            dtPreview.Clear()
            WidgetGridSource.DataSource = dtPreview
            WidgetGrid.DataSource = WidgetGridSource
            WidgetGrid.Columns(0).Width = 20
            WidgetGrid.Columns(1).Width = 22
            WidgetGrid.Columns(2).Width = 78
            WidgetGrid.Columns(3).Width = 35
            WidgetGrid.Columns(4).Width = 35
            WidgetGrid.Columns(5).Width = 35
            WidgetGrid.Columns(6).Width = WidgetGrid.Columns(6).MinimumWidth
            WidgetGrid.Columns(6).Visible = False
            For x = 1 To TeamList.Item(iTeamFilter).NumPlayers
                If TeamList.Item(iTeamFilter).GetCurrentPlayers(x) > 0 Then
                    Dim p As clsPlayer = PlayerList.Item(TeamList.Item(iTeamFilter).GetCurrentPlayers(x))
                    ' Only players with a positive GetScoring(3) get scouted values. The rest use
                    ' -100 as a marker and show "-" in both columns.
                    If p.GetScoring(3) > 0 Then
                        y = p.GetScoutedCredits(1)
                        z = p.GetScoutedPotential(1)
                    Else
                        y = -100
                        z = -100
                    End If
                    ' Current is capped at potential so CUR never shows above POT. For example,
                    ' credits 700 with potential 400 show "4.0" in both columns.
                    If y > z Then
                        y = z
                    End If
                    fp = ""
                    fc = ""
                    If y > -100 Then
                        ' Threshold ladder from 930 down. For example, 320 is below 370 but at
                        ' least 300, giving "3.5". Any value from 1 to 99 gives "1.0", and zero or
                        ' below (but above -100) gives "0.5".
                        If y >= 930 Then
                            fp = "5.0"
                        ElseIf y >= 630 Then
                            fp = "4.5"
                        ElseIf y >= 370 Then
                            fp = "4.0"
                        ElseIf y >= 300 Then
                            fp = "3.5"
                        ElseIf y >= 250 Then
                            fp = "3.0"
                        ElseIf y >= 200 Then
                            fp = "2.5"
                        ElseIf y >= 150 Then
                            fp = "2.0"
                        ElseIf y >= 100 Then
                            fp = "1.5"
                        ElseIf y > 0 Then
                            fp = "1.0"
                        Else
                            fp = "0.5"
                        End If
                        ' Potential uses the same ladder as current, so the two columns stay
                        ' comparable.
                        If z >= 930 Then
                            fc = "5.0"
                        ElseIf z >= 630 Then
                            fc = "4.5"
                        ElseIf z >= 370 Then
                            fc = "4.0"
                        ElseIf z >= 300 Then
                            fc = "3.5"
                        ElseIf z >= 250 Then
                            fc = "3.0"
                        ElseIf z >= 200 Then
                            fc = "2.5"
                        ElseIf z >= 150 Then
                            fc = "2.0"
                        ElseIf z >= 100 Then
                            fc = "1.5"
                        ElseIf z > 0 Then
                            fc = "1.0"
                        Else
                            fc = "0.5"
                        End If
                    Else
                        fp = "-"
                        fc = "-"
                    End If
                    n2(0) = p.JerseyNum
                    n2(1) = ConvertPosition(p.Position)
                    n2(2) = Trim(Mid(p.GetFirstName, 1, 1)) & ". " & p.GetLastName
                    n2(3) = ConvertToYear(p.Experience)
                    n2(4) = fp
                    n2(5) = fc
                    n2(6) = p.PlayerID
                    dtPreview.Rows.Add(n2)
                    p = Nothing
                End If
            Next x
        End If
        ' Both views sort the grid by the numeric jersey column in ascending order.
        WidgetGrid.Sort(WidgetGrid.Columns("#"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Attitude panel for the loaded coach's team, not the combo's team.
    ''' </summary>
    Private Sub WidgetPanel3() 'Player Attitude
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
        iWidgetLoaded(3) = 3

        dtTeamInfo.Clear()
        WidgetGridSource.DataSource = dtTeamInfo
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 30
        WidgetGrid.Columns(1).Width = 95
        WidgetGrid.Columns(2).Width = 50
        WidgetGrid.Columns(3).Width = 50
        WidgetGrid.Columns(4).Width = WidgetGrid.Columns(4).MinimumWidth
        WidgetGrid.Columns(4).Visible = False
        WidgetGrid.Columns(5).Width = WidgetGrid.Columns(5).MinimumWidth
        WidgetGrid.Columns(5).Visible = False

        Dim x As Short
        Dim a1, a2 As String
        Dim iNum As Short
        Dim n(5) As Object

        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            iNum = CoachList.Item(League.CoachLoaded).TeamID
            For x = 1 To TeamList.Item(iNum).NumPlayers
                If TeamList.Item(iNum).GetCurrentPlayers(x) > 0 Then
                    Dim p As clsPlayer
                    p = PlayerList.Item(TeamList.Item(iNum).GetCurrentPlayers(x))
                    ' Coach attitude bands: up to 50 shows "-", up to 75 "ok", and above 75 "+".
                    ' Team attitude uses lower cut-offs of 25 and 50.
                    If p.AttitudeC <= 50 Then
                        a1 = "-"
                    ElseIf p.AttitudeC <= 75 Then
                        a1 = "ok"
                    Else
                        a1 = "+"
                    End If
                    If p.AttitudeT <= 25 Then
                        a2 = "-"
                    ElseIf p.AttitudeT <= 50 Then
                        a2 = "ok"
                    Else
                        a2 = "+"
                    End If
                    n(0) = ConvertPosition(p.Position)
                    n(1) = Trim(Mid(p.GetFirstName, 1, 1)) & ". " & p.GetLastName
                    n(2) = a1
                    n(3) = a2
                    ' The hidden sort key is the raw sum, so 60 and 30 give 90, and players order
                    ' by combined attitude even when their symbols match.
                    n(4) = p.AttitudeC + p.AttitudeT
                    n(5) = p.PlayerID
                    dtTeamInfo.Rows.Add(n)
                    p = Nothing
                End If
            Next x
        Else
            ' A coach without a team gets a single placeholder row instead of players.
            n(0) = "No data"
            n(1) = " "
            n(2) = " "
            n(3) = 0
            dtTeamInfo.Rows.Add(n)
        End If
        ' Sorts by combined attitude, highest first.
        WidgetGrid.Sort(WidgetGrid.Columns("att"), System.ComponentModel.ListSortDirection.Descending)
    End Sub

    ''' <summary>
    ''' Next-opponent panel for the loaded coach's team. It finds the first schedule day with a game
    ''' for that team and summarises the opponent.
    ''' </summary>
    Private Sub WidgetPanel4() 'Next Opponent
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
        iWidgetLoaded(3) = 4

        dtNextOpp.Clear()
        WidgetGridSource.DataSource = dtNextOpp
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225

        Dim x, y, iOpp As Short
        Dim scoringavg, assistavg, rebavg, stealavg, blockavg As Double
        Dim scorer, assister, reber, stealr, blocker As Short
        Dim n(0) As Object

        iOpp = 0
        Dim xSearch As Integer

        ' The search starts at day GameDate - 196, never below 1. For example, GameDate 205 starts
        ' at day 9.
        If League.GameDate < 197 Then
            y = 1
        Else
            y = League.GameDate - 196
        End If

        Dim iNum As Short
        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            iNum = CoachList.Item(League.CoachLoaded).TeamID
        Else
            ' -1000 matches no schedule entry, so a coach without a team falls through to the
            ' no-opponent line.
            iNum = -1000
        End If

        For x = y To 142
            ' Within one day, a later matching entry overwrites iOpp.
            For xSearch = 1 To ScheduleList(x).Count
                If ScheduleList(x).Item(xSearch).Home = iNum Then
                    iOpp = ScheduleList(x).Item(xSearch).Visitor
                ElseIf ScheduleList(x).Item(xSearch).Visitor = iNum Then
                    iOpp = ScheduleList(x).Item(xSearch).Home
                End If
            Next xSearch
            ' Setting x to 142 makes Next push it past the upper bound, ending the day loop after
            ' the first day with a match.
            If iOpp > 0 Then
                x = 142
            End If
        Next x

        If iOpp > 0 Then
            Dim a As clsTeam = TeamList.Item(iOpp)
            scoringavg = 0
            scorer = 0

            assistavg = 0
            assister = 0

            rebavg = 0
            reber = 0

            stealavg = 0
            stealr = 0

            blockavg = 0
            blocker = 0

            ' Leaders come only from players with at least one game. Comparisons are strict, so
            ' ties keep the earlier roster slot, and a category where every average is zero keeps
            ' 0 and prints N/A.
            For x = 1 To TeamList.Item(iOpp).NumPlayers
                If TeamList.Item(iOpp).GetCurrentPlayers(x) > 0 Then
                    Dim z As clsStat = CurrentStatsList.Item(TeamList.Item(iOpp).GetCurrentPlayers(x))
                    If z.G > 0 Then
                        If z.PPG > scoringavg Then
                            scoringavg = z.PPG
                            scorer = TeamList.Item(iOpp).GetCurrentPlayers(x)
                        End If
                        If z.APG > assistavg Then
                            assistavg = z.APG
                            assister = TeamList.Item(iOpp).GetCurrentPlayers(x)
                        End If
                        If z.RPG > rebavg Then
                            rebavg = z.RPG
                            reber = TeamList.Item(iOpp).GetCurrentPlayers(x)
                        End If
                        If z.SPG > stealavg Then
                            stealavg = z.SPG
                            stealr = TeamList.Item(iOpp).GetCurrentPlayers(x)
                        End If
                        If z.BPG > blockavg Then
                            blockavg = z.BPG
                            blocker = TeamList.Item(iOpp).GetCurrentPlayers(x)
                        End If
                    End If
                    z = Nothing
                End If
            Next x

            n(0) = a.GetSchoolName & " " & a.GetMascotName
            dtNextOpp.Rows.Add(n)
            ' The record reads overall then conference, for example "(18-7, 9-3)".
            n(0) = "Record : (" & a.Wins & "-" & a.Losses & ", " & a.ConfWins & "-" & a.ConfLosses & ")"
            dtNextOpp.Rows.Add(n)
            If a.Rank > 0 Then
                n(0) = "Rank : " & a.Rank
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "Rank : N/R"
                dtNextOpp.Rows.Add(n)
            End If
            ' RPI is shown to three decimals, so 0.5834 prints "0.583", followed by its rank.
            n(0) = "RPI : " & Format(a.RPI, "0.000") & " (rank #" & a.RPIRank & ")"
            dtNextOpp.Rows.Add(n)
            ' GetCoachID(1) supplies the coach used for both the name line and the career line
            ' below it.
            n(0) = "Head Coach : " & CoachList.Item(a.GetCoachID(1)).GetFirstName & " " & CoachList.Item(a.GetCoachID(1)).GetLastName
            dtNextOpp.Rows.Add(n)
            n(0) = "     " & CoachList.Item(a.GetCoachID(1)).CoachExperience & " seasons - record : (" & CoachList.Item(a.GetCoachID(1)).CoachWins & "-" & CoachList.Item(a.GetCoachID(1)).CoachLosses & ")"
            dtNextOpp.Rows.Add(n)
            ' Per-game points divide season totals by TeamG, guarded so zero games shows 0.0/0.0.
            ' The "00.0" format pads, so 7.5 shows "07.5".
            If TeamStatsList.Item(iOpp).TeamG > 0 Then
                n(0) = "PTS Scored/Allowed : " & Format(TeamStatsList.Item(iOpp).TeamPoints / TeamStatsList.Item(iOpp).TeamG, "00.0") & "/" & Format(TeamStatsList.Item(iOpp).OpponentPoints / TeamStatsList.Item(iOpp).TeamG, "00.0")
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "PTS Scored/Allowed : 0.0/0.0"
                dtNextOpp.Rows.Add(n)
            End If
            n(0) = "Team Leaders"
            dtNextOpp.Rows.Add(n)
            If scorer > 0 Then
                n(0) = "Scoring : " & PlayerList.Item(scorer).GetFirstName & " " & PlayerList.Item(scorer).GetLastName & " - " & Format(scoringavg, "0.0")
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "Scoring : N/A"
                dtNextOpp.Rows.Add(n)
            End If
            If assister > 0 Then
                n(0) = "Assists : " & PlayerList.Item(assister).GetFirstName & " " & PlayerList.Item(assister).GetLastName & " - " & Format(assistavg, "0.0")
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "Assists : N/A"
                dtNextOpp.Rows.Add(n)
            End If
            If reber > 0 Then
                n(0) = "Rebounds : " & PlayerList.Item(reber).GetFirstName & " " & PlayerList.Item(reber).GetLastName & " - " & Format(rebavg, "0.0")
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "Rebounds : N/A"
                dtNextOpp.Rows.Add(n)
            End If
            If stealr > 0 Then
                n(0) = "Steals : " & PlayerList.Item(stealr).GetFirstName & " " & PlayerList.Item(stealr).GetLastName & " - " & Format(stealavg, "0.0")
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "Steals : N/A"
                dtNextOpp.Rows.Add(n)
            End If
            If blocker > 0 Then
                n(0) = "Blocks : " & PlayerList.Item(blocker).GetFirstName & " " & PlayerList.Item(blocker).GetLastName & " - " & Format(blockavg, "0.0")
                dtNextOpp.Rows.Add(n)
            Else
                n(0) = "Blocks : N/A"
                dtNextOpp.Rows.Add(n)
            End If
            a = Nothing
        Else
            n(0) = "No opponent scheduled"
            dtNextOpp.Rows.Add(n)
        End If
    End Sub

    ''' <summary>
    ''' Top 25 panel, listing ranked teams with their overall records.
    ''' </summary>
    Private Sub WidgetPanel5() 'Top 25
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
        iWidgetLoaded(3) = 5

        dtTop25.Clear()
        WidgetGridSource.DataSource = dtTop25
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 30
        WidgetGrid.Columns(1).Width = 195
        WidgetGrid.Columns(2).Width = WidgetGrid.Columns(2).MinimumWidth
        WidgetGrid.Columns(2).Visible = False


        Dim y As Short
        Dim n(2) As Object
        For y = 1 To TeamList.Count
            Dim c As clsTeam = TeamList.Item(y)
            ' Rank 0 marks an unranked team, and only ranks 1 to 25 are kept.
            If c.Rank > 0 And c.Rank <= 25 Then
                n(0) = c.Rank & "."
                n(1) = c.GetSchoolName & " (" & c.Wins & "-" & c.Losses & ")"
                n(2) = c.Rank
                dtTop25.Rows.Add(n)
            End If
            c = Nothing
        Next y
        ' Sorting on the hidden Short rank keeps 10 after 9, whereas sorting the No text would put
        ' "10." before "2.".
        WidgetGrid.Sort(WidgetGrid.Columns("rank"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Watch-list panel showing up to five players from League.GetNortonList with their season
    ''' averages.
    ''' </summary>
    Private Sub WidgetPanel6() 'Norton watch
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
        iWidgetLoaded(3) = 6

        dtNorton.Clear()
        WidgetGridSource.DataSource = dtNorton
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        Dim x As Short
        Dim fp, fc, fa, fs, fb As String
        Dim n(1) As Object
        ' Before GameDate 99 only a placeholder row with ID 0 is shown.
        If League.GameDate < 99 Then
            n(0) = "No Candidates Yet"
            n(1) = 0
            dtNorton.Rows.Add(n)
        Else
            For x = 1 To 5
                ' An ID of 0 is an empty list slot. Each listed player adds four rows: position,
                ' name and school; PPG/APG/RPG; SPG/BPG; and a blank spacer. The first three rows
                ' carry the player ID, and the spacer carries 0.
                If League.GetNortonList(x) > 0 Then
                    Dim p As clsPlayer = PlayerList.Item(League.GetNortonList(x))
                    n(0) = ConvertPosition(p.Position) & " - " & p.GetFirstName & " " & p.GetLastName & " - " & TeamList.Item(p.TeamID).GetSchoolName
                    n(1) = p.PlayerID
                    dtNorton.Rows.Add(n)
                    p = Nothing
                    ' The same list ID indexes CurrentStatsList, and each average that is zero or
                    ' below prints as "0.0".
                    Dim s As clsStat = CurrentStatsList.Item(League.GetNortonList(x))
                    If s.PPG > 0 Then
                        fp = Format(s.PPG, "0.0")
                    Else
                        fp = "0.0"
                    End If
                    If s.APG > 0 Then
                        fc = Format(s.APG, "0.0")
                    Else
                        fc = "0.0"
                    End If
                    If s.RPG > 0 Then
                        fa = Format(s.RPG, "0.0")
                    Else
                        fa = "0.0"
                    End If
                    If s.SPG > 0 Then
                        fs = Format(s.SPG, "0.0")
                    Else
                        fs = "0.0"
                    End If
                    If s.BPG > 0 Then
                        fb = Format(s.BPG, "0.0")
                    Else
                        fb = "0.0"
                    End If
                    n(0) = "     PPG : " & fp & " - APG : " & fc & " - RPG : " & fa
                    n(1) = s.PlayerID
                    dtNorton.Rows.Add(n)
                    n(0) = "            SPG : " & fs & " - BPG : " & fb
                    n(1) = s.PlayerID
                    dtNorton.Rows.Add(n)
                    s = Nothing
                    n(0) = " "
                    n(1) = 0
                    dtNorton.Rows.Add(n)
                End If
            Next x
        End If
    End Sub


    ''' <summary>
    ''' Weekly conference awards for the selected team's conference, with Player of the Week first
    ''' and then Freshman of the Week.
    ''' </summary>
    Private Sub WidgetPanel7() 'Award Winners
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
        iWidgetLoaded(3) = 7

        dtATOW.Clear()
        WidgetGridSource.DataSource = dtATOW
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        Dim iConf As Short
        iConf = TeamList.Item(iTeamFilter).ConferenceID
        Dim z As Integer
        Dim n(1) As Object
        Dim x As Integer
        Dim searchtext As String

        ' The headers spell "Of The" while the search text spells "of the". The colouring loop
        ' below matches the header spelling.
        n(0) = " "
        n(1) = 0
        dtATOW.Rows.Add(n)
        n(0) = ConferenceList.Item(iConf).GetConfName & " Player Of The Week"
        n(1) = 0
        dtATOW.Rows.Add(n)
        searchtext = ConferenceList.Item(iConf).GetConfName & " Player of the Week"
        ' Walks AwardList from the last item to the first, so awards appear in reverse list order.
        ' Each match adds a spacer, the week line and a player row carrying the PlayerID.
        For x = AwardList.Count To 1 Step -1

            If AwardList.Item(x).GetAward = searchtext Then
                n(0) = " "
                n(1) = 0
                dtATOW.Rows.Add(n)
                ' Week is multiplied by 7 before ConvertDate, so week 3 passes 21.
                n(0) = "Week Ended " & ConvertDate(AwardList.Item(x).Week * 7)
                n(1) = 0
                dtATOW.Rows.Add(n)
                n(0) = AwardList.Item(x).GetPlayerName & " - " & AwardList.Item(x).GetTeamName
                n(1) = AwardList.Item(x).PlayerID
                dtATOW.Rows.Add(n)
            End If
        Next x

        n(0) = " "
        n(1) = 0
        dtATOW.Rows.Add(n)
        n(0) = ConferenceList.Item(iConf).GetConfName & " Freshman Of The Week"
        n(1) = 0
        dtATOW.Rows.Add(n)
        searchtext = ConferenceList.Item(iConf).GetConfName & " Freshman of the Week"
        For x = AwardList.Count To 1 Step -1
            If AwardList.Item(x).GetAward = searchtext Then
                n(0) = " "
                n(1) = 0
                dtATOW.Rows.Add(n)
                n(0) = "Week Ended " & ConvertDate(AwardList.Item(x).Week * 7)
                n(1) = 0
                dtATOW.Rows.Add(n)
                n(0) = AwardList.Item(x).GetPlayerName & " - " & AwardList.Item(x).GetTeamName
                n(1) = AwardList.Item(x).PlayerID
                dtATOW.Rows.Add(n)
            End If
        Next x

        Dim cell As System.Windows.Forms.DataGridViewRow
        ' Colours the rows after they are bound: the two header rows turn gold (255, 225, 0) and
        ' every other row is set back to white on each redraw.
        For z = 0 To WidgetGrid.RowCount - 1
            cell = WidgetGrid.Rows(z)
            If WidgetGrid.Item(0, z).Value = ConferenceList.Item(iConf).GetConfName & " Player Of The Week" Or WidgetGrid.Item(0, z).Value = ConferenceList.Item(iConf).GetConfName & " Freshman Of The Week" Then
                cell.DefaultCellStyle.ForeColor = Color.FromArgb(255, 225, 0)
            Else
                cell.DefaultCellStyle.ForeColor = Color.White
            End If
        Next z

    End Sub

    ''' <summary>
    ''' Signings panel. It lists each team in the selected team's conference alphabetically, with
    ''' its committed recruits and the signing type read from the save database.
    ''' </summary>
    Private Sub WidgetPanel8() 'Recruit Signings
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
        iWidgetLoaded(3) = 8

        dtSignings.Clear()
        WidgetGridSource.DataSource = dtSignings
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        Dim iConf, x, y As Short
        iConf = TeamList.Item(iTeamFilter).ConferenceID
        ' Buffers hold conference teams from index 1, so at most 20 teams fit. They are
        ' bubble-sorted by name, with the IDs swapped alongside.
        Dim sName(20) As String
        Dim iComp(20) As Short
        For x = 1 To ConferenceList.Item(iConf).NumTeams
            sName(x) = TeamList.Item(ConferenceList.Item(iConf).GetTeams(x)).GetSchoolName
            iComp(x) = TeamList.Item(ConferenceList.Item(iConf).GetTeams(x)).TeamID
        Next x
        For x = 1 To ConferenceList.Item(iConf).NumTeams
            For y = 1 To ConferenceList.Item(iConf).NumTeams - 1
                If sName(y) > sName(y + 1) Then
                    Dim c As String
                    Dim iCompValue As Short
                    c = sName(y)
                    sName(y) = sName(y + 1)
                    sName(y + 1) = c
                    iCompValue = iComp(y)
                    iComp(y) = iComp(y + 1)
                    iComp(y + 1) = iCompValue
                End If
            Next y
        Next x

        Dim z As Short
        Dim n(1) As Object
        Dim fIT As Boolean
        Dim db As DAO.Database
        Dim Signings As DAO.Recordset

        ' Each team gets a name header, a dashed rule, its recruits, then a spacer. fIT records
        ' whether any recruit committed there, so the placeholder line is added only when none
        ' did.
        For z = 1 To ConferenceList.Item(iConf).NumTeams
            n(0) = TeamList.Item(iComp(z)).GetSchoolName & " Recruits"
            n(1) = 0
            dtSignings.Rows.Add(n)
            n(0) = "------------------------------------------------------"
            n(1) = 0
            dtSignings.Rows.Add(n)
            fIT = False
            For x = 1 To RecruitList.Count
                ' The RecruitList index x serves as both the hidden row value and the Recruit key
                ' queried in the Signings table.
                If RecruitList.Item(x).CommittedTeam = TeamList.Item(iComp(z)).TeamID Then
                    fIT = True
                    ' The save database is opened and closed once per committed recruit. Under
                    ' DAO's argument order it is opened exclusively and read-only.
                    db = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb", True, True)
                    Signings = db.OpenRecordset("SELECT * FROM Signings WHERE Recruit = " & x)
                    ' Type V shows "(V)" and S shows "(LOI)". Any other type adds no row, yet fIT
                    ' is already True, so no placeholder appears for that team.
                    If Signings.Fields("Type").Value = "V" Then
                        n(0) = ConvertPosition(RecruitList.Item(x).Position) & " " & RecruitList.Item(x).GetFirstName & " " & RecruitList.Item(x).GetLastName & " (V)"
                        n(1) = x
                        dtSignings.Rows.Add(n)
                    ElseIf Signings.Fields("Type").Value = "S" Then
                        n(0) = ConvertPosition(RecruitList.Item(x).Position) & " " & RecruitList.Item(x).GetFirstName & " " & RecruitList.Item(x).GetLastName & " (LOI)"
                        n(1) = x
                        dtSignings.Rows.Add(n)
                    End If
                    Signings.Close()
                    db.Close()
                End If
            Next x
            If fIT = False Then
                n(0) = "No recruits signed"
                n(1) = 0
                dtSignings.Rows.Add(n)
            End If
            n(0) = " "
            n(1) = 0
            dtSignings.Rows.Add(n)
        Next z
    End Sub

    ''' <summary>
    ''' Targets panel listing recruits the loaded coach's team has spent points on, with interest,
    ''' commitment and ranking.
    ''' </summary>
    Private Sub WidgetPanel9() 'Recruit Targets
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
        iWidgetLoaded(3) = 9

        dtTopTen.Clear()
        WidgetGridSource.DataSource = dtTopTen
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 40
        WidgetGrid.Columns(1).Width = 25
        WidgetGrid.Columns(2).Width = 120
        WidgetGrid.Columns(3).Width = 40
        WidgetGrid.Columns(4).Width = WidgetGrid.Columns(4).MinimumWidth
        WidgetGrid.Columns(4).Visible = False
        WidgetGrid.Columns(5).Width = WidgetGrid.Columns(5).MinimumWidth
        WidgetGrid.Columns(5).Visible = False

        Dim iCoach, x As Short
        Dim n(5) As Object
        Dim s As String

        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            ' iCoach holds the coach's team ID, which is the index passed to GetPointsSpent,
            ' GetInterest and GetScholarshipOffer.
            iCoach = CoachList.Item(League.CoachLoaded).TeamID
            For x = 1 To RecruitList.Count
                If RecruitList.Item(x).GetPointsSpent(iCoach) > 0 Then
                    Dim r As clsRecruit = RecruitList.Item(x)
                    Dim sI As String
                    sI = "?"
                    ' Interest bands widen after GameDate 93. Up to day 93, above 10 is +++ and
                    ' above 5 is ++; later the cut-offs are 30 and 15. Interest 12 shows +++ on
                    ' day 50 but + on day 120. Zero or less shows -.
                    If League.GameDate <= 93 Then
                        If r.GetInterest(iCoach) > 0 Then
                            If r.GetInterest(iCoach) > 10 Then
                                sI = "+++"
                            ElseIf r.GetInterest(iCoach) > 5 Then
                                sI = "++"
                            ElseIf r.GetInterest(iCoach) > 0 Then
                                sI = "+"
                            End If
                        Else
                            sI = "-"
                        End If
                    Else
                        If r.GetInterest(iCoach) > 0 Then
                            If r.GetInterest(iCoach) > 30 Then
                                sI = "+++"
                            ElseIf r.GetInterest(iCoach) > 15 Then
                                sI = "++"
                            ElseIf r.GetInterest(iCoach) > 0 Then
                                sI = "+"
                            End If
                        Else
                            sI = "-"
                        End If
                    End If
                    ' CommittedTeam 0 means the recruit is uncommitted. Otherwise the committed
                    ' team's abbreviation is appended in brackets.
                    If r.CommittedTeam = 0 Then
                        s = Trim(Mid(r.GetFirstName, 1, 1)) & ". " & r.GetLastName
                    Else
                        s = Trim(Mid(r.GetFirstName, 1, 1)) & ". " & r.GetLastName & " (" & TeamList.Item(r.CommittedTeam).GetTeamAbbrev & ")"
                    End If
                    ' The first column shows GetWSSNRank(1) as text with a trailing period, so it
                    ' is not the sort key.
                    n(0) = r.GetWSSNRank(1) & "."
                    n(1) = ConvertPosition(r.Position)
                    n(2) = s
                    n(3) = sI
                    n(4) = r.GetPointsSpent(iCoach)
                    n(5) = x
                    dtTopTen.Rows.Add(n)
                    r = Nothing
                End If
            Next x
        Else
            n(0) = " "
            n(1) = " "
            n(2) = "No Data"
            n(3) = " "
            n(4) = 0
            n(5) = 0
            dtTopTen.Rows.Add(n)
        End If
        ' Most points spent sorts first. The hidden column 5 then supplies the RecruitList index
        ' for the highlight.
        WidgetGrid.Sort(WidgetGrid.Columns("spent"), System.ComponentModel.ListSortDirection.Descending)
        Dim cell As System.Windows.Forms.DataGridViewRow
        For x = 0 To WidgetGrid.RowCount - 1
            cell = WidgetGrid.Rows(x)
            ' Rows where this team has offered a scholarship turn gold. The placeholder row has 0
            ' in column 5, so AndAlso stops before the RecruitList lookup.
            If WidgetGrid.Item(5, x).Value > 0 AndAlso RecruitList.Item(WidgetGrid.Item(5, x).Value).GetScholarshipOffer(iCoach) Then
                cell.DefaultCellStyle.ForeColor = Color.FromArgb(255, 225, 0)
            Else
                cell.DefaultCellStyle.ForeColor = Color.White
            End If
        Next x

    End Sub

    ''' <summary>
    ''' Recruiting-classes panel. It ranks teams by a points total from their committed recruits and
    ''' lists the top 50.
    ''' </summary>
    Private Sub WidgetPanel10() 'Recruiting Classes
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
        iWidgetLoaded(3) = 10

        dtTopRec.Clear()
        WidgetGridSource.DataSource = dtTopRec
        WidgetGrid.DataSource = WidgetGridSource
        WidgetGrid.Columns(0).Width = 40
        WidgetGrid.Columns(1).Width = 185

        Dim x, y, z, p As Short
        ' arr holds each team's score indexed by team ID 1 to 352, and arr2 starts as the
        ' identity, so after sorting arr2(x) is the team in place x.
        Dim arr(352) As Short
        Dim arr2(352) As Short
        For x = 1 To 352
            arr(x) = 0
            arr2(x) = x
        Next x
        For x = 1 To RecruitList.Count
            If RecruitList.Item(x).CommittedTeam > 0 Then
                ' Points per recruit by GetWSSNRank(1): ranks 1 to 100 earn 201 minus rank (rank 1
                ' gives 200); 101 to 250 earn 75 minus Int(rank / 10) (rank 150 gives 60); 251 to
                ' 500 earn Int(500 / rank * 25) (rank 400 gives 31); 501 to 1000 earn Int(750 /
                ' rank * 15) (rank 900 gives 12); 1001 to 1500 earn 5; beyond that 1.
                If RecruitList.Item(x).GetWSSNRank(1) <= 100 Then
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + 201 - RecruitList.Item(x).GetWSSNRank(1)
                ElseIf RecruitList.Item(x).GetWSSNRank(1) <= 250 Then
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + 75 - Int(RecruitList.Item(x).GetWSSNRank(1) / 10)
                ElseIf RecruitList.Item(x).GetWSSNRank(1) <= 500 Then
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + Int(500 / RecruitList.Item(x).GetWSSNRank(1) * 25)
                ElseIf RecruitList.Item(x).GetWSSNRank(1) <= 750 Then
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + Int(750 / RecruitList.Item(x).GetWSSNRank(1) * 15)
                ElseIf RecruitList.Item(x).GetWSSNRank(1) <= 1000 Then
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + Int(750 / RecruitList.Item(x).GetWSSNRank(1) * 15)
                ElseIf RecruitList.Item(x).GetWSSNRank(1) <= 1500 Then
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + 5
                Else
                    arr(RecruitList.Item(x).CommittedTeam) = arr(RecruitList.Item(x).CommittedTeam) + 1
                End If
            End If
        Next x
        ' Descending bubble sort over all 352 slots, swapping IDs with scores. Swaps happen only
        ' on strictly lower scores, so tied teams, including those at 0, keep ascending ID order.
        For x = 1 To 352
            For y = 1 To 351
                If arr(y) < arr(y + 1) Then
                    z = arr(y)
                    arr(y) = arr(y + 1)
                    arr(y + 1) = z
                    p = arr2(y)
                    arr2(y) = arr2(y + 1)
                    arr2(y + 1) = p
                End If
            Next y
        Next x

        Dim n(1) As Object
        ' Outputs the top 50 rows, numbered by loop position, with the conference abbreviation
        ' after each school.
        For x = 1 To 50
            n(0) = x & "."
            n(1) = TeamList.Item(arr2(x)).GetSchoolName & " (" & ConferenceList.Item(TeamList.Item(arr2(x)).ConferenceID).GetConfAbbrev & ")"
            dtTopRec.Rows.Add(n)
        Next x
    End Sub
    ''' <summary>
    ''' RosterTimer tick. It toggles iOptionNum and redraws only when butRoster is hidden, which
    ''' only WidgetPanel2 does. Flips while another panel is showing just change which view the
    ''' roster opens with next.
    ''' </summary>
    Private Sub FlipValues(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RosterTimer.Tick

        If iOptionNum = 1 Then
            iOptionNum = 2
        Else
            iOptionNum = 1
        End If

        If butRoster.Visible = False Then
            WidgetPanel2()
        End If

    End Sub
End Class
