''' <summary>
''' A Windows Forms screen for reviewing one team's schedule and swapping a game's opponent with a
''' team from another game on the same date. Load sorts the conferences into cmbConferences, and
''' each conference choice fills cmbTeams; a team choice sets League.TeamLoaded and rebuilds the
''' schedule grid through LoadTeams. Clicking a schedule row stores its date and row index, fills
''' the candidate grid through PopulateOpponentGrid and previews the game through PopulateNextGame.
''' Clicking a candidate previews that pairing, and butChangeGame then writes the exchange into
''' ScheduleList and rebuilds the grids. The team combo and the candidate grid stay inert until
''' mblnIgnoreEvent is set by the first mouse move over the form.
''' </summary>
Public Class frmCommishSched
    ''' <summary>
    ''' Backs ScheduleGrid with one row per game of the loaded team; its hidden columns 2 to 5 carry
    ''' the game number, the ScheduleList index (GameDate), the opponent ID and the locked flag that
    ''' later handlers read by position.
    ''' </summary>
    Private dtScheduleTable As New DataTable
    ''' <summary>
    ''' Backs OpponentGrid with the swap candidates for the selected date; hidden columns are game
    ''' number, date, the candidate's current opponent, the candidate's ID and a location code (1
    ''' means the candidate hosts, 2 means the loaded team hosts).
    ''' </summary>
    Private dtOppLocTable As New DataTable
    ''' <summary>
    ''' ScheduleList index of the selected game, taken from the gameday column; PopulateOpponentGrid
    ''' and butChangeGame both scan only the games at this index.
    ''' </summary>
    Private iDateIndex As Short
    ''' <summary>
    ''' Row of the schedule game being changed; butChangeGame reads its game number and opponent
    ''' from here.
    ''' </summary>
    Private iSelectedGame As Short
    ''' <summary>
    ''' Row chosen in OpponentGrid; 0 is also the reset value, and PopulateNextGame reads 0 as no
    ''' candidate chosen.
    ''' </summary>
    Private iOppSelect As Short
    Private iGameSelect As Short
    ''' <summary>
    ''' Starts False and is set True by the first form MouseMove; until then cmbTeams changes and
    ''' OpponentGrid clicks are ignored.
    ''' </summary>
    Private mblnIgnoreEvent As Boolean
    ''' <summary>
    ''' Keeps Resize from sizing the grids before Load has built them.
    ''' </summary>
    Private mblnFormLoaded As Boolean
    Private listConferences As New ArrayList
    Private listTeams As New ArrayList

#Region "        ---  FORM EVENTS  ---"

    ''' <summary>
    ''' Lays out the panels, fills cmbConferences in name order, selects the conference of team 1,
    ''' builds the schedule grid for team 1, then docks the form inside frmBackground and sizes the
    ''' grids.
    ''' </summary>
    Private Sub frmCommishSched_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim lngConference As String
        Dim intConference As Short
        Dim intCnt As Short
        Dim intRank As Short
        Dim arrConferences(35) As String
        Dim arrIndex(35) As Short


        sActiveForm = ""
        mblnFormLoaded = False

        ' Each label and image is made a child of its panel, and its location is converted from
        ' form coordinates to that panel's coordinates so it stays on the same screen spot after
        ' the parent changes.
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

        mblnIgnoreEvent = False
        ' The screen always opens on team 1; the conference selection below looks for that team's
        ' conference.
        League.TeamLoaded = 1
        ' Stays disabled until a candidate row is clicked, since a swap needs both a schedule row
        ' and a candidate row.
        butChangeGame.Enabled = False

        'Load Conference Names
        listConferences.Clear()
        ' A bound ComboBox's Items cannot be cleared, so the binding is removed first.
        cmbConferences.DataSource = Nothing
        cmbConferences.Items.Clear()

        ' Arrays start at 1 to match the 1-based ConferenceList; index 0 is unused, and the
        ' declared bound of 35 is the largest index they hold.
        For intCnt = 1 To ConferenceList.Count
            arrConferences(intCnt) = ConferenceList.Item(intCnt).GetConfName
            arrIndex(intCnt) = ConferenceList.Item(intCnt).ConferenceID
        Next

        ' Bubble sort by name: Count passes over the Count - 1 adjacent pairs, swapping name and
        ' ID together so each name keeps its ConferenceID.
        For intRank = 1 To ConferenceList.Count
            For intCnt = 1 To (ConferenceList.Count - 1)
                If arrConferences(intCnt) > arrConferences(intCnt + 1) Then
                    lngConference = arrConferences(intCnt)
                    arrConferences(intCnt) = arrConferences(intCnt + 1)
                    arrConferences(intCnt + 1) = lngConference

                    intConference = arrIndex(intCnt)
                    arrIndex(intCnt) = arrIndex(intCnt + 1)
                    arrIndex(intCnt + 1) = intConference
                End If
            Next intCnt
        Next intRank

        For intCnt = 1 To ConferenceList.Count
            lngConference = arrConferences(intCnt)
            listConferences.Add(New ValueDescriptionPair(arrIndex(intCnt), lngConference))
        Next intCnt


        With cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Binding selects an entry, and that selection change runs
            ' cmbConferences_SelectedIndexChanged, which fills cmbTeams.
            .DataSource = listConferences
        End With

        ' intCnt still holds Count + 1 from the loop above, so this runs from 0 to Count - 1, over
        ' every list entry; with 10 conferences intCnt is 11 and the range is 0 to 9.
        For intCnt = 0 To (intCnt - 2)
            If listConferences(intCnt).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                cmbConferences.SelectedIndex = intCnt
            End If
        Next intCnt


        ' Called here directly because the cmbTeams change raised during binding is ignored while
        ' mblnIgnoreEvent is False.
        LoadTeams()
        ClearNextGame()


        Me.MdiParent = frmBackground
        Me.Dock = DockStyle.Fill


        DisplayGrids()
        mblnFormLoaded = True
    End Sub

    ''' <summary>
    ''' Re-fits the grids whenever the form size changes.
    ''' </summary>
    Private Sub frmCommishSched_Resize(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        If mblnFormLoaded Then
            DisplayGrids()
        End If
    End Sub

    ''' <summary>
    ''' Fits both grid panels to the form height, then shrinks each grid to its rows at 22 pixels
    ''' per row, so short lists leave no empty grid area.
    ''' </summary>
    Private Sub DisplayGrids()
        Dim intHeight As Short

        imgHeader.Width = Me.Width
        modGlobal.DisplayWidgets()

        ' Above 721 pixels, 130 are held back from the usable height; at or below it the full
        ' height is used. Example: Height 900 gives 770; with picSchedBase.Top at 100 the panel
        ' gets 666, the grid 624, and with 10 rows the cap lowers it to 220.
        If Me.Height > 721 Then
            intHeight = Me.Height - 130
        Else
            intHeight = Me.Height
        End If

        picSchedBase.Height = intHeight - picSchedBase.Top - 4
        ScheduleGrid.Height = picSchedBase.Height - 42
        If ScheduleGrid.Height > (ScheduleGrid.RowCount * 22) Then ScheduleGrid.Height = (ScheduleGrid.RowCount * 22)

        picOppBase.Height = intHeight - picOppBase.Top - 4
        OpponentGrid.Height = picOppBase.Height - 42
        If OpponentGrid.Height > (OpponentGrid.RowCount * 22) Then OpponentGrid.Height = (OpponentGrid.RowCount * 22)

    End Sub

    ''' <summary>
    ''' Rebuilds the schedule grid for League.TeamLoaded from every game in ScheduleList indices 1
    ''' to 142, then greys locked rows.
    ''' </summary>
    Private Sub LoadTeams()
        Dim intCnt As Short
        Dim intRank As Short
        Dim strTeamName As String
        Dim intOpponent As Short

        ' Columns are added only on the first call; LoadTeams runs again after each team change
        ' and each swap, and those calls only clear and refill the rows.
        If dtScheduleTable.Columns.Count = 0 Then
            dtScheduleTable.Columns.Add("Date", GetType(String))
            dtScheduleTable.Columns.Add("Opponent", GetType(String))
            dtScheduleTable.Columns.Add("gameid", GetType(Short))
            dtScheduleTable.Columns.Add("gameday", GetType(Short))
            dtScheduleTable.Columns.Add("oppid", GetType(Short))
            dtScheduleTable.Columns.Add("locked", GetType(Boolean))
        End If

        ' Column widths and visibility are set by position, so the column order added above must
        ' stay as it is.
        ScheduleGridSource.DataSource = dtScheduleTable
        ScheduleGrid.DataSource = ScheduleGridSource
        ScheduleGrid.Columns.Item(0).Width = 136
        ScheduleGrid.Columns.Item(1).Width = 213
        ScheduleGrid.Columns.Item(2).Width = ScheduleGrid.Columns.Item(2).MinimumWidth
        ScheduleGrid.Columns.Item(3).Width = ScheduleGrid.Columns.Item(3).MinimumWidth
        ScheduleGrid.Columns.Item(4).Width = ScheduleGrid.Columns.Item(4).MinimumWidth
        ScheduleGrid.Columns.Item(5).Width = ScheduleGrid.Columns.Item(5).MinimumWidth
        ' Columns 2 to 5 stay hidden but are read by the click and swap handlers.
        For intCnt = 2 To 5
            ScheduleGrid.Columns.Item(intCnt).Visible = False
        Next
        ScheduleGrid.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ScheduleGrid.Columns.Item(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ScheduleGrid.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ScheduleGrid.Columns.Item(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        dtScheduleTable.Clear()

        ' This first pass only counts the team's games; when the count is zero the table stays
        ' empty and no rows are colored.
        Dim intTeamCount As Short = 0
        For intCnt = 1 To 142
            For intRank = 1 To ScheduleList(intCnt).Count
                If ScheduleList(intCnt).Item(intRank).Home = League.TeamLoaded Or ScheduleList(intCnt).Item(intRank).Visitor = League.TeamLoaded Then intTeamCount += 1
            Next
        Next

        If intTeamCount > 0 Then
            For intCnt = 1 To 142
                For intRank = 1 To ScheduleList(intCnt).Count


                    ' Games where the other side is 0 are left out, so only games with two teams
                    ' appear.
                    If (ScheduleList(intCnt).Item(intRank).Home = League.TeamLoaded And ScheduleList(intCnt).Item(intRank).Visitor > 0) Or (ScheduleList(intCnt).Item(intRank).Visitor = League.TeamLoaded And ScheduleList(intCnt).Item(intRank).Home > 0) Then
                        ' A game counts as played when HomeScore is above 0, and its name uses the
                        ' ranks stored on the game; an unplayed game uses each team's current
                        ' Rank.
                        If ScheduleList(intCnt).Item(intRank).HomeScore > 0 Then
                            ' Home games show the opponent's school name in upper case; away games
                            ' keep its case and start with "@ ". PopulateNextGame reads that "@"
                            ' to tell home from away.
                            If ScheduleList(intCnt).Item(intRank).Home = League.TeamLoaded Then
                                If ScheduleList(intCnt).Item(intRank).VisitorRank > 0 Then
                                    strTeamName = "#" & CStr(ScheduleList(intCnt).Item(intRank).VisitorRank) & " " & UCase(TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).GetSchoolName)
                                Else
                                    strTeamName = UCase(TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).GetSchoolName)
                                End If
                                intOpponent = ScheduleList(intCnt).Item(intRank).Visitor
                            Else
                                If ScheduleList(intCnt).Item(intRank).HomeRank > 0 Then
                                    strTeamName = "@ #" & CStr(ScheduleList(intCnt).Item(intRank).HomeRank) & " " & TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).GetSchoolName
                                Else
                                    strTeamName = "@ " & TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).GetSchoolName
                                End If
                                intOpponent = ScheduleList(intCnt).Item(intRank).Home
                            End If
                        Else
                            If ScheduleList(intCnt).Item(intRank).Home = League.TeamLoaded Then
                                If TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).Rank > 0 Then
                                    strTeamName = "#" & CStr(TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).Rank) & " " & UCase(TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).GetSchoolName)
                                Else
                                    strTeamName = UCase(TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).GetSchoolName)
                                End If
                                intOpponent = ScheduleList(intCnt).Item(intRank).Visitor
                            Else
                                If TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).Rank > 0 Then
                                    strTeamName = "@ #" & CStr(TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).Rank) & " " & TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).GetSchoolName
                                Else
                                    strTeamName = "@ " & TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).GetSchoolName
                                End If
                                intOpponent = ScheduleList(intCnt).Item(intRank).Home
                            End If
                        End If

                        ' A tournament game's text is replaced by the tournament name plus the
                        ' opponent's abbreviation, so it loses any rank, "@" and conference
                        ' marker.
                        If ScheduleList(intCnt).Item(intRank).Tournament Then
                            If ScheduleList(intCnt).Item(intRank).Home = League.TeamLoaded Then
                                strTeamName = ShowTournamentName(ScheduleList(intCnt).Item(intRank).TournamentNumber) & " (vs. " & TeamList.Item(ScheduleList(intCnt).Item(intRank).Visitor).GetTeamAbbrev & ")"
                            Else
                                strTeamName = ShowTournamentName(ScheduleList(intCnt).Item(intRank).TournamentNumber) & " (vs. " & TeamList.Item(ScheduleList(intCnt).Item(intRank).Home).GetTeamAbbrev & ")"
                            End If

                        ElseIf TeamList.Item(League.TeamLoaded).ConferenceID = TeamList.Item(intOpponent).ConferenceID Then
                            strTeamName = strTeamName & "*"
                        End If

                        ' The date shown uses GameDate plus 196, the same offset PopulateNextGame
                        ' adds; the raw GameDate goes into the gameday column to be used later as
                        ' the ScheduleList index.
                        dtScheduleTable.Rows.Add(ConvertFullDate(ScheduleList(intCnt).Item(intRank).GameDate + 196), strTeamName, ScheduleList(intCnt).Item(intRank).GameNo, ScheduleList(intCnt).Item(intRank).GameDate, intOpponent, ScheduleList(intCnt).Item(intRank).Locked)
                    End If
                Next
            Next

            'Color past games gray
            For intRow As Integer = 0 To ScheduleGrid.Rows.Count - 1
                ' The locked flag is a Boolean column compared with the text "True"; locked rows
                ' are grey and all others white.
                If ScheduleGrid.Rows(intRow).Cells(5).Value = "True" Then
                    With ScheduleGrid.Rows(intRow)
                        .DefaultCellStyle.ForeColor = Color.Gray
                    End With
                Else
                    With ScheduleGrid.Rows(intRow)
                        .DefaultCellStyle.ForeColor = Color.White
                    End With
                End If
            Next intRow

        End If
    End Sub

    ''' <summary>
    ''' Fills OpponentGrid with teams from other games at ScheduleList(iDateIndex) that could swap
    ''' into the selected game, filtered by combined prestige and conference.
    ''' </summary>
    Private Sub PopulateOpponentGrid()
        Dim intCnt As Short
        Dim strTeamName As String
        Dim intPrestige As Short
        Dim bHome As Boolean
        Dim intCount As Short

        If dtOppLocTable.Columns.Count = 0 Then
            dtOppLocTable.Columns.Add("Opponent", GetType(String))
            dtOppLocTable.Columns.Add("Location", GetType(String))
            dtOppLocTable.Columns.Add("gameid", GetType(Short))
            dtOppLocTable.Columns.Add("gameday", GetType(Short))
            dtOppLocTable.Columns.Add("oppid", GetType(Short))
            dtOppLocTable.Columns.Add("teamid", GetType(Short))
            dtOppLocTable.Columns.Add("locate", GetType(Short))
        End If

        OpponentGridSource.DataSource = dtOppLocTable
        OpponentGrid.DataSource = OpponentGridSource
        OpponentGrid.Columns.Item(0).Width = 188
        OpponentGrid.Columns.Item(1).Width = 60
        OpponentGrid.Columns.Item(2).Width = OpponentGrid.Columns.Item(2).MinimumWidth
        OpponentGrid.Columns.Item(3).Width = OpponentGrid.Columns.Item(3).MinimumWidth
        OpponentGrid.Columns.Item(4).Width = OpponentGrid.Columns.Item(4).MinimumWidth
        OpponentGrid.Columns.Item(5).Width = OpponentGrid.Columns.Item(5).MinimumWidth
        OpponentGrid.Columns.Item(6).Width = OpponentGrid.Columns.Item(6).MinimumWidth
        For intCnt = 2 To 6
            OpponentGrid.Columns.Item(intCnt).Visible = False
        Next

        OpponentGrid.Columns.Item(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        OpponentGrid.Columns.Item(0).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        OpponentGrid.Columns.Item(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        OpponentGrid.Columns.Item(1).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        dtOppLocTable.Clear()

        ' Prestige here is current plus historical prestige; candidates are judged by their
        ' difference from this sum.
        intPrestige = TeamList.Item(League.TeamLoaded).CurrentPrestige + TeamList.Item(League.TeamLoaded).HistoricalPrestige

        'Do we host this game?
        bHome = False
        For intCnt = 1 To ScheduleList(iDateIndex).Count
            If ScheduleList(iDateIndex).Item(intCnt).Home = League.TeamLoaded Then
                bHome = True
            End If
        Next

        intCount = 0
        For intCnt = 1 To ScheduleList(iDateIndex).Count


            ' The selected game itself and tournament games are never offered.
            If ScheduleList(iDateIndex).Item(intCnt).GameNo <> ScheduleGrid.Item(2, iSelectedGame).Value And Not ScheduleList(iDateIndex).Item(intCnt).Tournament Then
                'Are we on the road?
                If bHome = False Then
                    ' On the road, a candidate host is kept only when its prestige is within 60
                    ' either way of the loaded team's. Example: loaded 100, host 165 gives 65 and
                    ' is skipped; host 45 gives -55 and is kept.
                    If ((TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).CurrentPrestige + TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).HistoricalPrestige) - intPrestige) > 60 Or ((TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).CurrentPrestige + TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).HistoricalPrestige) - intPrestige) < -60 Then
                        GoTo NextOne
                    Else
                        ' Teams of the loaded team's conference are skipped.
                        If TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).ConferenceID = TeamList.Item(League.TeamLoaded).ConferenceID Then GoTo NextOne
                        intCount += 1
                        If TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).Rank > 0 Then
                            strTeamName = "#" & CStr(TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).Rank) & " " & TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).GetSchoolName
                        Else
                            strTeamName = TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Home).GetSchoolName
                        End If
                        ' Location code 1: the candidate stays host and the loaded team would
                        ' travel there; the candidate's current visitor goes into the oppid
                        ' column.
                        dtOppLocTable.Rows.Add(strTeamName, "Home", ScheduleList(iDateIndex).Item(intCnt).GameNo, ScheduleList(iDateIndex).Item(intCnt).GameDate, ScheduleList(iDateIndex).Item(intCnt).Visitor, ScheduleList(iDateIndex).Item(intCnt).Home, 1)
                    End If
                Else
                    ' At home the range is one-sided: a visiting candidate may be at most 20 above
                    ' and at most 60 below. Example: loaded 100, visitor 125 gives 25 and is
                    ' skipped; visitor 80 gives -20 and is kept.
                    If ((TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).CurrentPrestige + TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).HistoricalPrestige) - intPrestige) > 20 Or ((TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).CurrentPrestige + TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).HistoricalPrestige) - intPrestige) < -60 Then
                        GoTo NextOne
                    Else
                        If TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).ConferenceID = TeamList.Item(League.TeamLoaded).ConferenceID Then GoTo NextOne
                        intCount += 1
                        If TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).Rank > 0 Then
                            strTeamName = "#" & CStr(TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).Rank) & " " & TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).GetSchoolName
                        Else
                            strTeamName = TeamList.Item(ScheduleList(iDateIndex).Item(intCnt).Visitor).GetSchoolName
                        End If
                        ' Location code 2: the loaded team would host this visitor; the
                        ' candidate's current host goes into the oppid column.
                        dtOppLocTable.Rows.Add(strTeamName, "Away", ScheduleList(iDateIndex).Item(intCnt).GameNo, ScheduleList(iDateIndex).Item(intCnt).GameDate, ScheduleList(iDateIndex).Item(intCnt).Home, ScheduleList(iDateIndex).Item(intCnt).Visitor, 2)
                    End If
                End If
            End If
' Skipped candidates jump here to go on to the next game at this index.
NextOne:
        Next



        ' Resized here because the row count changed after DisplayGrids last ran.
        ' Under Mono a grid given no height (no rows yet) keeps its window hidden while its Height
        ' reads the old one back, so setting that again would change nothing: it is set from 0.
        OpponentGrid.Height = 0
        OpponentGrid.Height = picOppBase.Height - 42
        If OpponentGrid.Height > (OpponentGrid.RowCount * 22) Then OpponentGrid.Height = (OpponentGrid.RowCount * 22)

    End Sub

    ''' <summary>
    ''' Fills the preview panel with the opponent's logo, conference, name, location, arena and a
    ''' prestige star, plus the home and away logos and abbreviations and the date.
    ''' </summary>
    Private Sub PopulateNextGame()
        Dim intTeam As Short
        Dim intTemp As Short

        ' With no opponent row chosen (0), the selected schedule game is previewed, the first
        ' row's too (its game may be locked, with no candidates to read instead). Otherwise the
        ' chosen opponent row is previewed.
        If iOppSelect = 0 And iGameSelect >= 0 Then intTeam = ScheduleGrid.Item(4, iGameSelect).Value Else intTeam = OpponentGrid.Item(5, iOppSelect).Value

        'Opponent Logo Picture
        If fileExists(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath) Then
            ' Image.FromFile keeps the file open while the image is in use; the path is the league
            ' logo folder plus the team's logo path.
            imgOppLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath)
        Else
            imgOppLogo.Image = Nothing
        End If

        ' ConferenceID is used directly as the ConferenceList index.
        labConference.Text = ConferenceList.Item(TeamList.Item(intTeam).ConferenceID).GetConfAbbrev
        'Schoool Name
        If TeamList.Item(intTeam).Rank > 0 Then
            labOpponent.Text = "#" & TeamList.Item(intTeam).Rank & " " & TeamList.Item(intTeam).GetSchoolName
        Else
            labOpponent.Text = TeamList.Item(intTeam).GetSchoolName
        End If

        'City/State
        labLocation.Text = TeamList.Item(intTeam).GetCityName & ", " & TeamList.Item(intTeam).GetState
        'Arena (Capacity)
        labArena.Text = TeamList.Item(intTeam).GetArena & " (" & TeamList.Item(intTeam).Capacity & ")"
        'Prestige (Star)
        intTemp = TeamList.Item(intTeam).CurrentPrestige + TeamList.Item(intTeam).HistoricalPrestige
        ' The star is cut to a width by prestige band in steps of 10; a sum of 85 falls in the 80
        ' band and gives 63 pixels, anything below 10 gives 7.
        If intTemp >= 90 Then
            imgStar.Width = 69
        ElseIf intTemp >= 80 Then
            imgStar.Width = 63
        ElseIf intTemp >= 70 Then
            imgStar.Width = 55
        ElseIf intTemp >= 60 Then
            imgStar.Width = 49
        ElseIf intTemp >= 50 Then
            imgStar.Width = 41
        ElseIf intTemp >= 40 Then
            imgStar.Width = 35
        ElseIf intTemp >= 30 Then
            imgStar.Width = 27
        ElseIf intTemp >= 20 Then
            imgStar.Width = 21
        ElseIf intTemp >= 10 Then
            imgStar.Width = 13
        Else
            imgStar.Width = 7
        End If


        ' Same test as above: the schedule row decides sides when no candidate is chosen,
        ' otherwise the candidate's location code does.
        If iOppSelect = 0 And iGameSelect >= 0 Then

            ' Rows without a leading "@", tournament rows among them, take the home branch.
            If Trim(Mid(ScheduleGrid.Item(1, iGameSelect).Value, 1, 1)) = "@" Then
                'Your team is the away team
                If fileExists(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath) Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If
                labHome.Text = TeamList.Item(intTeam).GetTeamAbbrev

                If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If
                labAway.Text = TeamList.Item(League.TeamLoaded).GetTeamAbbrev
            Else
                'Your team is the home team
                If fileExists(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath) Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If
                labAway.Text = TeamList.Item(intTeam).GetTeamAbbrev

                If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If
                labHome.Text = TeamList.Item(League.TeamLoaded).GetTeamAbbrev
            End If
        Else
            ' Code 1 puts the candidate at home and the loaded team away; code 2 reverses them.
            If OpponentGrid.Item(6, iOppSelect).Value = 1 Then
                'Your team is the away team
                If fileExists(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath) Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If
                labHome.Text = TeamList.Item(intTeam).GetTeamAbbrev

                If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If
                labAway.Text = TeamList.Item(League.TeamLoaded).GetTeamAbbrev
            ElseIf OpponentGrid.Item(6, iOppSelect).Value = 2 Then
                'Your team is the home team
                If fileExists(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath) Then
                    imgAway.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(intTeam).GetLogoPath)
                Else
                    imgAway.Image = Nothing
                End If
                labAway.Text = TeamList.Item(intTeam).GetTeamAbbrev

                If fileExists(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath) Then
                    imgHome.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(League.TeamLoaded).GetLogoPath)
                Else
                    imgHome.Image = Nothing
                End If
                labHome.Text = TeamList.Item(League.TeamLoaded).GetTeamAbbrev
            End If
        End If

        'Date
        labDate.Text = ConvertDate(iDateIndex + 196)

    End Sub

    ''' <summary>
    ''' Blanks the preview; labels get a single space and the star gets zero width.
    ''' </summary>
    Private Sub ClearNextGame()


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

#End Region
#Region "        ---  Control (Screen) Events   ---"

    ''' <summary>
    ''' Selecting a schedule row resets the candidate list, selection and preview, then loads
    ''' candidates only for unlocked games; a locked game is still previewed.
    ''' </summary>
    Private Sub ScheduleGrid_Click(sender As Object, e As EventArgs) Handles ScheduleGrid.Click
        If ScheduleGrid.RowCount > 0 Then
            ' Kept for the swap, which reads the game number and opponent from this row.
            iSelectedGame = ScheduleGrid.CurrentRow.Index

            dtOppLocTable.Clear()
            iOppSelect = 0
            iGameSelect = 0
            ClearNextGame()
            butChangeGame.Enabled = False

            ' Locked games keep the candidate grid empty, so no swap can be set up for them.
            If ScheduleGrid.Item(5, iSelectedGame).Value <> "True" Then
                ' The gameday column gives the ScheduleList index of this game's date.
                iDateIndex = ScheduleGrid.Item(3, iSelectedGame).Value
                PopulateOpponentGrid()
            End If

            ' iGameSelect holds 0 until here, and iOppSelect stays 0, so PopulateNextGame previews
            ' the scheduled opponent of this row.
            iGameSelect = ScheduleGrid.CurrentRow.Index
            If iGameSelect >= 0 Then PopulateNextGame()

        End If
    End Sub


    ''' <summary>
    ''' Picks a candidate and enables the swap button, which stays disabled in a multiplayer league.
    ''' </summary>
    Private Sub OpponentGrid_Click(sender As Object, e As EventArgs) Handles OpponentGrid.Click
        If OpponentGrid.RowCount > 0 And mblnIgnoreEvent Then
            iOppSelect = OpponentGrid.CurrentRow.Index
            If Not League.IsMPLeague Then butChangeGame.Enabled = True Else butChangeGame.Enabled = False
            ' Row 0 does not refresh the preview, because PopulateNextGame reads iOppSelect 0 as
            ' no candidate chosen.
            If iOppSelect > 0 Then PopulateNextGame()
        End If
    End Sub

    ''' <summary>
    ''' Exchanges opponents between the selected game and the candidate's game while each team keeps
    ''' its home or away role, then rebuilds the schedule.
    ''' </summary>
    Private Sub butChangeGame_Click(sender As Object, e As EventArgs) Handles butChangeGame.Click
        ' Index 1 holds the new sides of the selected game and index 2 those of the candidate's
        ' game; index 0 is unused.
        Dim intHome(2) As Short
        Dim intVisitor(2) As Short
        Dim intGame(2) As Short
        Dim intCnt As Short

        PlayNonLoopSound(True, "\audio\interface\beep.wav")


        ' Example, code 1: the loaded team 5 visits 9 in game 30 and candidate 12 hosts 20 in game
        ' 41; game 30 becomes 5 at 12, and game 41 becomes 20 at 9.
        If OpponentGrid.Item(6, iOppSelect).Value = 1 Then
            intHome(1) = OpponentGrid.Item(5, iOppSelect).Value
            intVisitor(1) = League.TeamLoaded
        ElseIf OpponentGrid.Item(6, iOppSelect).Value = 2 Then
            intHome(1) = League.TeamLoaded
            intVisitor(1) = OpponentGrid.Item(5, iOppSelect).Value
        End If

        intGame(1) = ScheduleGrid.Item(2, iSelectedGame).Value
        ' With code 2 the loaded team keeps hosting and receives the candidate visitor, while the
        ' old visitor goes to the candidate's old host.
        If OpponentGrid.Item(6, iOppSelect).Value = 1 Then
            intVisitor(2) = OpponentGrid.Item(4, iOppSelect).Value
            intHome(2) = ScheduleGrid.Item(4, iSelectedGame).Value
        ElseIf OpponentGrid.Item(6, iOppSelect).Value = 2 Then
            intVisitor(2) = ScheduleGrid.Item(4, iSelectedGame).Value
            intHome(2) = OpponentGrid.Item(4, iOppSelect).Value
        End If
        intGame(2) = OpponentGrid.Item(2, iOppSelect).Value

        ' Both games are found by GameNo among the games at iDateIndex, so they must share that
        ' date.
        For intCnt = 1 To ScheduleList(iDateIndex).Count
            If ScheduleList(iDateIndex).Item(intCnt).GameNo = intGame(1) Then
                ScheduleList(iDateIndex).Item(intCnt).Home = intHome(1)
                ScheduleList(iDateIndex).Item(intCnt).Visitor = intVisitor(1)
            End If
            If ScheduleList(iDateIndex).Item(intCnt).GameNo = intGame(2) Then
                ScheduleList(iDateIndex).Item(intCnt).Home = intHome(2)
                ScheduleList(iDateIndex).Item(intCnt).Visitor = intVisitor(2)
            End If
        Next
        ' The rebuilt rows show the new opponents.
        LoadTeams()
        ' They are then dropped, as a team change drops them, so that a second press cannot swap
        ' those stale rows again.
        dtOppLocTable.Clear()
        ClearNextGame()
        butChangeGame.Enabled = False
    End Sub

    ''' <summary>
    ''' Fills cmbTeams with the chosen conference's teams in name order and selects the loaded team
    ''' when it is among them.
    ''' </summary>
    Private Sub cmbConferences_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbConferences.SelectedIndexChanged
        Dim i As Short
        Dim ii As Short
        Dim iTemp As Short
        Dim sTemp As String
        ' Sized for team indices 1 to 18; index 0 is unused.
        Dim sTeamName(18) As String
        Dim intIndex(18) As Short

        ' SelectedValue is a ConferenceID and is used directly as the ConferenceList index.
        ConferenceLoaded = cmbConferences.SelectedValue
        listTeams.Clear()
        cmbTeams.DataSource = Nothing
        cmbTeams.Items.Clear()

        For ii = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            iTemp = ConferenceList.Item(ConferenceLoaded).GetTeams(ii)
            sTeamName(ii) = TeamList.Item(iTemp).GetSchoolName
            intIndex(ii) = TeamList.Item(iTemp).TeamID
        Next

        ' Same bubble sort as in Load, moving each name with its TeamID.
        For i = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            For ii = 1 To (ConferenceList.Item(ConferenceLoaded).NumTeams - 1)
                If sTeamName(ii) > sTeamName(ii + 1) Then
                    sTemp = sTeamName(ii)
                    sTeamName(ii) = sTeamName(ii + 1)
                    sTeamName(ii + 1) = sTemp

                    iTemp = intIndex(ii)
                    intIndex(ii) = intIndex(ii + 1)
                    intIndex(ii + 1) = iTemp
                End If
            Next ii
        Next i

        For ii = 1 To ConferenceList.Item(ConferenceLoaded).NumTeams
            sTemp = sTeamName(ii)
            listTeams.Add(New ValueDescriptionPair(intIndex(ii), sTemp))
        Next ii

        With cmbTeams
            .DisplayMember = "Description"
            .ValueMember = "Value"
            ' Binding raises a cmbTeams selection change; cmbTeams_SelectedIndexChanged then
            ' reloads the schedule only if mblnIgnoreEvent is already True.
            .DataSource = listTeams
        End With

        ' ii still holds NumTeams + 1 from the loop above, so this covers indices 0 to NumTeams -
        ' 1; with 12 teams ii is 13 and the range is 0 to 11.
        For ii = 0 To (ii - 2)
            If listTeams(ii).value = League.TeamLoaded Then
                cmbTeams.SelectedIndex = ii
            End If
        Next ii


    End Sub

    Private Sub cmbTeams_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTeams.SelectedIndexChanged
        ' This event processes a team change.
        If mblnIgnoreEvent And cmbTeams.SelectedValue <> Nothing Then
            League.TeamLoaded = cmbTeams.SelectedValue
            LoadTeams()
            ' Candidates from the previous team are dropped, since they were chosen against that
            ' team's game.
            dtOppLocTable.Clear()
            ClearNextGame()
            butChangeGame.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Runs on the form's own mouse moves but acts only once: it recolors the schedule rows by
    ''' their locked flag and then opens the gate that cmbTeams and OpponentGrid wait for.
    ''' </summary>
    Private Sub OverOpponentGrid(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If mblnIgnoreEvent = False Then
            For k As Short = 0 To ScheduleGrid.Rows.Count - 1
                If ScheduleGrid.Rows(k).Cells(5).Value = "True" Then
                    With ScheduleGrid.Rows(k)
                        .DefaultCellStyle.ForeColor = Color.Gray
                    End With
                Else
                    With ScheduleGrid.Rows(k)
                        .DefaultCellStyle.ForeColor = Color.White
                    End With
                End If
            Next k
            mblnIgnoreEvent = True
        End If
    End Sub


#End Region

End Class
