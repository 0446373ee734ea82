' Shows the loaded team's schedule and lets the user trade an unlocked game's opponent for a team
' playing elsewhere on the same day. Load builds two DataTables, one behind the schedule grid and
' one behind the candidate grid. SetupSchedule_Info fills the schedule from ScheduleList. Picking
' a schedule row stores its day in tGameSel, and ListDefaultGameOpponent then lists candidates
' from that day's other games. DisplayNFLOpponent fills the opponent panel from one grid or the
' other, chosen by tTeamRow and tSelRow. butChangeGame_Click rewrites Home and Visitor in two
' ScheduleList entries and rebuilds the schedule; candidate selection stays off until the first
' mouse move sets tIsLoaded.
Option Strict Off
Option Explicit On

Public Class frmSetupSchedule
    ''' <summary>
    ''' Gameday of the selected schedule row (its column 3), used as the ScheduleList index for the
    ''' candidate list, the swap and the date label.
    ''' </summary>
    Dim tGameSel As Short
    ''' <summary>
    ''' Index of the selected schedule row; its column 2 gives the GameNo that the swap rewrites and
    ''' that the candidate list excludes.
    ''' </summary>
    Dim tGameRow As Short
    ''' <summary>
    ''' Index of the selected candidate row; 0 makes DisplayNFLOpponent read the schedule row
    ''' instead.
    ''' </summary>
    Dim tTeamRow As Short
    ''' <summary>
    ''' Schedule row that DisplayNFLOpponent shows when tTeamRow is 0.
    ''' </summary>
    Dim tSelRow As Short
    ''' <summary>
    ''' False until the first mouse move over the form or header; until then
    ''' OpponentGrid_SelectionChanged does nothing.
    ''' </summary>
    Dim tIsLoaded As Boolean
    ''' <summary>
    ''' Resize events raised before this is set, including any from the MdiParent and Dock
    ''' assignments, are ignored; Load calls Resize_Form itself once.
    ''' </summary>
    Dim tFormLoading As Boolean

    ''' <summary>
    ''' Schedule rows: Date and Opponent text, then hidden gameid, gameday, oppid (the opponent
    ''' team) and locked, all read back by column index 2 to 5.
    ''' </summary>
    Dim tScheduleDT As New DataTable
    ''' <summary>
    ''' Candidate rows: Opponent and Location, then hidden gameid, gameday, oppid (the candidate's
    ''' current opponent), teamid (the candidate itself) and locate, which is 1 when the candidate
    ''' is home and 2 when away.
    ''' </summary>
    Dim tOpponentDT As New DataTable

    Private Sub frmSetupSchedule_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sActiveForm = ""

        tFormLoading = False

        ' Each overlaid control is converted from form coordinates to its new parent's client
        ' coordinates before reparenting, so it keeps the same place on screen.
        imgLogo.Location = imgHeader.PointToClient(Me.PointToScreen(imgLogo.Location))
        imgLogo.Parent = imgHeader
        labTeamName.Location = imgHeader.PointToClient(Me.PointToScreen(labTeamName.Location))
        labTeamName.Parent = imgHeader

        ' Grid headers are moved into the panels that hold the grids in the same way.
        picSchedHead.Location = picSchedBase.PointToClient(Me.PointToScreen(picSchedHead.Location))
        picSchedHead.Parent = picSchedBase
        picOppHead.Location = picOppBase.PointToClient(Me.PointToScreen(picOppHead.Location))
        picOppHead.Parent = picOppBase

        imgOppLogo.Location = picOppInfo.PointToClient(Me.PointToScreen(imgOppLogo.Location))
        imgOppLogo.Parent = picOppInfo
        labOpponent.Location = picOppInfo.PointToClient(Me.PointToScreen(labOpponent.Location))
        labOpponent.Parent = picOppInfo
        labArena.Location = picOppInfo.PointToClient(Me.PointToScreen(labArena.Location))
        labArena.Parent = picOppInfo
        labLocation.Location = picOppInfo.PointToClient(Me.PointToScreen(labLocation.Location))
        labLocation.Parent = picOppInfo
        labConference.Location = picOppInfo.PointToClient(Me.PointToScreen(labConference.Location))
        labConference.Parent = picOppInfo
        imgStar.Location = picOppInfo.PointToClient(Me.PointToScreen(imgStar.Location))
        imgStar.Parent = picOppInfo
        labDate.Location = picNextGame.PointToClient(Me.PointToScreen(labDate.Location))
        labDate.Parent = picNextGame
        labAway.Location = picNextGame.PointToClient(Me.PointToScreen(labAway.Location))
        labAway.Parent = picNextGame
        labHome.Location = picNextGame.PointToClient(Me.PointToScreen(labHome.Location))
        labHome.Parent = picNextGame
        imgAway.Location = picNextGame.PointToClient(Me.PointToScreen(imgAway.Location))
        imgAway.Parent = picNextGame
        imgHome.Location = picNextGame.PointToClient(Me.PointToScreen(imgHome.Location))
        imgHome.Parent = picNextGame

        tIsLoaded = False

        butChangeGame.Enabled = False

        ' Column order matters: the grid columns are generated from this table, and every later
        ' read uses Cells(n) or Item(n, row) by position.
        tScheduleDT.Columns.Add("Date", GetType(System.String))
        tScheduleDT.Columns.Add("Opponent", GetType(System.String))
        tScheduleDT.Columns.Add("gameid", GetType(System.Int16))
        tScheduleDT.Columns.Add("gameday", GetType(System.Int16))
        tScheduleDT.Columns.Add("oppid", GetType(System.Int16))
        tScheduleDT.Columns.Add("locked", GetType(System.Boolean))

        ScheduleGridSource.DataSource = tScheduleDT
        ScheduleGrid.DataSource = ScheduleGridSource

        ScheduleGrid.Columns(0).Width = 136
        ScheduleGrid.Columns(1).Width = 213
        ' Hidden columns still carry the values read by index, so they are minimum width and hidden
        ' rather than removed.
        ScheduleGrid.Columns(2).Width = ScheduleGrid.Columns(2).MinimumWidth
        ScheduleGrid.Columns(3).Width = ScheduleGrid.Columns(3).MinimumWidth
        ScheduleGrid.Columns(4).Width = ScheduleGrid.Columns(4).MinimumWidth
        ScheduleGrid.Columns(5).Width = ScheduleGrid.Columns(5).MinimumWidth

        Dim x As Short
        For x = 2 To 5
            ScheduleGrid.Columns(x).Visible = False
        Next x

        ScheduleGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ScheduleGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ScheduleGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ScheduleGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Columns 2 to 6 are read by index in DisplayNFLOpponent and butChangeGame_Click, so
        ' adding or reordering columns here shifts those reads.
        tOpponentDT.Columns.Add("Opponent", GetType(System.String))
        tOpponentDT.Columns.Add("Location", GetType(System.String))
        tOpponentDT.Columns.Add("gameid", GetType(System.Int16))
        tOpponentDT.Columns.Add("gameday", GetType(System.Int16))
        tOpponentDT.Columns.Add("oppid", GetType(System.Int16))
        tOpponentDT.Columns.Add("teamid", GetType(System.Int16))
        tOpponentDT.Columns.Add("locate", GetType(System.Int16))

        OpponentGridSource.DataSource = tOpponentDT
        OpponentGrid.DataSource = OpponentGridSource

        OpponentGrid.Columns(0).Width = 188
        OpponentGrid.Columns(1).Width = 60
        OpponentGrid.Columns(2).Width = OpponentGrid.Columns(2).MinimumWidth
        OpponentGrid.Columns(3).Width = OpponentGrid.Columns(3).MinimumWidth
        OpponentGrid.Columns(4).Width = OpponentGrid.Columns(4).MinimumWidth
        OpponentGrid.Columns(5).Width = OpponentGrid.Columns(5).MinimumWidth
        OpponentGrid.Columns(6).Width = OpponentGrid.Columns(6).MinimumWidth

        For x = 2 To 6
            OpponentGrid.Columns(x).Visible = False
        Next x

        OpponentGrid.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        OpponentGrid.Columns(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        OpponentGrid.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        OpponentGrid.Columns(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        ' Filling the schedule before Resize_Form lets the height cap use the real row count.
        ClearOpponentInfo()

        SetupSchedule_Info()

        MdiParent = frmBackground
        Dock = DockStyle.Fill
        'Set form dimensions
        Resize_Form()

        tFormLoading = True

    End Sub

    Private Sub frmSetupSchedule_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        If tFormLoading Then
            Resize_Form()
        End If

    End Sub

    ''' <summary>
    ''' Fits both grid panels to the form height. Forms taller than 721 keep 130 pixels free at the
    ''' bottom. Each panel runs to 4 pixels above that line, and its grid gets the panel height less
    ''' 42. The grid is then cut to 22 pixels per row. Example: height 800 gives 670; with
    ''' picSchedBase.Top at 100 the panel is 566 and the grid 524, and 10 rows cap it at 220.
    ''' </summary>
    Private Sub Resize_Form()

        Dim newHeight As Short

        imgHeader.Width = Me.Width

        DisplayWidgets()

        If Me.Height > 721 Then newHeight = Me.Height - 130 Else newHeight = Me.Height

        picSchedBase.Height = (newHeight - (picSchedBase.Top) - 4)
        ScheduleGrid.Height = (picSchedBase.Height) - 42

        ' With no rows the grid height becomes 0.
        If ScheduleGrid.Height > (ScheduleGrid.RowCount * 22) Then ScheduleGrid.Height = ScheduleGrid.RowCount * 22

        picOppBase.Height = (newHeight - (picOppBase.Top) - 4)
        OpponentGrid.Height = (picOppBase.Height) - 42

        If OpponentGrid.Height > (OpponentGrid.RowCount * 22) Then OpponentGrid.Height = OpponentGrid.RowCount * 22
    End Sub

    ''' <summary>
    ''' Rebuilds the schedule table from scratch for League.TeamLoaded. It runs on load and after
    ''' every swap, so the table is cleared first.
    ''' </summary>
    Private Sub SetupSchedule_Info()

        labTeamName.Text = TeamList(League.TeamLoaded).GetSchoolName & " " & TeamList(League.TeamLoaded).GetMascotName

        ' Not applies after the comparison, so this reads as fileExists(...) itself: the logo
        ' loads only when the file is there, and otherwise the picture is cleared.
        If Not fileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath) = False Then
            imgLogo.Image = Image.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath)
        Else
            imgLogo.Image = Nothing
        End If

        tScheduleDT.Clear()

        Dim lWeek As Short
        Dim lFirstWeek As Short = 1
        ' Entries 1 to 142 of ScheduleList are scanned; each entry is a 1-based collection of the
        ' games that share one GameDate.
        Dim lLastWeek As Short = 142
        Dim tTeam As Short
        Dim tConfirm As Short
        Dim tName As String
        Dim lGame As Short
        Dim lRow As Integer

        tConfirm = 0

        ' This first pass only counts the loaded team's games; when there are none the table stays
        ' empty and no rows are coloured.
        For lWeek = lFirstWeek To lLastWeek
            For lGame = 1 To ScheduleList(lWeek).Count
                With ScheduleList(lWeek).Item(lGame)
                    If .Home = League.TeamLoaded Or .Visitor = League.TeamLoaded Then
                        tConfirm = tConfirm + 1
                    End If
                End With
            Next lGame
        Next lWeek

        If tConfirm > 0 Then
            For lWeek = lFirstWeek To lLastWeek
                For lGame = 1 To ScheduleList(lWeek).Count
                    With ScheduleList(lWeek).Item(lGame)
                        ' And binds tighter than Or, so this is (home with a nonzero visitor) or
                        ' (visitor with a nonzero home); a game whose other side is 0 is left out.
                        If .Home = League.TeamLoaded And .Visitor > 0 _
                                                       Or (.Visitor = League.TeamLoaded And .Home > 0) Then
                            ' A game with a home score uses the rank stored with the game; one
                            ' without uses the opponent's current Rank.
                            If .HomeScore > 0 Then
                                ' Home games show the opponent in capitals, while away games get
                                ' an "@ " prefix that DisplayNFLOpponent later reads to pick
                                ' sides. Example: away at a team ranked 5 gives "@ #5 " plus its
                                ' school name.
                                If .Home = League.TeamLoaded Then
                                    If .VisitorRank > 0 Then
                                        tName = "#" & CStr(.VisitorRank) & " " & UCase(TeamList(ScheduleList(lWeek).Item(lGame).Visitor).GetSchoolName)
                                    Else
                                        tName = UCase(TeamList(ScheduleList(lWeek).Item(lGame).Visitor).GetSchoolName)
                                    End If
                                    tTeam = .Visitor
                                Else
                                    If .HomeRank > 0 Then
                                        tName = "@ #" & CStr(.HomeRank) & " " & TeamList(ScheduleList(lWeek).Item(lGame).Home).GetSchoolName
                                    Else
                                        tName = "@ " & TeamList(ScheduleList(lWeek).Item(lGame).Home).GetSchoolName
                                    End If
                                    tTeam = .Home
                                End If
                            Else
                                If .Home = League.TeamLoaded Then
                                    If TeamList(ScheduleList(lWeek).Item(lGame).Visitor).Rank > 0 Then
                                        tName = "#" & CStr(TeamList(ScheduleList(lWeek).Item(lGame).Visitor).Rank) & " " & UCase(TeamList(ScheduleList(lWeek).Item(lGame).Visitor).GetSchoolName)
                                    Else
                                        tName = UCase(TeamList(ScheduleList(lWeek).Item(lGame).Visitor).GetSchoolName)
                                    End If
                                    tTeam = .Visitor
                                Else
                                    If TeamList(ScheduleList(lWeek).Item(lGame).Home).Rank > 0 Then
                                        tName = "@ #" & CStr(TeamList(ScheduleList(lWeek).Item(lGame).Home).Rank) & " " & TeamList(ScheduleList(lWeek).Item(lGame).Home).GetSchoolName
                                    Else
                                        tName = "@ " & TeamList(ScheduleList(lWeek).Item(lGame).Home).GetSchoolName
                                    End If
                                    tTeam = .Home
                                End If
                            End If

                            ' Tournament games replace the name with the tournament name and the
                            ' opponent's abbreviation; other games get a trailing "*" when the
                            ' opponent shares the loaded team's conference.
                            If .Tournament Then
                                If .Home = League.TeamLoaded Then
                                    tName = ShowTournamentName(.TournamentNumber) & " (vs. " & TeamList(ScheduleList(lWeek).Item(lGame).Visitor).GetTeamAbbrev & ")"
                                Else
                                    tName = ShowTournamentName(.TournamentNumber) & " (vs. " & TeamList(ScheduleList(lWeek).Item(lGame).Home).GetTeamAbbrev & ")"
                                End If
                            Else
                                If TeamList(League.TeamLoaded).ConferenceID = TeamList(tTeam).ConferenceID Then
                                    tName = tName + "*"
                                End If
                            End If

                            ' Values match tScheduleDT's columns: shown date (GameDate shifted by
                            ' 196, as labDate is), name, GameNo, raw GameDate, opponent id and
                            ' Locked.
                            tScheduleDT.Rows.Add(ConvertFullDate(.GameDate + 196), tName, .GameNo, .GameDate, tTeam, .Locked)
                        End If
                    End With
                Next lGame
            Next lWeek

            ' Locked rows are drawn grey and the rest white; the same pass runs again on the first
            ' mouse move.
            For lRow = 0 To ScheduleGrid.Rows.Count - 1 Step 1

                If ScheduleGrid.Rows.Item(lRow).Cells(5).Value = "True" Then
                    Dim DGR1 As DataGridViewRow = ScheduleGrid.Rows.Item(lRow)
                    DGR1.DefaultCellStyle.ForeColor = Color.Gray
                Else
                    Dim DGR2 As DataGridViewRow = ScheduleGrid.Rows.Item(lRow)
                    DGR2.DefaultCellStyle.ForeColor = Color.White
                End If
            Next lRow
        End If
    End Sub

    ''' <summary>
    ''' Lists the teams the selected game's opponent could be traded for. From each other game on
    ''' day tGameSel, it offers the side the loaded team holds in its own game.
    ''' </summary>
    Private Sub ListDefaultGameOpponent()

        tOpponentDT.Clear()

        Dim tConfirm As Boolean
        ' Holds the loaded team's own current plus historical prestige, the base for every
        ' difference below.
        Dim highestPrestige As Short = TeamList(League.TeamLoaded).CurrentPrestige + TeamList(League.TeamLoaded).HistoricalPrestige
        Dim tOppCount As Short
        Dim tName As String
        Dim lGame As Short

        tConfirm = False

        ' tConfirm tells whether the loaded team is home in some game of that day, and that
        ' decides which side of the other games is offered.
        For lGame = 1 To ScheduleList(tGameSel).Count
            If ScheduleList(tGameSel).Item(lGame).Home = League.TeamLoaded Then tConfirm = True
        Next lGame

        tOppCount = 0
        For lGame = 1 To ScheduleList(tGameSel).Count
            ' The selected game (same GameNo as schedule column 2) and tournament games are never
            ' offered.
            If ScheduleList(tGameSel).Item(lGame).GameNo <> ScheduleGrid(2, tGameRow).Value And Not ScheduleList(tGameSel).Item(lGame).Tournament Then
                If Not tConfirm Then
                    ' Loaded team away: a game's home team is offered when its prestige is within
                    ' 60 of the loaded team's, either way, and it is in another conference; the
                    ' empty Then branch skips the rest.
                    If ((TeamList(ScheduleList(tGameSel).Item(lGame).Home).CurrentPrestige + TeamList(ScheduleList(tGameSel).Item(lGame).Home).HistoricalPrestige) - highestPrestige) > 60 Or ((TeamList(ScheduleList(tGameSel).Item(lGame).Home).CurrentPrestige + TeamList(ScheduleList(tGameSel).Item(lGame).Home).HistoricalPrestige) - highestPrestige) < -60 Or TeamList(ScheduleList(tGameSel).Item(lGame).Home).ConferenceID = TeamList(League.TeamLoaded).ConferenceID Then
                    Else
                        tOppCount = tOppCount + 1

                        If TeamList(ScheduleList(tGameSel).Item(lGame).Home).Rank > 0 Then
                            tName = "#" & CStr(TeamList(ScheduleList(tGameSel).Item(lGame).Home).Rank) & " " & TeamList(ScheduleList(tGameSel).Item(lGame).Home).GetSchoolName
                        Else
                            tName = TeamList(ScheduleList(tGameSel).Item(lGame).Home).GetSchoolName
                        End If

                        ' Stored as a Home row: oppid is that game's visitor, teamid the offered
                        ' home team, and locate 1.
                        tOpponentDT.Rows.Add(tName, "Home", ScheduleList(tGameSel).Item(lGame).GameNo, ScheduleList(tGameSel).Item(lGame).GameDate, ScheduleList(tGameSel).Item(lGame).Visitor, ScheduleList(tGameSel).Item(lGame).Home, 1)
                    End If
                Else
                    ' Loaded team home: a visitor is offered only from 60 below to 20 above the
                    ' loaded team's prestige, and only from another conference. Example: own 70
                    ' and visitor 95 gives +25, which is skipped; visitor 30 gives -40, which is
                    ' listed.
                    If ((TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).CurrentPrestige + TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).HistoricalPrestige) - highestPrestige) > 20 Or ((TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).CurrentPrestige + TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).HistoricalPrestige) - highestPrestige) < -60 Or TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).ConferenceID = TeamList(League.TeamLoaded).ConferenceID Then
                    Else
                        tOppCount = tOppCount + 1

                        If TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).Rank > 0 Then
                            tName = "#" & CStr(TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).Rank) & " " & TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).GetSchoolName
                        Else
                            tName = TeamList(ScheduleList(tGameSel).Item(lGame).Visitor).GetSchoolName
                        End If

                        ' Stored as an Away row: oppid is that game's home team, teamid the
                        ' offered visitor, and locate 2.
                        tOpponentDT.Rows.Add(tName, "Away", ScheduleList(tGameSel).Item(lGame).GameNo, ScheduleList(tGameSel).Item(lGame).GameDate, ScheduleList(tGameSel).Item(lGame).Home, ScheduleList(tGameSel).Item(lGame).Visitor, 2)
                    End If
                End If
            End If
        Next lGame


        ' Same sizing as Resize_Form, redone because the candidate row count changed.
        OpponentGrid.Height = (picOppBase.Height) - 42

        If OpponentGrid.Height > (OpponentGrid.RowCount * 22) Then OpponentGrid.Height = OpponentGrid.RowCount * 22


    End Sub

    ''' <summary>
    ''' Fills the opponent panel and the next-game strip. The team comes from the schedule row's
    ''' column 4 when tTeamRow is 0, and otherwise from the candidate row's teamid in column 5.
    ''' </summary>
    Private Sub DisplayNFLOpponent()
        Dim tPres As Short
        Dim OpponentTeamID As Short

        ' The schedule row's opponent is shown when no opponent row is chosen, the first row's
        ' too (its game may be locked, with no candidates to read instead).
        If tTeamRow = 0 And tSelRow >= 0 Then
            OpponentTeamID = CShort(ScheduleGrid.Item(4, tSelRow).Value)
        Else
            OpponentTeamID = CShort(OpponentGrid.Item(5, tTeamRow).Value)
        End If

        If Not fileExists(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath) = False Then
            imgOppLogo.Image = Image.FromFile(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath)
        Else
            imgOppLogo.Image = Nothing
        End If

        labConference.Text = ConferenceList(TeamList(OpponentTeamID).ConferenceID).GetConfAbbrev

        If TeamList(OpponentTeamID).Rank > 0 Then
            labOpponent.Text = "#" & CStr(TeamList(OpponentTeamID).Rank) & " " & TeamList(OpponentTeamID).GetSchoolName
        Else
            labOpponent.Text = TeamList(OpponentTeamID).GetSchoolName
        End If

        labLocation.Text = TeamList(OpponentTeamID).GetCityName & ", " & TeamList(OpponentTeamID).GetState
        labArena.Text = TeamList(OpponentTeamID).GetArena & " (" & TeamList(OpponentTeamID).Capacity & ")"

        ' The star image's width follows prestige in bands of 10: a total of 75 falls in the 70
        ' band and gives 55 pixels, and anything below 10 gives 7.
        tPres = TeamList(OpponentTeamID).CurrentPrestige + TeamList(OpponentTeamID).HistoricalPrestige

        If tPres >= 90 Then
            imgStar.Width = 69
        ElseIf tPres >= 80 Then
            imgStar.Width = 63
        ElseIf tPres >= 70 Then
            imgStar.Width = 55
        ElseIf tPres >= 60 Then
            imgStar.Width = 49
        ElseIf tPres >= 50 Then
            imgStar.Width = 41
        ElseIf tPres >= 40 Then
            imgStar.Width = 35
        ElseIf tPres >= 30 Then
            imgStar.Width = 27
        ElseIf tPres >= 20 Then
            imgStar.Width = 21
        ElseIf tPres >= 10 Then
            imgStar.Width = 13
        Else
            imgStar.Width = 7
        End If

        ' For a schedule row, an "@" as the first character of the opponent text means the loaded
        ' team is away, so the opponent goes on the home side.
        If tTeamRow = 0 And tSelRow >= 0 Then
            If Trim(Mid(ScheduleGrid.Item(1, tSelRow).Value, 1, 1)) = "@" Then
                If Not fileExists(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath) = False Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If

                labHome.Text = TeamList(OpponentTeamID).GetTeamAbbrev

                If Not fileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath) = False Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If

                labAway.Text = TeamList(League.TeamLoaded).GetTeamAbbrev

            Else
                If Not fileExists(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath) = False Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If

                labAway.Text = TeamList(OpponentTeamID).GetTeamAbbrev

                If Not fileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath) = False Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If

                labHome.Text = TeamList(League.TeamLoaded).GetTeamAbbrev

            End If
        Else
            ' For a candidate, locate 1 puts the candidate at home and the loaded team away, and
            ' locate 2 the reverse, matching the game as it would stand after a swap.
            If OpponentGrid.Item(6, tTeamRow).Value = 1 Then
                If Not fileExists(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath) = False Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If

                labHome.Text = TeamList(OpponentTeamID).GetTeamAbbrev

                If Not fileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath) = False Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If

                labAway.Text = TeamList(League.TeamLoaded).GetTeamAbbrev

            ElseIf OpponentGrid.Item(6, tTeamRow).Value = 2 Then
                If Not fileExists(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath) = False Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList(OpponentTeamID).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If

                labAway.Text = TeamList(OpponentTeamID).GetTeamAbbrev

                If Not fileExists(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath) = False Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList(League.TeamLoaded).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If

                labHome.Text = TeamList(League.TeamLoaded).GetTeamAbbrev
            End If
        End If

        ' The date uses tGameSel with the same 196 offset as the schedule's date column.
        labDate.Text = ConvertDate(tGameSel + 196)

    End Sub

    ''' <summary>
    ''' Blanks the panel: labels get a single space, and a star width of 0 hides the stars.
    ''' </summary>
    Private Sub ClearOpponentInfo()


        imgOppLogo.Image = Nothing
        labConference.Text = " "
        labOpponent.Text = " "
        labLocation.Text = " "
        labArena.Text = " "
        imgStar.Width = 0

        imgHome.Image = Nothing
        imgAway.Image = Nothing

        labDate.Text = " "
        labHome.Text = " "
        labAway.Text = " "
    End Sub

    ''' <summary>
    ''' Picking a schedule row resets the candidate state and, for an unlocked game, lists
    ''' candidates before the panel shows the schedule opponent.
    ''' </summary>
    Private Sub ScheduleGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScheduleGrid.SelectionChanged
        ' Under Mono clearing the bound table raises this with rows left but no current row.
        If ScheduleGrid.CurrentRow Is Nothing Then Exit Sub
        If ScheduleGrid.RowCount > 0 Then

            tGameRow = CShort(ScheduleGrid.CurrentRow.Index)
            tOpponentDT.Clear()

            ' tTeamRow is reset after the clear, so DisplayNFLOpponent below takes the
            ' schedule-row path.
            tTeamRow = 0
            tSelRow = 0

            ClearOpponentInfo()

            butChangeGame.Enabled = False

            ' Locked rows list no candidates, which leaves the candidate grid empty and the button
            ' off.
            If ScheduleGrid.Item(5, tGameRow).Value <> "True" Then

                tGameSel = CShort(ScheduleGrid.Item(3, tGameRow).Value)
                ListDefaultGameOpponent()
            End If

            tSelRow = CShort(ScheduleGrid.CurrentRow.Index)

            If tSelRow >= 0 Then DisplayNFLOpponent()
        End If
    End Sub

    ''' <summary>
    ''' Ignored until tIsLoaded is set by the first mouse move. The button is enabled for a chosen
    ''' candidate unless League.IsMPLeague is True.
    ''' </summary>
    Private Sub OpponentGrid_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles OpponentGrid.SelectionChanged
        If OpponentGrid.CurrentRow Is Nothing Then Exit Sub
        If OpponentGrid.RowCount > 0 And tIsLoaded = True Then

            tTeamRow = CShort(OpponentGrid.CurrentRow.Index)

            If League.IsMPLeague = False Then
                butChangeGame.Enabled = True
            Else
                butChangeGame.Enabled = False
            End If

            ' Row 0 is not displayed here, because DisplayNFLOpponent reads tTeamRow 0 as the
            ' schedule-row case.
            If tTeamRow > 0 Then DisplayNFLOpponent()

        End If
    End Sub

    ''' <summary>
    ''' Swaps the loaded team into the chosen candidate's game. Entry 1 is the selected game and
    ''' entry 2 the candidate's; index 0 of each array is unused. Example with locate 1: the loaded
    ''' team is away at 12 in game 7, and candidate 30 hosts 41 in game 9. Afterwards 30 hosts the
    ''' loaded team in game 7 and 12 hosts 41 in game 9.
    ''' </summary>
    Private Sub butChangeGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butChangeGame.Click
        Dim tGameS(2) As Short
        Dim tGameT(2) As Short
        Dim GameID(2) As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")

        ' tGameS holds the new home ids and tGameT the new visitor ids.
        If OpponentGrid.Item(6, tTeamRow).Value = 1 Then
            tGameS(1) = CShort(OpponentGrid.Item(5, tTeamRow).Value)
            tGameT(1) = CShort(League.TeamLoaded)
        ElseIf OpponentGrid.Item(6, tTeamRow).Value = 2 Then
            tGameS(1) = CShort(League.TeamLoaded)
            tGameT(1) = CShort(OpponentGrid.Item(5, tTeamRow).Value)
        End If

        GameID(1) = CShort(ScheduleGrid.Item(2, tGameRow).Value)

        ' The candidate's old opponent (oppid) and the loaded team's old opponent (schedule column
        ' 4) are paired in the candidate's game, each keeping its side.
        If OpponentGrid.Item(6, tTeamRow).Value = 1 Then
            tGameT(2) = OpponentGrid.Item(4, tTeamRow).Value
            tGameS(2) = ScheduleGrid.Item(4, tGameRow).Value
        ElseIf OpponentGrid.Item(6, tTeamRow).Value = 2 Then
            tGameT(2) = ScheduleGrid.Item(4, tGameRow).Value
            tGameS(2) = OpponentGrid.Item(4, tTeamRow).Value
        End If

        GameID(2) = CShort(OpponentGrid.Item(2, tTeamRow).Value)

        Dim x As Short

        ' Both games are on day tGameSel, so one pass over that day's collection finds them by
        ' GameNo.
        For x = 1 To ScheduleList(tGameSel).Count
            With ScheduleList(tGameSel).Item(x)
                If .GameNo = GameID(1) Then

                    .Home = tGameS(1)
                    .Visitor = tGameT(1)

                End If

                If .GameNo = GameID(2) Then

                    .Home = tGameS(2)
                    .Visitor = tGameT(2)

                End If
            End With
        Next x

        ' The schedule is rebuilt from the changed ScheduleList so the new opponent shows.
        SetupSchedule_Info()
        ' The candidates were drawn before the swap. They are dropped, as a new schedule row drops
        ' them, so that a second press cannot swap those stale rows again.
        tOpponentDT.Clear()
        ClearOpponentInfo()
        butChangeGame.Enabled = False

    End Sub

    ''' <summary>
    ''' On the first mouse move over the form, the locked-row colouring is applied again and
    ''' tIsLoaded is set, which lets OpponentGrid_SelectionChanged act; later moves do nothing.
    ''' </summary>
    Private Sub frmSetupSchedule_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        Dim lRow As Short

        If tIsLoaded = False Then
            For lRow = 0 To ScheduleGrid.Rows.Count - 1 Step 1

                If ScheduleGrid.Rows.Item(lRow).Cells(5).Value = "True" Then
                    Dim DGR1 As DataGridViewRow = ScheduleGrid.Rows.Item(lRow)
                    DGR1.DefaultCellStyle.ForeColor = Color.Gray
                Else
                    Dim DGR2 As DataGridViewRow = ScheduleGrid.Rows.Item(lRow)
                    DGR2.DefaultCellStyle.ForeColor = Color.White
                End If

            Next lRow

            tIsLoaded = True
        End If

    End Sub

    ''' <summary>
    ''' Same one-time step for moves over the header image, which is a separate control that gets
    ''' its own mouse events.
    ''' </summary>
    Private Sub imgHeader_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgHeader.MouseMove
        Dim lRow As Short

        If tIsLoaded = False Then
            For lRow = 0 To ScheduleGrid.Rows.Count - 1 Step 1

                If ScheduleGrid.Rows.Item(lRow).Cells(5).Value = "True" Then
                    Dim DGR1 As DataGridViewRow = ScheduleGrid.Rows.Item(lRow)
                    DGR1.DefaultCellStyle.ForeColor = Color.Gray
                Else
                    Dim DGR2 As DataGridViewRow = ScheduleGrid.Rows.Item(lRow)
                    DGR2.DefaultCellStyle.ForeColor = Color.White
                End If

            Next lRow

            tIsLoaded = True
        End If

    End Sub

End Class
