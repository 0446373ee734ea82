Option Strict Off
Option Explicit On

Partial Public Class frmRoster
    Inherits LoadOnceForm

    ''' <summary>
    ''' The roster screen's option views and the player interactions shared by its grids. Each Show*
    ''' option fills its data, then sets which grids, panels and buttons are visible. FillStatsPages
    ''' and ShowPreview put rows into the StatsPage1-3 and TeamStats tables. The stats tab handlers
    ''' change iRosterMode, iLeagueMode or iTourn before ShowCurrentStats redraws. A cell entry in
    ''' any grid makes that row's player the target of the cut and redshirt buttons. A mouse press
    ''' on a row opens the player card or the editor, or drags the player onto the depth chart or
    ''' the substitution matrix.
    ''' </summary>
    Private StatsPage1 As New DataTable
    Private StatsPage2 As New DataTable
    Private StatsPage3 As New DataTable
    ''' <summary>
    ''' One row per conference team: the school name and 16 formatted columns, then the same 16
    ''' values as raw numbers in the same order.
    ''' </summary>
    Private TeamStats As New DataTable
    ''' <summary>
    ''' The conference and team lists bound to cmbConferences and cmbTeams (ValueDescriptionPair).
    ''' </summary>
    Private ConferenceVectors As New System.Collections.ArrayList
    Private TeamVectors As New System.Collections.ArrayList
    ''' <summary>
    ''' SelectGridPlayer ignores cell entries while this is False, so cells entered as the grids
    ''' fill do not change CutPlayer.
    ''' </summary>
    Private blnEventsReady As Boolean
    Private blnFormReady As Boolean
    Private LatestSituation As Short
    ''' <summary>
    ''' 1 lets the normal and transition offense combos save; 0 while they are being filled.
    ''' </summary>
    Private eventMode As Short
    Private lSortCol1 As Short
    Private lSortCol2 As Short
    Private lSortCol3 As Short

    ''' <summary>
    ''' Option 1: the roster grid.
    ''' </summary>
    Private Sub ShowCurrent()
        SetupRoster()
        GeneralGrid.Visible = True
    End Sub

    ''' <summary>
    ''' Option 2: the ratings grid.
    ''' </summary>
    Private Sub ShowReturn()
        ShowRatings()
        GeneralGrid.Visible = False
    End Sub

    ''' <summary>
    ''' Option 3: the player stats grids with their tabs.
    ''' </summary>
    Private Sub ShowFormer()
        GeneralGrid.Visible = False
        ShowCurrentStats()
    End Sub

    ''' <summary>
    ''' Option 4: the strategy page.
    ''' </summary>
    Private Sub ShowRecruit()
        PopulateStrategies()
        GeneralGrid.Visible = False
        RatingsGrid.Visible = False
        StatsGrid1.Visible = False
        StatsGrid2.Visible = False
        StatsGrid3.Visible = False
        TeamStatsGrid.Visible = False
        fraInjuryReport.Visible = False
        fraStrategies.Visible = True
        fraStrategies.BringToFront()
        butCutPlayer.Visible = False
        butRedshirt.Visible = False
        HideStatsTabs()
    End Sub

    ''' <summary>
    ''' Option 5: the team stats of every team in the loaded team's conference.
    ''' </summary>
    Private Sub ShowPreview()
        Dim i As Short
        Dim j As Short
        Dim t As Short
        Dim g As Short
        ' Sums for one team are kept as integers and reset at the start of each team.
        Dim pts, fgm, fga, fg3m, fg3a, ftm, fta, ast, reb, blk, stl, tov, orb As Integer
        Dim poss As Double

        ' Clear drops the rows but keeps the columns, so the table is rebuilt from scratch each
        ' time option 5 is chosen.
        TeamStats.Clear()
        With ConferenceList.Item(TeamList.Item(League.TeamLoaded).ConferenceID)
            For i = 1 To .NumTeams
                ' GetTeams(i) gives the TeamList index of the conference's i-th team, for i from 1
                ' to NumTeams.
                t = .GetTeams(i)
                pts = 0 : fgm = 0 : fga = 0 : fg3m = 0 : fg3a = 0 : ftm = 0 : fta = 0
                ast = 0 : reb = 0 : blk = 0 : stl = 0 : tov = 0 : orb = 0
                ' A team's totals are the sums of the CurrentStatsList records of its current
                ' players.
                For j = 1 To TeamList.Item(t).NumPlayers
                    With CurrentStatsList.Item(TeamList.Item(t).GetCurrentPlayers(j))
                        pts = pts + .Points
                        fgm = fgm + .FGM
                        fga = fga + .FGA
                        fg3m = fg3m + .FG3PM
                        fg3a = fg3a + .FG3PA
                        ftm = ftm + .FTM
                        fta = fta + .FTA
                        ast = ast + .Assists
                        ' Rebounds count both ends; offensive rebounds are also kept apart because
                        ' the possession estimate subtracts them.
                        reb = reb + .ORebs + .DRebs
                        orb = orb + .ORebs
                        blk = blk + .Blocks
                        stl = stl + .Steals
                        tov = tov + .Turnovers
                    End With
                Next j
                ' Games are wins plus losses, raised to 1 when none have been played, so an idle
                ' team shows its zero totals instead of dividing by zero. Example: a 10-5 team
                ' with 1200 points has g = 15 and shows 80.0.
                g = TeamList.Item(t).Wins + TeamList.Item(t).Losses
                If g < 1 Then g = 1
                ' Possessions are estimated as FGA - ORB + TOV + 0.44 * FTA and floored at 1.
                ' Example: 900 FGA, 150 ORB, 200 TOV and 300 FTA give 1082, so 1100 points show a
                ' rating of 101.7 per 100 possessions.
                poss = fga - orb + tov + 0.44 * fta
                If poss < 1 Then poss = 1
                ' The argument order must match TeamStats' columns. This is the name, 16 formatted
                ' strings, then the 16 raw values; the percentages come from Pct, so a team with
                ' no attempts shows .000.
                TeamStats.Rows.Add(TeamList.Item(t).GetSchoolName, Format(pts / g, "0.0"), Format(fgm / g, "0.0"), Format(fga / g, "0.0"), Format(Pct(fgm, fga), ".000"), _
                    Format(fg3m / g, "0.0"), Format(fg3a / g, "0.0"), Format(Pct(fg3m, fg3a), ".000"), Format(ftm / g, "0.0"), Format(fta / g, "0.0"), Format(Pct(ftm, fta), ".000"), _
                    Format(ast / g, "0.0"), Format(reb / g, "0.0"), Format(blk / g, "0.0"), Format(stl / g, "0.0"), Format(tov / g, "0.0"), Format(100 * pts / poss, "0.0"), _
                    pts / g, fgm / g, fga / g, Pct(fgm, fga), fg3m / g, fg3a / g, Pct(fg3m, fg3a), ftm / g, fta / g, Pct(ftm, fta), _
                    ast / g, reb / g, blk / g, stl / g, tov / g, 100 * pts / poss)
            Next i
        End With

        ' Only TeamStatsGrid stays visible. The cut and redshirt buttons are hidden because these
        ' rows are teams, not players.
        GeneralGrid.Visible = False
        RatingsGrid.Visible = False
        StatsGrid1.Visible = False
        StatsGrid2.Visible = False
        StatsGrid3.Visible = False
        fraStrategies.Visible = False
        fraInjuryReport.Visible = False
        TeamStatsGrid.Visible = True
        butCutPlayer.Visible = False
        butRedshirt.Visible = False
        HideStatsTabs()
    End Sub

    ''' <summary>
    ''' Returns made divided by tried, or 0 when tried is 0 or less. Example: 45 of 100 gives 0.45,
    ''' shown as ".450". The roster stats also use it for ratios such as assists per turnover, which
    ''' shows 0.00 for a player without turnovers.
    ''' </summary>
    Private Function Pct(ByVal made As Integer, ByVal tried As Integer) As Double
        If tried > 0 Then
            Pct = made / tried
        Else
            Pct = 0
        End If
    End Function

    ''' <summary>
    ''' Both images of every stats tab are hidden (page 1-3, type 1-3, season and postseason). The
    ''' other views call this because these tabs belong to option 3 only.
    ''' </summary>
    Private Sub HideStatsTabs()
        imgStats1Tab1.Visible = False
        imgStats1Tab2.Visible = False
        imgStats2Tab1.Visible = False
        imgStats2Tab2.Visible = False
        imgStats3Tab1.Visible = False
        imgStats3Tab2.Visible = False
        imgStatsType1Tab1.Visible = False
        imgStatsType1Tab2.Visible = False
        imgStatsType2Tab1.Visible = False
        imgStatsType2Tab2.Visible = False
        imgStatsType3Tab1.Visible = False
        imgStatsType3Tab2.Visible = False
        imgStatsSeasonTab1.Visible = False
        imgStatsSeasonTab2.Visible = False
        imgStatsPostSeasonTab1.Visible = False
        imgStatsPostSeasonTab2.Visible = False
    End Sub

    ''' <summary>
    ''' Stats type 1: per game averages.
    ''' </summary>
    Private Sub ShowLeagueStats()
        FillStatsPages(1)
    End Sub

    ''' <summary>
    ''' Stats type 2: totals.
    ''' </summary>
    Private Sub ShowOtherStats()
        FillStatsPages(2)
    End Sub

    ''' <summary>
    ''' Stats type 3: per 40 minutes.
    ''' </summary>
    Private Sub ShowTourneyStats()
        FillStatsPages(3)
    End Sub

    ''' <summary>
    ''' Fills the three stats pages from DummyStatsList for the players of CurDepthChart. Counting
    ''' stats are divided by games (mode 1), left as totals (mode 2) or scaled to 40 minutes (mode
    ''' 3); percentages and ratios stay as they are.
    ''' </summary>
    Private Sub FillStatsPages(ByVal mode As Short)
        Dim i As Short
        Dim d As Double
        Dim strName As String
        ' All values are Doubles because they hold quotients of the stats by d.
        Dim m, pts, orb, drb, reb, ast, stl, blk, tov, pf, chg, tch As Double
        Dim fgm, fga, fg3m, fg3a, ftm, fta, fgim, fgia, fgjm, fgja As Double
        Dim onf, offf, dvs, dvf, tof, pta, shf, tcs As Double

        StatsPage1.Clear()
        StatsPage2.Clear()
        StatsPage3.Clear()

        For i = 1 To TeamList.Item(League.TeamLoaded).NumPlayers
            ' A zero entry in CurDepthChart is an empty slot and gives no row. The loop covers as
            ' many slots as the team has players.
            If CurDepthChart(i) > 0 Then
                strName = PlayerList.Item(CurDepthChart(i)).GetFirstName & " " & PlayerList.Item(CurDepthChart(i)).GetLastName
                With DummyStatsList.Item(CurDepthChart(i))
                    If mode = 1 Then
                        ' For per game averages, d is games played; a player with no games gets d
                        ' = 1, so his zero totals show unchanged.
                        If .G > 0 Then d = .G Else d = 1
                    ElseIf mode = 3 Then
                        ' For per 40 minutes, d is minutes / 40. Example: 300 minutes and 150
                        ' points give d = 7.5, so 20.0 points per 40. A player with no minutes
                        ' gets d = 1.
                        If .Minutes > 0 Then d = .Minutes / 40 Else d = 1
                    Else
                        d = 1
                    End If
                    ' Every counting stat is divided by the same d. The percentages below are
                    ' taken from the raw record fields, so they do not change with the mode.
                    m = .Minutes / d : pts = .Points / d : orb = .ORebs / d : drb = .DRebs / d
                    reb = (.ORebs + .DRebs) / d : ast = .Assists / d : stl = .Steals / d : blk = .Blocks / d
                    tov = .Turnovers / d : pf = .Fouls / d : chg = .Charges / d : tch = .Techs / d
                    fgm = .FGM / d : fga = .FGA / d : fg3m = .FG3PM / d : fg3a = .FG3PA / d
                    ftm = .FTM / d : fta = .FTA / d : fgim = .FGIM / d : fgia = .FGIA / d
                    fgjm = .FGJM / d : fgja = .FGJA / d
                    onf = .OnFloor / d : offf = .OffFloor / d : dvs = .DrivesStopped / d : dvf = .DrivesFaced / d
                    tof = .TOForced / d : pta = .PointsAllowed / d : shf = .ShotsFaced / d : tcs = .Touches / d

                    ' The player id is the row's value at index 16. This is the index the
                    ' StatsGrid1 and StatsGrid2 handlers pass to SelectGridPlayer and
                    ' GridMouseDown. The last name closes the row after the raw twins.
                    StatsPage1.Rows.Add(strName, .G, .GS, Num(m), Num(pts), Num(orb), Num(drb), Num(reb), Num(ast), Num(stl), Num(blk), Num(tov), _
                        Format(Pct(.Assists, .Turnovers), "0.00"), Num(pf), Num(chg), Num(tch), CurDepthChart(i), _
                        m, pts, orb, drb, reb, ast, stl, blk, tov, Pct(.Assists, .Turnovers), pf, chg, tch, PlayerList.Item(CurDepthChart(i)).GetLastName)

                    StatsPage2.Rows.Add(strName, Num(fgm), Num(fga), Format(Pct(.FGM, .FGA), ".000"), Num(fg3m), Num(fg3a), Format(Pct(.FG3PM, .FG3PA), ".000"), _
                        Num(ftm), Num(fta), Format(Pct(.FTM, .FTA), ".000"), Num(fgim), Num(fgia), Format(Pct(.FGIM, .FGIA), ".000"), _
                        Num(fgjm), Num(fgja), Format(Pct(.FGJM, .FGJA), ".000"), CurDepthChart(i), _
                        fgm, fga, Pct(.FGM, .FGA), fg3m, fg3a, Pct(.FG3PM, .FG3PA), ftm, fta, Pct(.FTM, .FTA), _
                        fgim, fgia, Pct(.FGIM, .FGIA), fgjm, fgja, Pct(.FGJM, .FGJA), PlayerList.Item(CurDepthChart(i)).GetLastName)

                    ' The third page shows on-floor minus off-floor, points allowed per shot faced
                    ' (shown to two decimals), and turnovers and assists per touch. Its player id
                    ' sits at index 14, matching the StatsGrid3 handlers.
                    StatsPage3.Rows.Add(strName, Num(onf), Num(offf), Num(onf - offf), Num(dvs), Num(dvf), Format(Pct(.DrivesStopped, .DrivesFaced), ".000"), _
                        Num(tof), Num(pta), Num(shf), Format(Pct(.PointsAllowed, .ShotsFaced), "0.00"), Num(tcs), _
                        Format(Pct(.Turnovers, .Touches), ".000"), Format(Pct(.Assists, .Touches), ".000"), CurDepthChart(i), _
                        onf, offf, onf - offf, dvs, dvf, Pct(.DrivesStopped, .DrivesFaced), tof, pta, shf, Pct(.PointsAllowed, .ShotsFaced), tcs, _
                        Pct(.Turnovers, .Touches), Pct(.Assists, .Touches), PlayerList.Item(CurDepthChart(i)).GetLastName)
                End With
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Totals show whole numbers, averages one decimal.
    ''' </summary>
    Private Function Num(ByVal value As Double) As String
        ' Num reads the stored stats type iLeagueMode, not the mode given to FillStatsPages.
        ' Example: in mode 2, 12.6 shows as "13"; otherwise it shows as "12.6".
        If iLeagueMode = 2 Then
            Num = Format(value, "0")
        Else
            Num = Format(value, "0.0")
        End If
    End Function

    ''' <summary>
    ''' Shows every roster option button again; each click handler then hides its own.
    ''' </summary>
    Private Sub ClearRosterButtons()
        RosterMenu()
    End Sub

    ''' <summary>
    ''' Redraws the depth chart and the substitution matrix from the loaded team.
    ''' </summary>
    Private Sub RefreshDepthChart()
        ' The situation handler is called directly with the combo as sender, so the substitution
        ' matrix is redrawn for the situation currently chosen.
        Call UpdateCPChart()
        Call cmbSituation_SelectedIndexChanged(cmbSituation, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Fills the combo lists of the strategy page once: the sets (index 0 blank, in the order
    ''' of the descriptions), normal/transition offense in steps of 5 and the offensive focus.
    ''' </summary>
    Private Sub LoadDescriptions()
        Dim i As Short
        ' Each list is cleared before it is filled, so a second call does not duplicate the
        ' entries.
        cmbOffSet.Items.Clear()
        cmbOffSet.Items.AddRange(New Object() {" ", "Motion", "Flex", "High Post", "Shuffle", "Princeton", "Triangle", "5 Out", "1-3-1 Zone Attack", "2-3 Zone Attack", "1-2-2 Zone Attack"})
        cmbDefSet.Items.Clear()
        cmbDefSet.Items.AddRange(New Object() {" ", "Man to Man", "2-3 Zone", "1-3-1 Zone", "1-2-2 Zone", "3-2 Zone", "Full Court Man Press", "1-2-1-1 Diamond Press", "1-2-2 Press", "2-2-1 Press", "2-2-1 HC Press"})
        cmbNormalOff.Items.Clear()
        cmbTransOff.Items.Clear()
        ' There are 21 entries from 0% to 100%, so index i means i * 5 percent. PopulateStrategies
        ' relies on this when it selects value \ 5.
        For i = 0 To 20
            cmbNormalOff.Items.Add(CStr(i * 5) & "%")
            cmbTransOff.Items.Add(CStr(i * 5) & "%")
        Next i
        cmbOffFocus.Items.Clear()
        cmbOffFocus.Items.AddRange(New Object() {"Very Patient", "Patient", "Balanced", "Quick", "Very Quick"})
        ' Saving is only allowed again once every combo is filled, so the fill itself never writes
        ' back to the team.
        eventMode = 1
    End Sub

    ''' <summary>
    ''' Puts the loaded team's strategy into the strategy page. The combos are set with eventMode
    ''' at 0 and the set boxes are filled before their totals are shown.
    ''' </summary>
    Private Sub PopulateStrategies()
        Dim i As Short
        Dim offTotal As Short
        Dim defTotal As Short
        Dim pressTotal As Short

        ' With eventMode at 0, setting SelectedIndex below does not save back into the team.
        eventMode = 0
        With TeamList.Item(League.TeamLoaded)
            ' Integer division maps a value to its 5% step; example: 37 \ 5 = 7, which shows
            ' "35%". A value outside 0 to 100 leaves the combo's earlier selection in place.
            If .NormalOff >= 0 And .NormalOff <= 100 Then cmbNormalOff.SelectedIndex = .NormalOff \ 5
            If .TransOff >= 0 And .TransOff <= 100 Then cmbTransOff.SelectedIndex = .TransOff \ 5
            ' OffFocus 1 to 5 maps to index 0 to 4; example: 3 selects "Balanced".
            If .OffFocus >= 1 And .OffFocus <= 5 Then cmbOffFocus.SelectedIndex = .OffFocus - 1
            For i = 1 To 10
                proffset(i).Text = CStr(.GetOffenseSets(i))
                prdefset(i).Text = CStr(.GetDefenseSets(i))
            Next i
            ' The offense total sums sets 1 to 7, while the ten boxes show all ten sets.
            For i = 1 To 7
                offTotal = offTotal + .GetOffenseSets(i)
            Next i
            ' Defense sets 1 to 5 (man to man and the zones) and 6 to 10 (the presses) are
            ' totalled apart, in the order of cmbDefSet's list.
            For i = 1 To 5
                defTotal = defTotal + .GetDefenseSets(i)
            Next i
            For i = 6 To 10
                pressTotal = pressTotal + .GetDefenseSets(i)
            Next i
        End With
        eventMode = 1

        labOffSets.Text = CStr(offTotal)
        labDefSets.Text = CStr(defTotal)
        labPressSets.Text = CStr(pressTotal)

        ' Without StratEntry the page is read-only: the boxes and combos show the strategy but
        ' cannot be changed.
        For i = 1 To 10
            proffset(i).Enabled = StratEntry
            prdefset(i).Enabled = StratEntry
        Next i
        cmbNormalOff.Enabled = StratEntry
        cmbTransOff.Enabled = StratEntry
        cmbOffFocus.Enabled = StratEntry
    End Sub

    ''' <summary>
    ''' Keeps the header and panels in place when the form changes size.
    ''' </summary>
    Private Sub ResizeForm()
        DisplayWidgets()
    End Sub

    Private Sub butDepthChart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butDepthChart.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ' ShowPanel first makes all four panel buttons visible, then this button is hidden, so
        ' only the other three are offered.
        ShowPanel(fraDepthChart)
        butDepthChart.Visible = False
    End Sub

    Private Sub butSubMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butSubMatrix.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ShowPanel(fraSubMatrix)
        butSubMatrix.Visible = False
        ' The matrix is redrawn for the current situation each time the panel is opened.
        Call cmbSituation_SelectedIndexChanged(cmbSituation, New System.EventArgs())
    End Sub

    Private Sub butKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butKey.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ShowPanel(fraKey)
        butKey.Visible = False
    End Sub

    Private Sub butTeamInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butTeamInfo.Click
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        ShowPanel(fraTeamInfo)
        butTeamInfo.Visible = False
    End Sub

    ''' <summary>
    ''' Shows one of the four right-hand panels and offers the buttons of the other three (the
    ''' reverse of LoadRoster's first state).
    ''' </summary>
    Private Sub ShowPanel(ByVal panel As Panel)
        ' Panels are compared by reference, so exactly the passed panel among the four stays
        ' visible.
        fraTeamInfo.Visible = (panel Is fraTeamInfo)
        fraDepthChart.Visible = (panel Is fraDepthChart)
        fraSubMatrix.Visible = (panel Is fraSubMatrix)
        fraKey.Visible = (panel Is fraKey)
        panel.BringToFront()

        butTeamInfo.Visible = True
        butDepthChart.Visible = True
        butSubMatrix.Visible = True
        butKey.Visible = True
    End Sub

    Private Sub imgStats1Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStats1Tab1.Click
        ' Each tab click changes one of page (iRosterMode), type (iLeagueMode) or season (iTourn)
        ' and passes the other two through unchanged.
        SetStatsTab(1, iLeagueMode, iTourn)
    End Sub

    Private Sub imgStats2Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStats2Tab1.Click
        SetStatsTab(2, iLeagueMode, iTourn)
    End Sub

    Private Sub imgStats3Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStats3Tab1.Click
        SetStatsTab(3, iLeagueMode, iTourn)
    End Sub

    Private Sub imgStatsType1Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStatsType1Tab1.Click
        SetStatsTab(iRosterMode, 1, iTourn)
    End Sub

    Private Sub imgStatsType2Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStatsType2Tab1.Click
        SetStatsTab(iRosterMode, 2, iTourn)
    End Sub

    Private Sub imgStatsType3Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStatsType3Tab1.Click
        SetStatsTab(iRosterMode, 3, iTourn)
    End Sub

    Private Sub imgStatsSeasonTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStatsSeasonTab1.Click
        SetStatsTab(iRosterMode, iLeagueMode, 1)
    End Sub

    Private Sub imgStatsPostSeasonTab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgStatsPostSeasonTab1.Click
        SetStatsTab(iRosterMode, iLeagueMode, 2)
    End Sub

    ''' <summary>
    ''' The highlighted (Tab2) buttons are hidden first; ShowCurrentStats shows the ones of the new
    ''' page, type and season.
    ''' </summary>
    Private Sub SetStatsTab(ByVal rosterMode As Short, ByVal leagueMode As Short, ByVal tourn As Short)
        Call modAudio.PlayNonLoopSound(True, "\audio\interface\beep.wav")
        HideStatsTabs()
        ' The globals are set before ShowCurrentStats runs, so the redraw uses the new page, type
        ' and season.
        iRosterMode = rosterMode
        iLeagueMode = leagueMode
        iTourn = tourn
        ShowCurrentStats()
    End Sub

    Private Sub GeneralGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GeneralGrid.CellEnter
        ' Each grid passes the column that holds its player id: 8 for the roster, 17 for ratings,
        ' 16 for stats pages 1 and 2, and 14 for page 3.
        SelectGridPlayer(GeneralGrid, 8, e.RowIndex)
    End Sub

    Private Sub RatingsGrid_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles RatingsGrid.CellEnter
        SelectGridPlayer(RatingsGrid, 17, e.RowIndex)
    End Sub

    Private Sub StatsGrid1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StatsGrid1.CellEnter
        SelectGridPlayer(StatsGrid1, 16, e.RowIndex)
    End Sub

    Private Sub StatsGrid2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StatsGrid2.CellEnter
        SelectGridPlayer(StatsGrid2, 16, e.RowIndex)
    End Sub

    Private Sub StatsGrid3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles StatsGrid3.CellEnter
        SelectGridPlayer(StatsGrid3, 14, e.RowIndex)
    End Sub

    ''' <summary>
    ''' The row's player becomes the one the cut and redshirt buttons act on. Header rows report -1
    ''' and are skipped.
    ''' </summary>
    Private Sub SelectGridPlayer(ByVal grid As DataGridView, ByVal pidColumn As Short, ByVal row As Integer)
        ' RowIndex is -1 for header cells. CutPlayer is shared with the cut and redshirt buttons,
        ' which are enabled only when strategy entry is allowed.
        If row > -1 And blnEventsReady Then
            CutPlayer = CType(grid.Item(pidColumn, row).Value, Short)
            butCutPlayer.Enabled = StratEntry
            butRedshirt.Enabled = StratEntry
        End If
    End Sub

    Private Sub GeneralGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GeneralGrid.MouseDown
        GridMouseDown(GeneralGrid, 8, e)
    End Sub

    Private Sub RatingsGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RatingsGrid.MouseDown
        GridMouseDown(RatingsGrid, 17, e)
    End Sub

    Private Sub StatsGrid1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StatsGrid1.MouseDown
        GridMouseDown(StatsGrid1, 16, e)
    End Sub

    Private Sub StatsGrid2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StatsGrid2.MouseDown
        GridMouseDown(StatsGrid2, 16, e)
    End Sub

    Private Sub StatsGrid3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StatsGrid3.MouseDown
        GridMouseDown(StatsGrid3, 14, e)
    End Sub

    ''' <summary>
    ''' A double-click opens the player card in the grid's order; a right-click opens the player
    ''' editor (outside a multiplayer league); a left press drags the player onto the depth chart
    ''' or the substitution matrix when one of them is showing.
    ''' </summary>
    Private Sub GridMouseDown(ByVal grid As DataGridView, ByVal pidColumn As Short, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' HitTest gives -1 outside the data rows. Presses are also ignored while frmPopup is
        ' showing, and on rows whose id is 0 or less.
        Dim row As Integer = grid.HitTest(e.X, e.Y).RowIndex
        Dim k As Short
        If row < 0 Or frmPopup.Visible = True Then Exit Sub
        Dim pid As Short = CType(grid.Item(pidColumn, row).Value, Short)
        If pid <= 0 Then Exit Sub

        ' The double click is tested before the plain left press, so a double click never starts a
        ' drag.
        If e.Button = MouseButtons.Left And e.Clicks = 2 Then
            PlayNonLoopSound(True, "\audio\interface\beep.wav")
            ' RecruitOrder 1 to 15 is cleared, then filled with the ids of the first 15 rows in
            ' the grid's current order. The card opens at position row + 1; for example, the
            ' fourth row opens position 4.
            For k = 1 To 15
                RecruitOrder(k) = 0
            Next k
            For k = 0 To grid.RowCount - 1
                If k < 15 Then RecruitOrder(k + 1) = CType(grid.Item(pidColumn, k).Value, Short)
            Next k
            frmPlayerCard.txtPID.Text = pid
            ' The card is hidden while txtPID and FormatCard prepare it, then ShowCard displays
            ' it.
            frmPlayerCard.Visible = False
            frmPlayerCard.FormatCard()
            frmPlayerCard.ShowCard(CShort(row + 1), True)
        ElseIf e.Button = MouseButtons.Right Then
            If League.IsMPLeague = False Then
                ' With no coach loaded, the commissioner's editor opens; otherwise the coach's
                ' editor opens. In a multiplayer league a right-click does nothing.
                If League.CoachLoaded = 0 Then
                    frmEditorCommish.Visible = False
                    frmEditorCommish.SetupPage(pid)
                Else
                    frmEditor.Visible = False
                    frmEditor.SetupPage(pid)
                End If
            End If
        ElseIf e.Button = MouseButtons.Left Then
            ' A drag starts only while the depth chart or the substitution matrix is showing and
            ' strategy entry is allowed. een keeps the dragged id, and the id also travels as the
            ' drag data string.
            If (fraDepthChart.Visible Or fraSubMatrix.Visible) And StratEntry Then
                een = pid
                grid.DoDragDrop(CStr(pid), DragDropEffects.Move)
            End If
        End If
    End Sub

    ' The drop targets of the substitution matrix: DragOver allows the move, DragDrop puts the
    ' dragged player into that row (1 PG ... 5 C) of the column whose number label was hit.
    Private Sub PGLabel_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Setting Move here is what lets the label accept the drop.
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub PGLabel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        ' Row 1 is the point guard; MatrixSlot gives the column from the label that received the
        ' drop.
        frmRoster_DragOver(1, MatrixSlot(labOn1No, sender))
    End Sub

    Private Sub SGLabel_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        e.Effect = DragDropEffects.Move
    End Sub

    Private Sub SGLabel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        frmRoster_DragOver(2, MatrixSlot(labOn2No, sender))
    End Sub

    Private Sub SFLabel_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        frmRoster_DragOver(3, MatrixSlot(labOn3No, sender))
    End Sub

    ''' <summary>
    ''' Matches the sender's Name (late-bound under Option Strict Off) against labels 1 to 5 and
    ''' returns that index. When no name matches, it returns 0.
    ''' </summary>
    Private Function MatrixSlot(ByVal labels() As Label, ByVal sender As Object) As Short
        Dim i As Short
        For i = 1 To 5
            If labels(i).Name = sender.name Then
                MatrixSlot = i
            End If
        Next
    End Function

End Class
