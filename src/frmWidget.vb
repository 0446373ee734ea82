' Shows one of ten league summaries at a time in a single grid, on a child window of
' frmBackground. SetupWidgets places the window, fills the team combobox and restores the saved
' widget number into iFormLoaded; binding and selecting the combobox raise SelectedIndexChanged,
' which dispatches on iFormLoaded to the matching builder. Each builder hides its own button,
' stores its number in iWidgetLoaded(1), clears and rebinds its DataTable, sets column widths and
' adds rows. Timer1 steps through the ten builders in turn, and RosterTimer switches the roster
' widget between two tables through iCurrentData. Keystrokes are forwarded to whichever card form
' sActiveForm names.
Option Explicit On

Imports VB = Microsoft.VisualBasic

Public Class frmWidget
    ''' <summary>
    ''' Number 1 to 10 of the widget now shown; the selection handler and Timer1 dispatch on it.
    ''' Before SetupWidgets runs it is 0, so a selection change loads nothing.
    ''' </summary>
    Dim iFormLoaded As Short
    ''' <summary>
    ''' Team ID taken from the combobox's selected value. gameScores, currLeaders, awardWinners and
    ''' recruitSignings read it; playerAttitudes, nextGame and targetedRecruits use the loaded
    ''' coach's team instead.
    ''' </summary>
    Dim iWidgetTeam As Short
    ''' <summary>
    ''' Parallel to iTeamIDsToUse and filled from index 1, so slot i holds the name of team
    ''' iTeamIDsToUse(i) both before and after sorting. Slot 0 is unused.
    ''' </summary>
    Dim sTeams(352) As String
    Dim iTeamIDsToUse(352) As Short
    ''' <summary>
    ''' Holds ValueDescriptionPair entries in alphabetical order. It is the combobox's data source,
    ''' so a position in this list is the same position in the combobox.
    ''' </summary>
    Dim iTeamsInCombo As ArrayList = New ArrayList

    ''' <summary>
    ''' Chooses the table currLeaders fills: 1 for season averages (dtCurrLeaders), any other value
    ''' for ratings (dtCurrPromising). RosterTimer flips it between 1 and 2, and SetupWidgets resets
    ''' it to 1.
    ''' </summary>
    Dim iCurrentData As Short
    ''' <summary>
    ''' Each table gets its columns once, in SetupDataTables. Its own builder clears and refills it,
    ''' so the schema survives between refreshes and only the rows change.
    ''' </summary>
    Dim dtGameScores As DataTable = New DataTable               'iWidgetLoaded = 1
    Dim dtCurrLeaders As DataTable = New DataTable              'iWidgetLoaded = 2
    Dim dtCurrPromising As DataTable = New DataTable            'iWidgetLoaded = 2
    Dim dtPlayerAttitudes As DataTable = New DataTable          'iWidgetLoaded = 3
    Dim dtNextGame As DataTable = New DataTable                 'iWidgetLoaded = 4
    Dim dtTopTeams As DataTable = New DataTable                 'iWidgetLoaded = 5
    Dim dtNorton As DataTable = New DataTable                   'iWidgetLoaded = 6
    Dim dtWeeklyAwardWinners As DataTable = New DataTable       'iWidgetLoaded = 7
    Dim dtSignings As DataTable = New DataTable                 'iWidgetLoaded = 8
    Dim dtRecruits As DataTable = New DataTable                 'iWidgetLoaded = 9
    Dim dtTopClasses As DataTable = New DataTable               'iWidgetLoaded = 10

    ''' <summary>
    ''' Passes the key code on to the form that sActiveForm names, so that form can react to keys
    ''' pressed while this window has focus. Any other value drops the key.
    ''' </summary>
    Private Sub frmWidget_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If sActiveForm = "PlayerCard" Then
            frmPlayerCard.PassedKey(CShort(e.KeyCode))

        ElseIf sActiveForm = "RecruitCard" Then
            frmRecruitCard.PassedKey(CShort(e.KeyCode))

        ElseIf sActiveForm = "CoachCard" Then
            frmCoachCard.PassedKey(CShort(e.KeyCode))

        ElseIf sActiveForm = "Recruiting" Then
            frmRecruiting.PassedKey(CShort(e.KeyCode))

        End If
    End Sub


    ''' <summary>
    ''' Makes this window an MDI child of frmBackground, so it stays inside the background window.
    ''' </summary>
    Private Sub frmWidget_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
    End Sub

    ''' <summary>
    ''' Positions the window, fills the team combobox and restores the saved widget. iFormLoaded is
    ''' set before the combobox is bound because binding and setting SelectedIndex raise
    ''' SelectedIndexChanged. That handler is what builds the widget for the chosen team.
    ''' </summary>
    Public Sub SetupWidgets()
        Dim i As Short
        Dim j As Short
        Dim tJunk As String
        Dim iJunk As Short
        Dim k As Short
        Dim m As Short
        Dim iLeft As Short
        Dim iTop As Short

        'calculate left/top positions offset by form width/height difference
        If iWidgetsUsed = 1 Then 'centre 1
            ' iWidgetsUsed sets how many equal gaps share the width left after 1014 and 250 per
            ' widget. Example: width 1600 with one widget gives Int((1600-1014-250)/2) = 168, so
            ' Left becomes 1182. Int floors, so a negative remainder stays negative. Any other
            ' iWidgetsUsed leaves iLeft at 0.
            iLeft = CShort(Int((frmBackground.Width - 1014 - 250) / 2))
        ElseIf iWidgetsUsed = 2 Then 'centre 2
            iLeft = CShort(Int((frmBackground.Width - 1014 - 500) / 3))
        ElseIf iWidgetsUsed = 3 Then 'centre 3
            iLeft = CShort(Int((frmBackground.Width - 1014 - 750) / 4))
        End If
        ' Centres vertically in the space left under the 210 band, taking off a further 130 when
        ' iMidFormHt exceeds 721. Example: iMidFormHt 800 and Height 300 give
        ' Int((800-130-210-300)/2) = 80.
        If iMidFormHt > 721 Then
            iTop = CShort(Int(((iMidFormHt - 130 - 210) - Me.Height) / 2))
        Else
            iTop = CShort(Int(((iMidFormHt - 210) - Me.Height) / 2))
        End If

        'setup datatables
        If dtGameScores.Columns.Count = 0 Then
            SetupDataTables()
        End If
        ' A zero saved value falls back to widget 1, so iFormLoaded names a builder when the
        ' combobox events fire.
        If iWidgetLoaded(1) = 0 Then
            iWidgetLoaded(1) = 1
        End If
        iFormLoaded = iWidgetLoaded(1)
        ' Each setup starts the roster widget on the season-averages table.
        iCurrentData = 1
        'get list of all teams for the combobox
        For i = 1 To TeamList.Count()
            ' Copies names and IDs into 1-based parallel arrays so they can be sorted together.
            sTeams(i) = TeamList.Item(i).GetSchoolName()
            iTeamIDsToUse(i) = TeamList.Item(i).TeamID
        Next i
        ' Bubble sort with one full pass per team. Each swap moves the name and its ID together,
        ' so the pairs stay matched. Example: names [Duke, Army] with IDs [7, 3] become [Army,
        ' Duke] with [3, 7].
        For j = 1 To TeamList.Count()
            For k = 1 To TeamList.Count() - 1
                'alphabetize list
                If sTeams(k) > sTeams(k + 1) Then
                    tJunk = sTeams(k)
                    sTeams(k) = sTeams(k + 1)
                    sTeams(k + 1) = tJunk
                    iJunk = iTeamIDsToUse(k)
                    iTeamIDsToUse(k) = iTeamIDsToUse(k + 1)
                    iTeamIDsToUse(k + 1) = iJunk
                End If
            Next k
        Next j
        'build the combobox
        iTeamsInCombo.Clear()
        ' The binding is removed before Items.Clear because WinForms does not allow Items to be
        ' changed while DataSource is set.
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()
        For i = 1 To TeamList.Count()
            ' The ID goes in as Value and the school name as Description, which match the
            ' ValueMember and DisplayMember set below.
            iTeamsInCombo.Add(New ValueDescriptionPair(iTeamIDsToUse(i), sTeams(i)))
        Next
        ' DisplayMember and ValueMember are set before DataSource, so the first
        ' SelectedIndexChanged raised by binding already shows names and returns IDs from
        ' SelectedValue.
        With cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = iTeamsInCombo
        End With
        'select the last-viewed team from the combobox
        If League.TeamLoaded > 0 Then
            For m = 0 To TeamList.Count() - 1
                ' Entries are read late-bound. Position m in iTeamsInCombo is position m in the
                ' combobox because the list is its data source.
                If iTeamsInCombo(m).value = League.TeamLoaded Then
                    cmbTeams.SelectedIndex = m
                End If
            Next m
        Else
            ' With no team loaded, the first team in alphabetical order is selected.
            cmbTeams.SelectedIndex = 0
        End If

        'calculate the top/left offset for the form based on the class form's position
        Me.Visible = False
        Me.Visible = True

        ' Places the window 211 plus the top bar's height plus the centring offset down, and 1014
        ' plus the horizontal gap across.
        Me.Top = 211 + frmTopBar.Height + iTop
        Me.Left = 1014 + iLeft

    End Sub

    Private Sub butScores_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butScores.Click
        ' Each widget button follows the same pattern: play the click sound, then set iFormLoaded
        ' so that later combobox changes and Timer1 steps continue from this widget, then build
        ' it.
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 1
        gameScores()
    End Sub

    Private Sub butRoster_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butRoster.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 2
        currLeaders()
        ' Starts switching between averages and ratings. Clicking another widget button leaves
        ' this timer running, but RosterTimer_Tick then only flips iCurrentData, because butRoster
        ' is visible again.
        RosterTimer.Enabled = True
    End Sub

    Private Sub butAttitude_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAttitude.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 3
        playerAttitudes()
    End Sub

    Private Sub butNextGame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNextGame.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 4
        nextGame()
    End Sub

    Private Sub butTop25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTop25.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 5
        top25()
    End Sub

    Private Sub butNorton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butNorton.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 6
        currNorton()
    End Sub

    Private Sub butAwards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butAwards.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 7
        awardWinners()
    End Sub

    Private Sub butSignings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butSignings.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 8
        recruitSignings()
    End Sub

    Private Sub butTargets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTargets.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 9
        targetedRecruits()
    End Sub

    Private Sub butTopClass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butTopClass.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        iFormLoaded = 10
        recruitingClasses()
    End Sub

    Private Sub butCycleOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butCycleOff.Click
        ' Stops the automatic rotation through widgets and shows butCycleOn so the rotation can be
        ' restarted.
        Timer1.Enabled = False
        butCycleOn.Visible = True

    End Sub

    Private Sub butCycleOn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles butCycleOn.Click
        ' Restarts the rotation; the next tick moves on from the widget now shown.
        Timer1.Enabled = True
        butCycleOn.Visible = False
    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' SelectedValue is the Value of the selected ValueDescriptionPair, which is a team ID.
        ' SelectedIndex is -1 while nothing is selected, for example during rebinding, and team 1
        ' is used then.
        If cmbTeams.SelectedIndex >= 0 Then
            iWidgetTeam = CShort(cmbTeams.SelectedValue())
        Else
            iWidgetTeam = 1
        End If

        'load selected team data unto current widget
        If iFormLoaded = 1 Then
            gameScores()
        ElseIf iFormLoaded = 2 Then
            currLeaders()
        ElseIf iFormLoaded = 3 Then
            playerAttitudes()
        ElseIf iFormLoaded = 4 Then
            nextGame()
        ElseIf iFormLoaded = 5 Then
            top25()
        ElseIf iFormLoaded = 6 Then
            currNorton()
        ElseIf iFormLoaded = 7 Then
            awardWinners()
        ElseIf iFormLoaded = 8 Then
            recruitSignings()
        ElseIf iFormLoaded = 9 Then
            targetedRecruits()
        ElseIf iFormLoaded = 10 Then
            recruitingClasses()
        End If

        ' RosterTimer runs only while the roster widget is current, so its ticks do not rebuild
        ' any other widget.
        If iFormLoaded = 2 Then
            RosterTimer.Enabled = True
        Else
            RosterTimer.Enabled = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Advances to the next widget, wrapping from 10 back to 1; from 0 it starts at 1.
        If iFormLoaded = 10 Then
            iFormLoaded = 1
        Else
            iFormLoaded = iFormLoaded + 1
        End If

        If iFormLoaded = 1 Then
            gameScores()
        ElseIf iFormLoaded = 2 Then
            currLeaders()
        ElseIf iFormLoaded = 3 Then
            playerAttitudes()
        ElseIf iFormLoaded = 4 Then
            nextGame()
        ElseIf iFormLoaded = 5 Then
            top25()
        ElseIf iFormLoaded = 6 Then
            currNorton()
        ElseIf iFormLoaded = 7 Then
            awardWinners()
        ElseIf iFormLoaded = 8 Then
            recruitSignings()
        ElseIf iFormLoaded = 9 Then
            targetedRecruits()
        ElseIf iFormLoaded = 10 Then
            recruitingClasses()

        End If

        ' Entering the roster widget starts its switching, and leaving it stops the switching.
        If iFormLoaded = 2 Then
            RosterTimer.Enabled = True
        Else
            RosterTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the fixed column sets. Builders pass row values in this column order and set widths
    ''' by column position. Adding, removing or reordering a column here must therefore be matched
    ''' in that builder's Rows.Add calls and width settings. The lower-case columns are hidden by
    ''' the builders and used for sorting or row lookups.
    ''' </summary>
    Private Sub SetupDataTables()
        'set up data tables that never change
        dtGameScores.Columns.Add("Yesterday's Scores", GetType(System.String))

        dtCurrLeaders.Columns.Add("#", GetType(Int16))
        dtCurrLeaders.Columns.Add("P", GetType(System.String))
        dtCurrLeaders.Columns.Add("Name", GetType(System.String))
        dtCurrLeaders.Columns.Add("PPG", GetType(System.String))
        dtCurrLeaders.Columns.Add("APG", GetType(System.String))
        dtCurrLeaders.Columns.Add("RPG", GetType(System.String))
        ' Filled with the player's PlayerID and hidden in the grid.
        dtCurrLeaders.Columns.Add("pid", GetType(Int16))

        dtCurrPromising.Columns.Add("#", GetType(Int16))
        dtCurrPromising.Columns.Add("P", GetType(System.String))
        dtCurrPromising.Columns.Add("Name", GetType(System.String))
        dtCurrPromising.Columns.Add("YR", GetType(System.String))
        dtCurrPromising.Columns.Add("CUR", GetType(System.String))
        dtCurrPromising.Columns.Add("POT", GetType(System.String))
        dtCurrPromising.Columns.Add("pid", GetType(Int16))

        dtPlayerAttitudes.Columns.Add("Pos", GetType(System.String))
        dtPlayerAttitudes.Columns.Add("Name", GetType(System.String))
        dtPlayerAttitudes.Columns.Add("Coach", GetType(System.String))
        dtPlayerAttitudes.Columns.Add("Team", GetType(System.String))
        ' Sum of the two attitude scores; it is hidden and used only as the sort key.
        dtPlayerAttitudes.Columns.Add("att", GetType(Int16))
        dtPlayerAttitudes.Columns.Add("pid", GetType(Int16))

        dtNextGame.Columns.Add("Team Info", GetType(System.String))

        dtTopTeams.Columns.Add("No", GetType(System.String))
        dtTopTeams.Columns.Add("Team", GetType(System.String))
        ' Integer rank kept beside the text column No so that the sort is numeric. As text, '10.'
        ' would sort before '2.'.
        dtTopTeams.Columns.Add("rank", GetType(Int16))

        dtNorton.Columns.Add("Candidate", GetType(System.String))
        dtNorton.Columns.Add("pid", GetType(Int16))

        dtWeeklyAwardWinners.Columns.Add("Award Winner", GetType(System.String))
        dtWeeklyAwardWinners.Columns.Add("pid", GetType(Int16))

        dtSignings.Columns.Add("Recruit Signings", GetType(System.String))
        dtSignings.Columns.Add("pid", GetType(Int16))

        dtRecruits.Columns.Add("Rank", GetType(System.String))
        dtRecruits.Columns.Add("Pos", GetType(System.String))
        dtRecruits.Columns.Add("Name", GetType(System.String))
        dtRecruits.Columns.Add("Int", GetType(System.String))
        ' Points spent by the coach's team; it is hidden and used as the sort key. The pid column
        ' after it holds the recruit's RecruitList index.
        dtRecruits.Columns.Add("spent", GetType(Int16))
        dtRecruits.Columns.Add("pid", GetType(Int16))

        dtTopClasses.Columns.Add("Rank", GetType(System.String))
        dtTopClasses.Columns.Add("Team", GetType(System.String))
    End Sub


    ''' <summary>
    ''' Lists yesterday's games in which either team is in the selected team's conference. Each game
    ''' takes three rows: visitor and score, home and score, then a blank spacer.
    ''' </summary>
    Private Sub gameScores()
        'show yesterday's scores for all teams in user's conference
        Dim iDay As Short
        Dim i As Short

        'disable scores build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 1

        'clear data table
        dtGameScores.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtGameScores
        ' The grid's columns come from the bound table, so widths are set after binding; every
        ' builder repeats this pattern.
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 225

        ' Index of the previous day, one less than the index nextGame uses for today. Example:
        ' GameDate 200 gives 200-1-196 = 3.
        iDay = CShort(League.GameDate - 1 - 196)

        ' Only days 1 to 142 are read from ScheduleList. Outside that range, or with no team
        ' selected, the placeholder row is shown. A valid day with no matching games leaves the
        ' table empty.
        If iDay >= 1 And iDay <= 142 And iWidgetTeam > 0 Then
            For i = 1 To ScheduleList(iDay).Count()
                ' Entries whose home or visitor ID is not above zero are skipped before TeamList
                ' is indexed with those IDs.
                If ScheduleList(iDay).Item(i).Home > 0 And ScheduleList(iDay).Item(i).Visitor > 0 Then
                    If TeamList.Item(ScheduleList(iDay).Item(i).Home).ConferenceID = TeamList.Item(iWidgetTeam).ConferenceID Or TeamList.Item(ScheduleList(iDay).Item(i).Visitor).ConferenceID = TeamList.Item(iWidgetTeam).ConferenceID Then
                        dtGameScores.Rows.Add(TeamList.Item(ScheduleList(iDay).Item(i).Visitor).GetSchoolName() & " " & CStr(ScheduleList(iDay).Item(i).VisitorScore))
                        dtGameScores.Rows.Add(TeamList.Item(ScheduleList(iDay).Item(i).Home).GetSchoolName() & " " & CStr(ScheduleList(iDay).Item(i).HomeScore))
                        dtGameScores.Rows.Add("")
                    End If
                End If
            Next i
        Else
            dtGameScores.Rows.Add("No games yesterday")
        End If

    End Sub
    ''' <summary>
    ''' Fills the roster widget for iWidgetTeam with either season averages or scouted ratings, as
    ''' chosen by iCurrentData, and sorts the rows by jersey number. Both tables have seven columns
    ''' and share the first three. That lets the same width settings and the final sort on '#' work
    ''' for either table.
    ''' </summary>
    Private Sub currLeaders()
        Dim i As Short
        Dim RTB As String
        Dim PTB As String
        Dim SPG As String
        Dim iExpP As Short
        Dim iExpR As Short
        Dim sCurr As String
        Dim sPot As String

        'disable roster build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 2

        'flip between datatable and clear it
        If iCurrentData = 1 Then
            'loading curr leaders
            dtCurrLeaders.Clear()

            'bind grid to data source
            WidgetGridSource.DataSource = dtCurrLeaders
            WidgetGrid.DataSource = WidgetGridSource

            'set columnwidths
            WidgetGrid.Columns(0).Width = 20
            WidgetGrid.Columns(1).Width = 22
            WidgetGrid.Columns(2).Width = 78
            WidgetGrid.Columns(3).Width = 35
            WidgetGrid.Columns(4).Width = 35
            WidgetGrid.Columns(5).Width = 35
            WidgetGrid.Columns(6).Width = WidgetGrid.Columns(6).MinimumWidth
            WidgetGrid.Columns(6).Visible = False

            For i = 1 To TeamList.Item(iWidgetTeam).NumPlayers
                ' Roster slots whose player ID is not above zero are skipped.
                If TeamList.Item(iWidgetTeam).GetCurrentPlayers(i) > 0 Then
                    With PlayerList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i))
                        ' Averages at or below zero show as 0.0, and positive ones are rounded to
                        ' one decimal by Format. Despite its name, PTB holds PPG, RTB holds APG
                        ' and SPG holds RPG.
                        If CurrentStatsList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i)).PPG > 0 Then
                            PTB = Format(CurrentStatsList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i)).PPG, "0.0")
                        Else
                            PTB = "0.0"
                        End If
                        If CurrentStatsList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i)).APG > 0 Then
                            RTB = Format(CurrentStatsList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i)).APG, "0.0")
                        Else
                            RTB = "0.0"
                        End If
                        If CurrentStatsList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i)).RPG > 0 Then
                            SPG = Format(CurrentStatsList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i)).RPG, "0.0")
                        Else
                            SPG = "0.0"
                        End If

                        ' The name is the first initial plus the last name, for example 'J.
                        ' Smith'. The hidden last value is the PlayerID.
                        dtCurrLeaders.Rows.Add(.JerseyNum, ConvertPosition(.Position), Trim(Mid(.GetFirstName, 1, 1)) & ". " & .GetLastName(), PTB, RTB, SPG, .PlayerID)
                    End With
                End If
            Next i

        Else
            'loading curr promising
            dtCurrPromising.Clear()

            'bind grid to data source
            WidgetGridSource.DataSource = dtCurrPromising
            WidgetGrid.DataSource = WidgetGridSource

            'set columnwidths
            WidgetGrid.Columns(0).Width = 20
            WidgetGrid.Columns(1).Width = 22
            WidgetGrid.Columns(2).Width = 78
            WidgetGrid.Columns(3).Width = 35
            WidgetGrid.Columns(4).Width = 35
            WidgetGrid.Columns(5).Width = 35
            WidgetGrid.Columns(6).Width = WidgetGrid.Columns(6).MinimumWidth
            WidgetGrid.Columns(6).Visible = False

            For i = 1 To TeamList.Item(iWidgetTeam).NumPlayers
                If TeamList.Item(iWidgetTeam).GetCurrentPlayers(i) > 0 Then
                    With PlayerList.Item(TeamList.Item(iWidgetTeam).GetCurrentPlayers(i))
                        ' Ratings are shown only when GetScoring(3) is positive. Otherwise both
                        ' values are set to -100, which later prints '-' in both columns.
                        If .GetScoring(3) > 0 Then
                            iExpP = .GetScoutedCredits(1)
                            iExpR = .GetScoutedPotential(1)
                        Else
                            iExpP = -100
                            iExpR = -100
                        End If
                        ' The current value is capped at the potential value, so the current
                        ' column never shows more than the potential column.
                        If iExpP > iExpR Then
                            iExpP = iExpR
                        End If
                        sCurr = ""
                        sPot = ""
                        ' Both values go through the same thresholds to half-step rating strings.
                        ' Example: 250 and 640 give 3.0 and 4.5, while 350 and 350 both give 3.5.
                        ' Values from -99 to 0 give 0.5.
                        If iExpP > -100 Then
                            If iExpP >= 930 Then
                                sCurr = "5.0"
                            ElseIf iExpP >= 630 Then
                                sCurr = "4.5"
                            ElseIf iExpP >= 370 Then
                                sCurr = "4.0"
                            ElseIf iExpP >= 300 Then
                                sCurr = "3.5"
                            ElseIf iExpP >= 250 Then
                                sCurr = "3.0"
                            ElseIf iExpP >= 200 Then
                                sCurr = "2.5"
                            ElseIf iExpP >= 150 Then
                                sCurr = "2.0"
                            ElseIf iExpP >= 100 Then
                                sCurr = "1.5"
                            ElseIf iExpP > 0 Then
                                sCurr = "1.0"
                            Else
                                sCurr = "0.5"
                            End If
                            If iExpR >= 930 Then
                                sPot = "5.0"
                            ElseIf iExpR >= 630 Then
                                sPot = "4.5"
                            ElseIf iExpR >= 370 Then
                                sPot = "4.0"
                            ElseIf iExpR >= 300 Then
                                sPot = "3.5"
                            ElseIf iExpR >= 250 Then
                                sPot = "3.0"
                            ElseIf iExpR >= 200 Then
                                sPot = "2.5"
                            ElseIf iExpR >= 150 Then
                                sPot = "2.0"
                            ElseIf iExpR >= 100 Then
                                sPot = "1.5"
                            ElseIf iExpR > 0 Then
                                sPot = "1.0"
                            Else
                                sPot = "0.5"
                            End If
                        Else
                            sCurr = "-"
                            sPot = "-"
                        End If

                        ' YR comes from ConvertToYear applied to Experience; CUR and POT hold the
                        ' strings built above.
                        dtCurrPromising.Rows.Add(.JerseyNum, ConvertPosition(.Position), Trim(Mid(.GetFirstName, 1, 1)) & ". " & .GetLastName(), ConvertToYear(.Experience), sCurr, sPot, .PlayerID)
                    End With
                End If
            Next i

        End If

        ' Sorting on the jersey column applies to whichever of the two tables was bound above.
        WidgetGrid.Sort(WidgetGrid.Columns("#"), System.ComponentModel.ListSortDirection.Ascending)


    End Sub

    ''' <summary>
    ''' Lists every player on the loaded coach's team, not the combobox team, with coach and team
    ''' attitude marks. Rows are ordered by the sum of both attitudes, highest first.
    ''' </summary>
    Private Sub playerAttitudes()
        'show player morale in team
        Dim i As Short
        Dim iTeam As Short
        Dim sCoach As String
        Dim sTeam As String

        'disable attitude build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 3

        'clear data table
        dtPlayerAttitudes.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtPlayerAttitudes
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 30
        WidgetGrid.Columns(1).Width = 95
        WidgetGrid.Columns(2).Width = 50
        WidgetGrid.Columns(3).Width = 50
        WidgetGrid.Columns(4).Width = WidgetGrid.Columns(4).MinimumWidth
        WidgetGrid.Columns(4).Visible = False
        WidgetGrid.Columns(5).Width = WidgetGrid.Columns(5).MinimumWidth
        WidgetGrid.Columns(5).Visible = False

        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            iTeam = CoachList.Item(League.CoachLoaded).TeamID
            For i = 1 To TeamList.Item(iTeam).NumPlayers
                If TeamList.Item(iTeam).GetCurrentPlayers(i) > 0 Then
                    With PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(i))
                        ' Coach attitude of 50 or less is '-', 51 to 75 is 'ok' and above 75 is
                        ' '+'. Team attitude uses lower cut-offs: 25 or less is '-', 26 to 50 is
                        ' 'ok' and above 50 is '+'. Example: AttitudeC 80 and AttitudeT 30 give
                        ' '+', 'ok' and att 110.
                        If .AttitudeC <= 50 Then
                            sCoach = "-"
                        ElseIf .AttitudeC <= 75 Then
                            sCoach = "ok"
                        Else
                            sCoach = "+"
                        End If
                        If .AttitudeT <= 25 Then
                            sTeam = "-"
                        ElseIf .AttitudeT <= 50 Then
                            sTeam = "ok"
                        Else
                            sTeam = "+"
                        End If

                        dtPlayerAttitudes.Rows.Add(ConvertPosition(.Position), Trim(Mid(.GetFirstName, 1, 1)) & ". " & .GetLastName(), sCoach, sTeam, .AttitudeC + .AttitudeT, .PlayerID)
                    End With
                End If
            Next i
        Else
            ' Used when the loaded coach has no team. Rows.Add with four values leaves the last
            ' two columns at their defaults.
            dtPlayerAttitudes.Rows.Add("No data", " ", " ", 0)
        End If

        ' The hidden att sum puts the highest combined attitude first.
        WidgetGrid.Sort(WidgetGrid.Columns("att"), System.ComponentModel.ListSortDirection.Descending)

    End Sub

    ''' <summary>
    ''' Finds the loaded coach's next scheduled opponent and writes a one-column text report. It
    ''' covers the team's name, records, rank, RPI, head coach and scoring averages, plus the
    ''' opponent's leader in five per-game stats.
    ''' </summary>
    Private Sub nextGame()
        'shows build data for next opponent
        Dim dPPG As Double
        Dim dAPG As Double
        Dim dRPG As Double
        Dim dSPG As Double
        Dim dBPG As Double
        Dim iScores As Short
        Dim iAssists As Short
        Dim iRebounds As Short
        Dim iSteals As Short
        Dim iBlocks As Short
        Dim iDay As Short
        Dim i As Short
        Dim k As Short
        Dim iNextTeam As Short
        Dim m As Integer

        'disable next game build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 4

        'clear data table
        dtNextGame.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtNextGame
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 225

        ' Today's ScheduleList index; dates before 197 start the search at day 1. Example:
        ' GameDate 200 gives 4.
        If League.GameDate < 197 Then
            iDay = 1
        Else
            iDay = CShort(League.GameDate - 196)
        End If

        ' -1000 matches no schedule entry, so a coach without a team finds no opponent.
        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            k = CoachList.Item(League.CoachLoaded).TeamID
        Else
            k = -1000
        End If

        ' Searches forward day by day, keeping the last entry of the day that involves the team.
        ' Once an opponent is found, setting i to 142 makes Next end the loop after this day.
        For i = iDay To 142
            For m = 1 To ScheduleList(i).Count()
                If ScheduleList(i).Item(m).Home = k Then
                    iNextTeam = ScheduleList(i).Item(m).Visitor
                ElseIf ScheduleList(i).Item(m).Visitor = k Then
                    iNextTeam = ScheduleList(i).Item(m).Home
                End If
            Next m
            If iNextTeam > 0 Then
                i = 142
            End If
        Next i
        If iNextTeam > 0 Then
            With TeamList.Item(iNextTeam)
                dPPG = 0.0
                iScores = 0
                dAPG = 0.0
                iAssists = 0
                dRPG = 0.0
                iRebounds = 0
                dSPG = 0.0
                iSteals = 0
                dBPG = 0.0
                iBlocks = 0
                ' Each stat keeps the highest value among players with at least one game. The
                ' strict > keeps the earlier player on ties. It also leaves the ID at 0 when no
                ' player's value is above zero, which prints N/A.
                For i = 1 To TeamList.Item(iNextTeam).NumPlayers
                    If TeamList.Item(iNextTeam).GetCurrentPlayers(i) > 0 Then
                        With CurrentStatsList.Item(TeamList.Item(iNextTeam).GetCurrentPlayers(i))
                            If .G > 0 Then
                                If .PPG > dPPG Then
                                    dPPG = CDbl(.PPG)
                                    iScores = TeamList.Item(iNextTeam).GetCurrentPlayers(i)
                                End If
                                If .APG > dAPG Then
                                    dAPG = CDbl(.APG)
                                    iAssists = TeamList.Item(iNextTeam).GetCurrentPlayers(i)
                                End If
                                If .RPG > dRPG Then
                                    dRPG = CDbl(.RPG)
                                    iRebounds = TeamList.Item(iNextTeam).GetCurrentPlayers(i)
                                End If
                                If .SPG > dSPG Then
                                    dSPG = CDbl(.SPG)
                                    iSteals = TeamList.Item(iNextTeam).GetCurrentPlayers(i)
                                End If
                                If .BPG > dBPG Then
                                    dBPG = CDbl(.BPG)
                                    iBlocks = TeamList.Item(iNextTeam).GetCurrentPlayers(i)
                                End If
                            End If
                        End With
                    End If
                Next i
                dtNextGame.Rows.Add(.GetSchoolName() & " " & .GetMascotName())
                dtNextGame.Rows.Add("Record : (" & CStr(.Wins) & "-" & CStr(.Losses) & ", " & CStr(.ConfWins) & "-" & CStr(.ConfLosses) & ")")
                If .Rank > 0 Then
                    dtNextGame.Rows.Add("Rank : " & CStr(.Rank))
                Else
                    dtNextGame.Rows.Add("Rank : N/R")
                End If
                ' RPI is printed to three decimals, followed by its rank.
                dtNextGame.Rows.Add("RPI : " & Format(.RPI, "0.000") & " (rank #" & CStr(.RPIRank) & ")")
                ' The head coach row and the line under it both read the coach at GetCoachID(1).
                dtNextGame.Rows.Add("Head Coach : " & CoachList.Item(.GetCoachID(1)).GetFirstName() & " " & CoachList.Item(.GetCoachID(1)).GetLastName())
                dtNextGame.Rows.Add("     " & CStr(CoachList.Item(.GetCoachID(1)).CoachExperience) & " seasons - record : (" & CStr(CoachList.Item(.GetCoachID(1)).CoachWins) & "-" & CStr(CoachList.Item(.GetCoachID(1)).CoachLosses) & ")")
                ' Per-game points scored and allowed are the totals divided by TeamG, formatted
                ' with at least two integer digits: 7.5 shows as 07.5 and 80 as 80.0. The TeamG
                ' check avoids dividing by zero before the first game.
                If TeamStatsList.Item(iNextTeam).TeamG > 0 Then
                    dtNextGame.Rows.Add("PTS Scored/Allowed : " & Format((TeamStatsList.Item(iNextTeam).TeamPoints / TeamStatsList.Item(iNextTeam).TeamG), "00.0") & "/" & Format((TeamStatsList.Item(iNextTeam).OpponentPoints / TeamStatsList.Item(iNextTeam).TeamG), "00.0"))
                Else
                    dtNextGame.Rows.Add("PTS Scored/Allowed : 0.0/0.0")
                End If
                dtNextGame.Rows.Add(" ")
                dtNextGame.Rows.Add("Team Leaders")
                If iScores > 0 Then
                    dtNextGame.Rows.Add("Scoring : " & PlayerList.Item(iScores).GetFirstName() & " " & PlayerList.Item(iScores).GetLastName() & " - " & Format(dPPG, "0.0"))
                Else
                    dtNextGame.Rows.Add("Scoring : N/A")
                End If
                If iAssists > 0 Then
                    dtNextGame.Rows.Add("Assists : " & PlayerList.Item(iAssists).GetFirstName() & " " & PlayerList.Item(iAssists).GetLastName() & " - " & Format(dAPG, "0.0"))
                Else
                    dtNextGame.Rows.Add("Assists : N/A")
                End If
                If iRebounds > 0 Then
                    dtNextGame.Rows.Add("Rebounds : " & PlayerList.Item(iRebounds).GetFirstName() & " " & PlayerList.Item(iRebounds).GetLastName() & " - " & Format(dRPG, "0.0"))
                Else
                    dtNextGame.Rows.Add("Rebounds : N/A")
                End If
                If iSteals > 0 Then
                    dtNextGame.Rows.Add("Steals : " & PlayerList.Item(iSteals).GetFirstName() & " " & PlayerList.Item(iSteals).GetLastName() & " - " & Format(dSPG, "0.0"))
                Else
                    dtNextGame.Rows.Add("Steals : N/A")
                End If
                If iBlocks > 0 Then
                    dtNextGame.Rows.Add("Blocks : " & PlayerList.Item(iBlocks).GetFirstName() & " " & PlayerList.Item(iBlocks).GetLastName() & " - " & Format(dBPG, "0.0"))
                Else
                    dtNextGame.Rows.Add("Blocks : N/A")
                End If
            End With
        Else
            dtNextGame.Rows.Add("No opponent scheduled")
        End If
    End Sub

    ''' <summary>
    ''' Lists each team whose Rank is from 1 to 25, with its record, ordered by the hidden integer
    ''' rank. A rank that no team holds leaves no row.
    ''' </summary>
    Private Sub top25()
        'shows the top 25 teams
        Dim i As Short

        'disable top25 build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 5

        'clear data table
        dtTopTeams.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtTopTeams
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 30
        WidgetGrid.Columns(1).Width = 195
        WidgetGrid.Columns(2).Width = WidgetGrid.Columns(2).MinimumWidth
        WidgetGrid.Columns(2).Visible = False

        For i = 1 To TeamList.Count()
            With TeamList.Item(i)
                If .Rank > 0 And .Rank <= 25 Then
                    dtTopTeams.Rows.Add(CStr(.Rank) & ".", .GetSchoolName() & " (" & CStr(.Wins) & "-" & CStr(.Losses) & ")", .Rank)
                End If
            End With
        Next i

        WidgetGrid.Sort(WidgetGrid.Columns("rank"), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

    ''' <summary>
    ''' Shows up to five entries from League.GetNortonList; zero entries are skipped. Each entry is
    ''' a header row, two stat rows and a blank spacer. Before GameDate 99 only a placeholder row
    ''' appears.
    ''' </summary>
    Private Sub currNorton()
        'displays current norton watch list
        Dim i As Short
        Dim PTB As String
        Dim RTB As String
        Dim SPG As String
        Dim BPG As String
        Dim BLK As String

        'disable norton build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 6

        'clear data table
        dtNorton.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtNorton
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        If League.GameDate < 99 Then
            dtNorton.Rows.Add("No Candidates Yet", 0)
        Else
            For i = 1 To 5
                If League.GetNortonList(i) > 0 Then
                    ' The header row holds the position, the full name and the school, found
                    ' through the player's TeamID.
                    With PlayerList.Item(League.GetNortonList(i))
                        dtNorton.Rows.Add(ConvertPosition(.Position) & " - " & .GetFirstName() & " " & .GetLastName() & " - " & TeamList.Item(.TeamID).GetSchoolName(), .PlayerID)
                    End With
                    With CurrentStatsList.Item(League.GetNortonList(i))
                        ' The string names do not match the stats they hold: SPG carries RPG, BPG
                        ' carries SPG and BLK carries BPG. Non-positive averages show as 0.0.
                        If .PPG > 0 Then
                            PTB = Format(.PPG, "0.0")
                        Else
                            PTB = "0.0"
                        End If
                        If .APG > 0 Then
                            RTB = Format(.APG, "0.0")
                        Else
                            RTB = "0.0"
                        End If
                        If .RPG > 0 Then
                            SPG = Format(.RPG, "0.0")
                        Else
                            SPG = "0.0"
                        End If
                        If .SPG > 0 Then
                            BPG = Format(.SPG, "0.0")
                        Else
                            BPG = "0.0"
                        End If
                        If .BPG > 0 Then
                            BLK = Format(.BPG, "0.0")
                        Else
                            BLK = "0.0"
                        End If

                        ' Both stat rows carry the same PlayerID in the hidden column as the
                        ' header row.
                        dtNorton.Rows.Add("     PPG : " & PTB & " - APG : " & RTB & " - RPG : " & SPG, .PlayerID)
                        dtNorton.Rows.Add("            SPG : " & BPG & " - BPG : " & BLK, .PlayerID)
                    End With

                    'add a gap between players
                    dtNorton.Rows.Add(" ", 0)
                End If
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Lists the conference Player of the Week and Freshman of the Week winners for the combobox
    ''' team's conference, each section under a heading row, then colours the headings.
    ''' </summary>
    Private Sub awardWinners()
        'shows current award winners
        Dim j As Integer
        Dim ConfAward As String
        Dim iConf As Short
        Dim RowAward As System.Windows.Forms.DataGridViewRow
        Dim k As Integer

        'disable awards build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 7

        'clear data table
        dtWeeklyAwardWinners.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtWeeklyAwardWinners
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        iConf = TeamList.Item(iWidgetTeam).ConferenceID
        ' A leading spacer, then the heading; the hidden 0 marks rows that belong to no player.
        dtWeeklyAwardWinners.Rows.Add(" ", 0)
        dtWeeklyAwardWinners.Rows.Add(ConferenceList.Item(iConf).GetConfName() & " Player Of The Week", 0)
        ConfAward = ConferenceList.Item(iConf).GetConfName() & " Player of the Week"
        ' Walks AwardList from the last entry to the first and keeps entries whose award text
        ' equals ConfAward exactly. Each match adds a spacer, a week line and a name row whose
        ' hidden column holds the winner's PlayerID.
        For j = AwardList.Count() To 1 Step -1
            If AwardList.Item(j).GetAward() = ConfAward Then
                dtWeeklyAwardWinners.Rows.Add(" ", 0)
                ' Week times 7 is passed to ConvertDate; for example, Week 3 gives 21.
                dtWeeklyAwardWinners.Rows.Add("Week Ended " & ConvertDate(CShort(AwardList.Item(j).Week * 7)), 0)
                dtWeeklyAwardWinners.Rows.Add(AwardList.Item(j).GetPlayerName() & " - " & AwardList.Item(j).GetTeamName, AwardList.Item(j).PlayerID)
            End If
        Next j

        dtWeeklyAwardWinners.Rows.Add(" ", 0)
        dtWeeklyAwardWinners.Rows.Add(ConferenceList.Item(iConf).GetConfName() & " Freshman Of The Week", 0)
        ConfAward = ConferenceList.Item(iConf).GetConfName() & " Freshman of the Week"
        For j = AwardList.Count() To 1 Step -1
            If AwardList.Item(j).GetAward() = ConfAward Then
                dtWeeklyAwardWinners.Rows.Add(" ", 0)
                dtWeeklyAwardWinners.Rows.Add("Week Ended " & ConvertDate(CShort(AwardList.Item(j).Week * 7)), 0)
                dtWeeklyAwardWinners.Rows.Add(AwardList.Item(j).GetPlayerName() & " - " & AwardList.Item(j).GetTeamName, AwardList.Item(j).PlayerID)
            End If
        Next j

        ' Colouring runs after all rows are added, because the grid rows come from the bound
        ' table. The two heading rows, matched by their text, get RGB 255,225,0, and every other
        ' row is set to white.
        For k = 0 To WidgetGrid.RowCount - 1
            RowAward = WidgetGrid.Rows(CInt(k))
            If WidgetGrid(0, k).Value = ConferenceList.Item(iConf).GetConfName() & " Player Of The Week" Or WidgetGrid(0, k).Value = ConferenceList.Item(iConf).GetConfName() & " Freshman Of The Week" Then
                RowAward.DefaultCellStyle.ForeColor = Color.FromArgb(CType(255, Byte), CType(225, Byte), CType(0, Byte))
            Else
                RowAward.DefaultCellStyle.ForeColor = Color.White
            End If
        Next k

    End Sub

    ''' <summary>
    ''' For each team in the combobox team's conference, in alphabetical order, lists committed
    ''' recruits and their signing type from the Signings table of the working save. Each team block
    ''' is a header, a dashed rule, the recruits or a 'No recruits signed' line, and a blank spacer.
    ''' </summary>
    Private Sub recruitSignings()
        Dim bPassRec As Boolean
        Dim dbRecruiting As DAO.Database
        Dim rsSignings As DAO.Recordset
        Dim sDistinctRecruit() As String
        Dim sRecruitIDs() As Short
        Dim i As Short
        Dim j As Short
        Dim iNextTeam As Short
        Dim k As Short
        Dim iJunk As Short
        Dim tJunk As String
        ' Slots 1 to NumTeams hold the conference's teams; slot 0 is unused.
        ReDim sDistinctRecruit(20)
        ReDim sRecruitIDs(20)

        'disable signings build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 8

        'clear data table
        dtSignings.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtSignings
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 225
        WidgetGrid.Columns(1).Width = WidgetGrid.Columns(1).MinimumWidth
        WidgetGrid.Columns(1).Visible = False

        ' iNextTeam here holds the conference ID of the combobox team.
        iNextTeam = TeamList.Item(iWidgetTeam).ConferenceID
        'get team ids and team names of conference and sort them
        For i = 1 To ConferenceList.Item(iNextTeam).NumTeams
            sDistinctRecruit(i) = TeamList.Item(ConferenceList.Item(iNextTeam).GetTeams(i)).GetSchoolName()
            sRecruitIDs(i) = TeamList.Item(ConferenceList.Item(iNextTeam).GetTeams(i)).TeamID
        Next i
        ' The same paired bubble sort as in SetupWidgets, applied to the conference's teams.
        For j = 1 To ConferenceList.Item(iNextTeam).NumTeams
            For k = 1 To ConferenceList.Item(iNextTeam).NumTeams - 1
                'alphabetize list
                If sDistinctRecruit(k) > sDistinctRecruit(k + 1) Then
                    tJunk = sDistinctRecruit(k)
                    sDistinctRecruit(k) = sDistinctRecruit(k + 1)
                    sDistinctRecruit(k + 1) = tJunk
                    iJunk = sRecruitIDs(k)
                    sRecruitIDs(k) = sRecruitIDs(k + 1)
                    sRecruitIDs(k + 1) = iJunk
                End If
            Next k
        Next j

        For i = 1 To ConferenceList.Item(iNextTeam).NumTeams
            dtSignings.Rows.Add(TeamList.Item(sRecruitIDs(i)).GetSchoolName() & " Recruits", 0)
            dtSignings.Rows.Add("------------------------------------------------------", 0)
            bPassRec = False
            For j = 1 To RecruitList.Count()
                ' A recruit belongs to this team when its CommittedTeam equals the team's ID. The
                ' hidden column stores j, the RecruitList index.
                If RecruitList.Item(j).CommittedTeam = TeamList.Item(sRecruitIDs(i)).TeamID Then
                    bPassRec = True
                    ' The database file is opened, queried and closed for each committed recruit;
                    ' the third argument opens it read-only.
                    dbRecruiting = DAODBEngine_definst.OpenDatabase((My.Application.Info.DirectoryPath() & "\saves\working.cbb"), True, True, System.Reflection.Missing.Value)
                    ' Selects the Signings row whose Recruit equals the RecruitList index j. Type
                    ' 'V' is tagged (V) and 'S' is tagged (LOI); other types add no row.
                    rsSignings = dbRecruiting.OpenRecordset(("SELECT * FROM Signings WHERE Recruit = " & CStr(j)), System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)

                    If rsSignings.Fields("Type").Value = "V" Then
                        dtSignings.Rows.Add(ConvertPosition(RecruitList.Item(j).Position) & " " & RecruitList.Item(j).GetFirstName() & " " & RecruitList.Item(j).GetLastName() & " (V)", j)
                    ElseIf rsSignings.Fields("Type").Value = "S" Then
                        dtSignings.Rows.Add(ConvertPosition(RecruitList.Item(j).Position) & " " & RecruitList.Item(j).GetFirstName() & " " & RecruitList.Item(j).GetLastName() & " (LOI)", j)
                    End If

                    rsSignings.Close()
                    dbRecruiting.Close()
                End If
            Next j
            ' bPassRec records that at least one recruit committed to this team.
            If bPassRec = False Then
                dtSignings.Rows.Add("No recruits signed", 0)
            End If
            dtSignings.Rows.Add(" ", 0)
        Next i

    End Sub
    ''' <summary>
    ''' Lists every recruit the loaded coach's team has spent points on, showing rank, position,
    ''' name and an interest mark. Hidden columns hold the points spent and the RecruitList index.
    ''' Rows are sorted by points spent, highest first, and recruits holding this team's scholarship
    ''' offer are coloured.
    ''' </summary>
    Private Sub targetedRecruits()
        'show current rank on targeted recruits
        Dim i As Short
        Dim sCoachInterest As String
        Dim sName As String
        Dim iCoach As Short
        Dim iptkm As Short
        Dim RowRosterC As System.Windows.Forms.DataGridViewRow

        'disable targets build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 9

        'clear data table
        dtRecruits.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtRecruits
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 40
        WidgetGrid.Columns(1).Width = 25
        WidgetGrid.Columns(2).Width = 120
        WidgetGrid.Columns(3).Width = 40
        WidgetGrid.Columns(4).Width = WidgetGrid.Columns(4).MinimumWidth
        WidgetGrid.Columns(4).Visible = False
        WidgetGrid.Columns(5).Width = WidgetGrid.Columns(5).MinimumWidth
        WidgetGrid.Columns(5).Visible = False

        If CoachList.Item(League.CoachLoaded).TeamID > 0 Then
            iCoach = CoachList.Item(League.CoachLoaded).TeamID
            For i = 1 To RecruitList.Count()
                If RecruitList.Item(i).GetPointsSpent(iCoach) > 0 Then
                    With RecruitList.Item(i)
                        sCoachInterest = "?"
                        ' Interest marks use lower cut-offs up to GameDate 93 and higher ones
                        ' after it. Example: interest 12 shows '+++' on date 90 but '+' on date
                        ' 100. Interest of 0 or less shows '-'.
                        If League.GameDate <= 93 Then
                            If .GetInterest(iCoach) > 0 Then
                                If .GetInterest(iCoach) > 10 Then
                                    sCoachInterest = "+++"
                                ElseIf .GetInterest(iCoach) > 5 Then
                                    sCoachInterest = "++"
                                ElseIf .GetInterest(iCoach) > 0 Then
                                    sCoachInterest = "+"
                                End If
                            Else
                                sCoachInterest = "-"

                            End If
                        Else
                            If .GetInterest(iCoach) > 0 Then
                                If .GetInterest(iCoach) > 30 Then
                                    sCoachInterest = "+++"
                                ElseIf .GetInterest(iCoach) > 15 Then
                                    sCoachInterest = "++"
                                ElseIf .GetInterest(iCoach) > 0 Then
                                    sCoachInterest = "+"
                                End If
                            Else
                                sCoachInterest = "-"
                            End If
                        End If

                        ' CommittedTeam 0 leaves the name plain; otherwise the committed team's
                        ' abbreviation is added in parentheses.
                        If .CommittedTeam = 0 Then
                            sName = Trim(Mid(.GetFirstName(), 1, 1)) & ". " & .GetLastName()
                        Else
                            sName = Trim(Mid(.GetFirstName(), 1, 1)) & ". " & .GetLastName() & " (" & TeamList.Item(.CommittedTeam).GetTeamAbbrev() & ")"
                        End If
                        ' The rank from GetWSSNRank(1) is shown as text with a trailing dot. The
                        ' last value, i, is read back after sorting to find the recruit.
                        dtRecruits.Rows.Add(CStr(.GetWSSNRank(1)) & ".", ConvertPosition(.Position), sName, sCoachInterest, .GetPointsSpent(iCoach), i)
                    End With
                End If
            Next i
        Else
            ' The placeholder row sets spent and the index column to 0.
            dtRecruits.Rows.Add(" ", " ", "No Data", " ", 0, 0)
        End If

        ' Sorting happens before colouring because it reorders the grid rows.
        WidgetGrid.Sort(WidgetGrid.Columns("spent"), System.ComponentModel.ListSortDirection.Descending)

        For iptkm = 0 To WidgetGrid.RowCount - 1
            RowRosterC = WidgetGrid.Rows(CInt(iptkm))
            ' iCoach stays 0 when the coach has no team. Colouring is then skipped, so the
            ' placeholder row's index 0 is never looked up.
            If iCoach > 0 Then
                ' Column 5 holds the RecruitList index, so each sorted row finds its own recruit.
                If RecruitList.Item(WidgetGrid.Item(5, CInt(iptkm)).Value).GetScholarshipOffer(iCoach) = True Then
                    RowRosterC.DefaultCellStyle.ForeColor = Color.FromArgb(CType(255, Byte), CType(225, Byte), CType(0, Byte))
                Else
                    RowRosterC.DefaultCellStyle.ForeColor = Color.White
                End If
            End If
        Next iptkm

    End Sub
    ''' <summary>
    ''' Scores every team's committed recruits by ranking band, sorts the teams by total score and
    ''' lists the top 50 with their conference abbreviation.
    ''' </summary>
    Private Sub recruitingClasses()
        'show the top recruiting classes for the next two seasons
        Dim iClassSize() As Short
        Dim iClassIDs() As Short
        Dim Pts As Short
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim m As Short
        Dim iJunk As Short

        ReDim iClassSize(352)
        ReDim iClassIDs(352)

        'disable class build button, enable other builds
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

        'set widget loaded in db
        iWidgetLoaded(1) = 10

        'clear data table
        dtTopClasses.Clear()

        'bind grid to data source
        WidgetGridSource.DataSource = dtTopClasses
        WidgetGrid.DataSource = WidgetGridSource

        'set columnwidths
        WidgetGrid.Columns(0).Width = 40
        WidgetGrid.Columns(1).Width = 185
        ' iClassIDs starts as the identity 1 to 352, so after sorting it tells which team each
        ' total belongs to.
        For i = 1 To 352
            iClassSize(i) = 0
            iClassIDs(i) = i
        Next i
        'get values for all the constructed recruiting classes
        For i = 1 To RecruitList.Count()
            ' Points per recruit by GetWSSNRank(1): ranks 1-100 give 201 minus rank (1 = 200, 100
            ' = 101). Ranks 101-250 give 75 minus Int(rank/10) (101 = 65, 250 = 50). Ranks 251-500
            ' give Int(500/rank*25) (251 = 49, 500 = 25). Ranks 501-1000 give Int(750/rank*15)
            ' (501 = 22, 1000 = 11). Ranks 1001-1500 give 5, and higher ranks give 1.
            If RecruitList.Item(i).CommittedTeam > 0 Then
                If RecruitList.Item(i).GetWSSNRank(1) <= 100 Then
                    iClassSize(RecruitList.Item(i).CommittedTeam) = CShort(iClassSize(RecruitList.Item(i).CommittedTeam) + (201 - RecruitList.Item(i).GetWSSNRank(1)))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 250 Then
                    iClassSize(RecruitList.Item(i).CommittedTeam) = CShort(iClassSize(RecruitList.Item(i).CommittedTeam) + (75 - Int(RecruitList.Item(i).GetWSSNRank(1) / 10)))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 500 Then
                    iClassSize(RecruitList.Item(i).CommittedTeam) = CShort(iClassSize(RecruitList.Item(i).CommittedTeam) + Int(((500 / RecruitList.Item(i).GetWSSNRank(1)) * 25)))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 750 Then
                    iClassSize(RecruitList.Item(i).CommittedTeam) = CShort(iClassSize(RecruitList.Item(i).CommittedTeam) + Int(((750 / RecruitList.Item(i).GetWSSNRank(1)) * 15)))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 1000 Then
                    iClassSize(RecruitList.Item(i).CommittedTeam) = CShort(iClassSize(RecruitList.Item(i).CommittedTeam) + Int(((750 / RecruitList.Item(i).GetWSSNRank(1)) * 15)))
                ElseIf RecruitList.Item(i).GetWSSNRank(1) <= 1500 Then
                    iClassSize(RecruitList.Item(i).CommittedTeam) += 5
                Else
                    iClassSize(RecruitList.Item(i).CommittedTeam) += 1
                End If
            End If
        Next i
        'sort the classes by decreasing rank
        For j = 1 To 352
            For k = 1 To 351
                If iClassSize(k) < iClassSize(k + 1) Then
                    Pts = iClassSize(k)
                    iClassSize(k) = iClassSize(k + 1)
                    iClassSize(k + 1) = Pts
                    iJunk = iClassIDs(k)
                    iClassIDs(k) = iClassIDs(k + 1)
                    iClassIDs(k + 1) = iJunk
                End If
            Next k
        Next j
        'add top classes to grid
        For m = 1 To 50
            dtTopClasses.Rows.Add(CStr(m) & ".", (TeamList.Item(iClassIDs(m)).GetSchoolName() & " (" & ConferenceList.Item(TeamList.Item(iClassIDs(m)).ConferenceID).GetConfAbbrev() & ")"))
        Next
    End Sub

    ''' <summary>
    ''' Switches iCurrentData between 1 and 2 on every tick but rebuilds only while the roster
    ''' widget is current, which is when its button is hidden. Otherwise the switch only decides
    ''' which table the next currLeaders call shows.
    ''' </summary>
    Private Sub RosterTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RosterTimer.Tick
        'cycle between reg roster/player of week
        If iCurrentData = 1 Then
            iCurrentData = 2
        Else
            iCurrentData = 1
        End If
        If Not butRoster.Visible Then
            currLeaders()
        End If
    End Sub

End Class
