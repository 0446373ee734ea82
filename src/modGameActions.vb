' Game-calendar actions for the season, all working on the shared League, TeamList, PlayerList,
' CoachList, ConferenceList, ScheduleList and SuggestionList objects. AdvanceDate moves the
' calendar forward. Each step counts down injuries, may call RollInvestigation, resolves
' suggestions that are due through ProcessSuggestions, updates League.GameDate, then calls
' ShowDate on some dates and AutoSave on others. UpdateRankings turns stored scores into RPI
' values, an RPI order and two 25-team polls, and the team Rank it writes is read back by
' ShowDate, SetGoals and its own next run. SetGoals, BoardActions, RankClasses and InitialAttitude
' are offseason and season-start passes over every team. RollInvestigation, RankClasses and
' BoardActions write rows into DAO databases under the saves folder, and GetIncident only builds
' text.
Imports DAO

Module modGameActions

    ''' <summary>
    ''' For each team, fills up to five numbered goal slots with goal codes 1 to 21 through
    ''' SetTeamGoals(code, slot). iGoals is both the count so far and the slot the next goal goes
    ''' into, so goals are stored in the order the blocks below are tested. The choice depends on
    ''' current prestige, historical prestige, their sum, penalty years, academics and the team's
    ''' place among its conference rivals.
    ''' </summary>
    Public Sub SetGoals()

        Dim iTemp As Short
        Dim iTemp2 As Short
        Dim iGoals As Short
        Dim i As Short
        Dim j As Short
        ' Slots 1 to 4 end up holding the four highest CurrentPrestige values in the team's
        ' conference, in descending order. Slot 5 is only a swap temporary, and slot 0 is not
        ' used.
        Dim iPrestige(5) As Short
        Dim k As Short

        For k = 1 To TeamList.Count

            iGoals = 0

            ' Clears all five slots to code 0 before any goal is added, so a team with fewer than
            ' five goals keeps zeros in the rest. The prestige table must also be cleared for
            ' every team, because each team may sit in a different conference.
            For i = 1 To 5

                TeamList.Item(k).SetTeamGoals(0, i)
                iPrestige(i) = 0

            Next i

            For i = 1 To ConferenceList.Item(TeamList.Item(k).ConferenceID).NumTeams
                ' Scans from the lowest kept value upward and overwrites the first one this member
                ' beats. Setting iTemp2 to 1 makes Next step it to 0, which ends the scan after a
                ' single replacement. A member whose prestige only equals the lowest kept value
                ' does not replace it. The team itself is one of the members scanned.
                For iTemp2 = 4 To 1 Step -1
                    If TeamList.Item(ConferenceList.Item(TeamList.Item(k).ConferenceID).GetTeams(i)).CurrentPrestige > iPrestige(iTemp2) Then
                        iPrestige(iTemp2) = TeamList.Item(ConferenceList.Item(TeamList.Item(k).ConferenceID).GetTeams(i)).CurrentPrestige
                        iTemp2 = 1
                    End If
                Next iTemp2
                ' Exchange sort of slots 1 to 4 into descending order, so slot 4 is always the
                ' smallest kept value for the next member. Example: the table [20,15,10,8]
                ' receives 12, which replaces the 8 and gives [20,15,10,12]. The sort then turns
                ' it into [20,15,12,10].
                For iTemp2 = 1 To 3
                    For j = iTemp2 + 1 To 4
                        If iPrestige(iTemp2) < iPrestige(j) Then
                            iPrestige(5) = iPrestige(iTemp2)
                            iPrestige(iTemp2) = iPrestige(j)
                            iPrestige(j) = iPrestige(5)
                        End If
                    Next j
                Next iTemp2
            Next i

            ' From here iTemp is current prestige, iTemp2 is historical prestige and i is their
            ' sum. The loop counters are reused only as plain values.
            iTemp = TeamList.Item(k).CurrentPrestige
            iTemp2 = TeamList.Item(k).HistoricalPrestige
            i = iTemp + iTemp2

            ' Tournament-tier goals (codes 1 to 5) are skipped while NoTournYearsLeft is positive,
            ' which RollInvestigation sets as a penalty. Example: current 16 and historical 60
            ' give a sum of 76. The first test fails (16 < 18 and 76 < 90) and the second passes
            ' on current 16, so the team gets code 2.
            If TeamList.Item(k).NoTournYearsLeft <= 0 Then
                If iTemp >= 18 Or i >= 90 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(1, iGoals)
                ElseIf iTemp >= 16 Or i >= 85 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(2, iGoals)
                ElseIf (iTemp >= 12 And i >= 75) Or i >= 75 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(3, iGoals)
                ElseIf (iTemp >= 7 And i >= 50) Or i >= 50 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(4, iGoals)
                ElseIf (iTemp >= 7 And i >= 40) Or i >= 40 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(5, iGoals)
                End If
            End If

            ' Conference goals (codes 6 to 10) are skipped for a conference whose abbreviation is
            ' "Ind".
            If ConferenceList.Item(TeamList.Item(k).ConferenceID).GetConfAbbrev <> "Ind" Then
                ' The test compares prestige values rather than team identities, so every team
                ' tied with one of the two highest values qualifies. Code 6 or 7 then depends only
                ' on whether the conference has ConfTourn set.
                If (iTemp = iPrestige(1) Or iTemp = iPrestige(2)) And ConferenceList.Item(TeamList.Item(k).ConferenceID).ConfTourn Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(6, iGoals)
                ElseIf (iTemp = iPrestige(1) Or iTemp = iPrestige(2)) And Not ConferenceList.Item(TeamList.Item(k).ConferenceID).ConfTourn Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(7, iGoals)
                ElseIf iTemp = iPrestige(1) Or iTemp = iPrestige(2) Or iTemp = iPrestige(3) Or iTemp = iPrestige(4) Or iTemp2 >= 65 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(8, iGoals)
                ElseIf iTemp >= 5 Or (iTemp >= 3 And iTemp2 >= 35) Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(9, iGoals)
                ElseIf TeamList.Item(k).ConferenceID < 32 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(10, iGoals)
                End If
            End If

            ' Exactly one of codes 11 to 14 is tried, by current prestige bands of 12 and up, 7
            ' and up, or 3 and up with historical 20 or more.
            If iTemp >= 12 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(11, iGoals)
            ElseIf iTemp >= 7 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(12, iGoals)
            ElseIf iTemp >= 3 And iTemp2 >= 20 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(13, iGoals)
            ElseIf (iTemp >= 1 And iTemp2 >= 10) Or iGoals = 0 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(14, iGoals)
            End If

            If TeamList.Item(k).Academics >= 10 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(15, iGoals)
            End If

            ' Sums from 30 to 79 give code 16 and sums of 80 or more give code 17. Below 30
            ' nothing is added.
            If i >= 30 And i < 80 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(16, iGoals)
            ElseIf i >= 80 Then
                iGoals = iGoals + 1
                TeamList.Item(k).SetTeamGoals(17, iGoals)
            End If

            ' The earlier blocks can already have used all five slots (one each for tournament,
            ' conference, codes 11 to 14, academics and the sum band), so these last two blocks
            ' only run while a slot is free. Codes 18 and 19 also need NoScholYearsLeft to be zero
            ' or less.
            If iGoals < 5 And TeamList.Item(k).NoScholYearsLeft <= 0 Then
                If i >= 85 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(18, iGoals)
                ElseIf i >= 70 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(19, iGoals)
                End If
            End If

            If iGoals < 5 Then
                If iTemp >= 14 And iTemp2 >= 60 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(20, iGoals)
                ElseIf iTemp >= 12 And iTemp2 >= 50 Then
                    iGoals = iGoals + 1
                    TeamList.Item(k).SetTeamGoals(21, iGoals)
                End If
            End If

        Next k

    End Sub

    ''' <summary>
    ''' Refreshes the main window title and every frmTopBar element from League.GameDate. These are
    ''' the date label, the logo, the record, RPI and rank labels, the ticker arrays TickerList1 to
    ''' TickerList4 with TickerCount, and the text and enabled state of the advance and action
    ''' buttons.
    ''' </summary>
    Public Sub ShowDate()
        Dim TempWD As Short, WeekNum As Short, TempString As String, FullDate As String
        Dim i As Integer, j As Short
        Dim teams(2) As String

        TempString = " "
        ' The weekday comes from GameDate mod 7, where remainder 1 is Sunday and remainder 0 is
        ' Saturday. Example: GameDate 198 gives WeekNum 28, and 198 − 196 = 2, which is Monday.
        WeekNum = Int(League.GameDate / 7)
        TempWD = League.GameDate - (7 * WeekNum)

        If TempWD = 1 Then TempString = "Sunday"
        If TempWD = 2 Then TempString = "Monday"
        If TempWD = 3 Then TempString = "Tuesday"
        If TempWD = 4 Then TempString = "Wednesday"
        If TempWD = 5 Then TempString = "Thursday"
        If TempWD = 6 Then TempString = "Friday"
        If TempWD = 0 Then TempString = "Saturday"

        FullDate = ConvertFullDate(League.GameDate)

        frmBackground.Text = "Draft Day Sports: College Basketball 2       " & League.GetLeagueName & " - " & TempString & ", " & FullDate

        frmTopBar.labCurrentDate.Text = ConvertFullDate(League.GameDate)
        If League.TeamLoaded > 0 Then
            With TeamList.Item(League.TeamLoaded)
                ' The new logo is loaded before the old one is disposed, so the control never
                ' points at a disposed image. Image.FromFile keeps the source file open until its
                ' image is disposed.
                If fileExists(League.GetLogoPath & .GetLogoPath) Then
                    Dim oldLogo As System.Drawing.Image = frmTopBar.imgSmallLogo.Image
                    frmTopBar.imgSmallLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & .GetLogoPath)
                    If oldLogo IsNot Nothing Then oldLogo.Dispose()
                Else
                    frmTopBar.imgSmallLogo.Image = Nothing
                End If
                ' Both branches write the same record and RPI text. Only the rank label differs,
                ' showing "#n" for a poll rank and "N/R" when Rank is 0, which UpdateRankings
                ' gives to every team outside its top 25.
                If .Rank > 0 Then
                    frmTopBar.labRecord.Text = "(" & .Wins & "-" & .Losses & ", " & .ConfWins & "-" & .ConfLosses & ")"
                    frmTopBar.labRPI.Text = CStr(.RPIRank)
                    frmTopBar.labRank.Text = "#" & .Rank
                Else
                    frmTopBar.labRecord.Text = "(" & .Wins & "-" & .Losses & ", " & .ConfWins & "-" & .ConfLosses & ")"
                    frmTopBar.labRPI.Text = CStr(.RPIRank)
                    frmTopBar.labRank.Text = "N/R"
                End If
            End With
        ElseIf League.TeamLoaded = 0 Then
            If fileExists(League.GetLeagueLogoPath) Then
                frmTopBar.imgSmallLogo.Image = System.Drawing.Image.FromFile(League.GetLeagueLogoPath)
            Else
                frmTopBar.imgSmallLogo.Image = Nothing
            End If
            frmTopBar.labRecord.Text = ""
            frmTopBar.labRPI.Text = ""
            frmTopBar.labRank.Text = ""
        Else
            If fileExists(League.GetLeagueLogoPath) Then
                frmTopBar.imgSmallLogo.Image = System.Drawing.Image.FromFile(League.GetLeagueLogoPath)
            Else
                frmTopBar.imgSmallLogo.Image = Nothing
            End If
            frmTopBar.labRecord.Text = ""
            frmTopBar.labRPI.Text = ""
            frmTopBar.labRank.Text = ""
        End If

        ' Ticker content is keyed to the date. Date 197 shows only today's games from
        ' ScheduleList(1). Dates 198 to 338 use ScheduleList(GameDate − 196) for today and
        ' ScheduleList(GameDate − 197) for yesterday. Example: GameDate 200 reads today from list
        ' 4 and yesterday from list 3.
        If League.GameDate = 197 Then
            ' The count is one entry per game, plus one header entry per tournament game, plus one
            ' reserved last entry for the closing message. Example: 5 games including 2 tournament
            ' games give TickerCount 8, where entries 1 to 7 are games and headers and entry 8 is
            ' the closing line.
            TickerCount = ScheduleList(1).Count + 1
            For i = 1 To ScheduleList(1).Count
                If ScheduleList(1).Item(i).Tournament Then
                    TickerCount += 1
                End If
            Next i

            j = 1

            For i = 1 To ScheduleList(1).Count
                If ScheduleList(1).Item(i).Tournament Then
                    ' A tournament game takes two ticker positions: this header naming the
                    ' tournament, then the matchup line written below it.
                    TickerList1(j) = "Today's Games: "
                    TickerList2(j) = UCase("[ " & ShowTournamentName(ScheduleList(1).Item(i).TournamentNumber) & " ]")
                    TickerList3(j) = " "
                    TickerList4(j) = " "
                    j = j + 1
                End If
                ' Ranked teams get a "#n " prefix taken from the poll Rank. Unranked teams (Rank
                ' 0) get no prefix.
                If TeamList.Item(ScheduleList(1).Item(i).Visitor).Rank > 0 Then
                    teams(1) = "#" & TeamList.Item(ScheduleList(1).Item(i).Visitor).Rank & " "
                Else
                    teams(1) = ""
                End If
                If TeamList.Item(ScheduleList(1).Item(i).Home).Rank > 0 Then
                    teams(2) = "#" & TeamList.Item(ScheduleList(1).Item(i).Home).Rank & " "
                Else
                    teams(2) = ""
                End If
                TickerList1(j) = "Today's Games: "
                TickerList2(j) = UCase(teams(1) & _
                    TeamList.Item(ScheduleList(1).Item(i).Visitor).GetSchoolName & " (" & _
                    TeamList.Item(ScheduleList(1).Item(i).Visitor).Wins & "-" & _
                    TeamList.Item(ScheduleList(1).Item(i).Visitor).Losses & ") @ " & _
                    teams(2) & _
                    TeamList.Item(ScheduleList(1).Item(i).Home).GetSchoolName & " (" & _
                    TeamList.Item(ScheduleList(1).Item(i).Home).Wins & "-" & _
                    TeamList.Item(ScheduleList(1).Item(i).Home).Losses & ")")
                TickerList3(j) = " "
                TickerList4(j) = " "
                j = j + 1
            Next i

            ' The closing entry is written only when its index is 362 or below, so the ticker
            ' arrays are never written past that index.
            If TickerCount <= 362 Then
                TickerList1(TickerCount) = " "
                TickerList2(TickerCount) = UCase("For more info log onto www.sportsgames.example")
                TickerList3(TickerCount) = " "
                TickerList4(TickerCount) = " "
            End If
        ElseIf League.GameDate > 197 And League.GameDate <= 338 Then
            ' Each of yesterday's games produces three entries (points, assists, rebounds), so the
            ' count is 3 × yesterday's games + today's games + tournament headers + 1. Example: 4
            ' games yesterday and 6 today with 1 tournament game give 12 + 6 + 1 + 1 = 20.
            TickerCount = (ScheduleList(League.GameDate - 196 - 1).Count * 3) + ScheduleList(League.GameDate - 196).Count + 1
            For i = 1 To ScheduleList(League.GameDate - 196).Count
                If ScheduleList(League.GameDate - 196).Item(i).Tournament Then
                    TickerCount += 1
                End If
            Next i
            j = 1
            ' All three entries for a game repeat the same score line in TickerList2. TickerList3
            ' carries the visitor's leader for the stat and TickerList4 the home team's leader.
            For i = 1 To ScheduleList(League.GameDate - 196 - 1).Count
                If TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).Rank > 0 Then
                    teams(1) = "#" & TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).Rank & " "
                Else
                    teams(1) = ""
                End If
                If TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).Rank > 0 Then
                    teams(2) = "#" & TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).Rank & " "
                Else
                    teams(2) = ""
                End If
                TickerList1(j) = "Yesterday's Games: "
                TickerList2(j) = UCase(teams(1) & _
                    TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).GetSchoolName & " " & _
                    ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorScore & " @ " & _
                    teams(2) & _
                    TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).GetSchoolName & " " & _
                    ScheduleList(League.GameDate - 196 - 1).Item(i).HomeScore)
                ' A leader line is shown only when the stored player id is positive. Otherwise a
                ' single space keeps the slot blank. The player is looked up in PlayerList by the
                ' id's string form, that is by key rather than by position.
                If CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighPointsPlayer) > 0 Then
                    TickerList3(j) = "PTS: " & PlayerList.Item(CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighPointsPlayer)).GetLastName & " " & UCase(TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).GetTeamAbbrev) & " (" & ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighPoints & ")"
                Else
                    TickerList3(j) = " "
                End If
                If CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighPointsPlayer) > 0 Then
                    TickerList4(j) = "PTS: " & PlayerList.Item(CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighPointsPlayer)).GetLastName & " " & UCase(TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).GetTeamAbbrev) & " (" & ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighPoints & ")"
                Else
                    TickerList4(j) = " "
                End If
                j = j + 1
                TickerList1(j) = "Yesterday's Games: "
                TickerList2(j) = UCase(teams(1) & _
                    TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).GetSchoolName & " " & _
                    ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorScore & " @ " & _
                    teams(2) & _
                    TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).GetSchoolName & " " & _
                    ScheduleList(League.GameDate - 196 - 1).Item(i).HomeScore)
                If CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighAssistsPlayer) > 0 Then
                    TickerList3(j) = "AST: " & PlayerList.Item(CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighAssistsPlayer)).GetLastName & " " & UCase(TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).GetTeamAbbrev) & " (" & ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighAssists & ")"
                Else
                    TickerList3(j) = " "
                End If
                If CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighAssistsPlayer) > 0 Then
                    TickerList4(j) = "AST: " & PlayerList.Item(CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighAssistsPlayer)).GetLastName & " " & UCase(TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).GetTeamAbbrev) & " (" & ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighAssists & ")"
                Else
                    TickerList4(j) = " "
                End If
                j = j + 1
                TickerList1(j) = "Yesterday's Games: "
                TickerList2(j) = UCase(teams(1) & _
                    TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).GetSchoolName & " " & _
                    ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorScore & " @ " & _
                    teams(2) & _
                    TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).GetSchoolName & " " & _
                    ScheduleList(League.GameDate - 196 - 1).Item(i).HomeScore)
                If CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighReboundsPlayer) > 0 Then
                    TickerList3(j) = "REB: " & PlayerList.Item(CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighReboundsPlayer)).GetLastName & " " & UCase(TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Visitor).GetTeamAbbrev) & " (" & ScheduleList(League.GameDate - 196 - 1).Item(i).VisitorHighRebounds & ")"
                Else
                    TickerList3(j) = " "
                End If
                If CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighReboundsPlayer) > 0 Then
                    TickerList4(j) = "REB: " & PlayerList.Item(CStr(ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighReboundsPlayer)).GetLastName & " " & UCase(TeamList.Item(ScheduleList(League.GameDate - 196 - 1).Item(i).Home).GetTeamAbbrev) & " (" & ScheduleList(League.GameDate - 196 - 1).Item(i).HomeHighRebounds & ")"
                Else
                    TickerList4(j) = " "
                End If
                j = j + 1
            Next i

            If League.GameDate <= 338 Then
                For i = 1 To ScheduleList(League.GameDate - 196).Count
                    ' Clamping j to 362 keeps every write within index 362. Once that index is
                    ' reached, later games overwrite entry 362 instead of being appended.
                    If j > 362 Then j = 362
                    ' Games with a non-positive Visitor or Home id are left out of the ticker, but
                    ' they were still counted in TickerCount above.
                    If ScheduleList(League.GameDate - 196).Item(i).Visitor > 0 And ScheduleList(League.GameDate - 196).Item(i).Home > 0 Then
                        If TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Visitor).Rank > 0 Then
                            teams(1) = "#" & TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Visitor).Rank & " "
                        Else
                            teams(1) = ""
                        End If
                        If TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Home).Rank > 0 Then
                            teams(2) = "#" & TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Home).Rank & " "
                        Else
                            teams(2) = ""
                        End If
                        If ScheduleList(League.GameDate - 196).Item(i).Tournament Then
                            TickerList1(j) = "Today's Games: "
                            TickerList2(j) = UCase("[ " & ShowTournamentName(ScheduleList(League.GameDate - 196).Item(i).TournamentNumber) & " ]")
                            TickerList3(j) = " "
                            TickerList4(j) = " "
                            j = j + 1
                        End If
                        TickerList1(j) = "Today's Games: "
                        TickerList2(j) = UCase(teams(1) & _
                            TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Visitor).GetSchoolName & " (" & _
                            TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Visitor).Wins & "-" & _
                            TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Visitor).Losses & ") @ " & _
                            teams(2) & _
                            TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Home).GetSchoolName & " (" & _
                            TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Home).Wins & "-" & _
                            TeamList.Item(ScheduleList(League.GameDate - 196).Item(i).Home).Losses & ")")
                        TickerList3(j) = " "
                        TickerList4(j) = " "
                        j = j + 1
                    End If
                Next i
            End If

            If TickerCount <= 362 Then
                TickerList1(TickerCount) = " "
                TickerList2(TickerCount) = UCase("For more info log onto www.sportsgames.example")
                TickerList3(TickerCount) = " "
                TickerList4(TickerCount) = " "
            End If
        Else
            ' Outside dates 197 to 338 the ticker holds just the closing message as entry 1.
            TickerCount = 1
            TickerList1(TickerCount) = " "
            TickerList2(TickerCount) = UCase("For more info log onto www.sportsgames.example")
            TickerList3(TickerCount) = " "
            TickerList4(TickerCount) = " "

        End If

        ' In a multiplayer league with a coach loaded, the advance button is always disabled here.
        ' The date tests further down can enable it again on some dates.
        If League.IsMPLeague And League.CoachLoaded > 0 Then
            frmTopBar.butAdvance.Enabled = False
            frmTopBar.imgAdvanceDisabled.Visible = True
        Else
            ' Otherwise the advance button is enabled only on this fixed list of calendar days and
            ' disabled on all others. Dates 316, 344 and 358 are re-enabled in some cases by the
            ' action block below.
            If League.GameDate = 1 Or League.GameDate = 36 Or League.GameDate = 40 Or League.GameDate = 43 Or League.GameDate = 47 Or League.GameDate = 50 Or League.GameDate = 53 Or League.GameDate = 56 Or League.GameDate = 57 Or League.GameDate = 65 Or League.GameDate = 68 Or League.GameDate = 70 Or League.GameDate = 72 Or League.GameDate = 75 Or League.GameDate = 77 Or League.GameDate = 78 Or League.GameDate = 86 Or League.GameDate = 89 Or League.GameDate = 91 Or League.GameDate = 92 Or League.GameDate = 99 Or League.GameDate = 106 Or League.GameDate = 113 Or League.GameDate = 120 Or League.GameDate = 127 Or League.GameDate = 134 Or League.GameDate = 141 Or League.GameDate = 148 Or League.GameDate = 155 Or League.GameDate = 162 Or League.GameDate = 169 Or League.GameDate = 176 Or League.GameDate = 183 Or League.GameDate = 190 Or League.GameDate = 365 Then
                frmTopBar.butAdvance.Enabled = True
                frmTopBar.imgAdvanceDisabled.Visible = False
            Else
                frmTopBar.butAdvance.Enabled = False
                frmTopBar.imgAdvanceDisabled.Visible = True
            End If
        End If

        ' The action button starts disabled with empty text. Each date then sets its own label,
        ' and any date above 190 that is not matched below keeps an empty, disabled button.
        frmTopBar.butAction.Enabled = False

        frmTopBar.butAction.Text = ""

        ' With a coach loaded, the date-specific actions (reports, transfers, summer travel,
        ' scheduling) are enabled only for a coach with a team (TeamID > 0) and Level 1.
        ' Recruiting, summer camp and practice dates show a label but stay disabled. The specific
        ' dates are tested before the catch-all "<= 190" branch so that they win over it.
        If League.CoachLoaded > 0 Then
            If League.GameDate = 1 Then
                frmTopBar.butAction.Text = "buy reports"
                If CoachList.Item(League.CoachLoaded).TeamID > 0 And CoachList.Item(League.CoachLoaded).Level = 1 Then
                    frmTopBar.butAction.Enabled = True
                Else
                    frmTopBar.butAction.Enabled = False
                End If
            ElseIf League.GameDate = 36 Or League.GameDate = 40 Or League.GameDate = 43 Or League.GameDate = 47 Or League.GameDate = 50 Or League.GameDate = 53 Then
                frmTopBar.butAction.Text = "transfers"
                If CoachList.Item(League.CoachLoaded).TeamID > 0 And CoachList.Item(League.CoachLoaded).Level = 1 Then
                    frmTopBar.butAction.Enabled = True
                Else
                    frmTopBar.butAction.Enabled = False
                End If
            ElseIf League.GameDate = 56 Then
                frmTopBar.butAction.Text = "summer travel"
                If CoachList.Item(League.CoachLoaded).TeamID > 0 And CoachList.Item(League.CoachLoaded).Level = 1 Then
                    frmTopBar.butAction.Enabled = True
                Else
                    frmTopBar.butAction.Enabled = False
                End If
            ElseIf League.GameDate = 57 Or League.GameDate = 70 Or League.GameDate = 77 Or League.GameDate = 78 Or League.GameDate = 91 Or League.GameDate = 92 Or League.GameDate = 99 Or League.GameDate = 106 Or League.GameDate = 113 Or League.GameDate = 120 Or League.GameDate = 127 Or League.GameDate = 134 Or League.GameDate = 148 Then
                frmTopBar.butAction.Text = "recruiting"
                frmTopBar.butAction.Enabled = False
            ElseIf League.GameDate = 65 Or League.GameDate = 68 Or League.GameDate = 72 Or League.GameDate = 75 Or League.GameDate = 86 Or League.GameDate = 89 Then
                frmTopBar.butAction.Text = "summer camp"
                frmTopBar.butAction.Enabled = False
            ElseIf League.GameDate = 141 Then
                frmTopBar.butAction.Text = "scheduling"
                If CoachList.Item(League.CoachLoaded).TeamID > 0 And CoachList.Item(League.CoachLoaded).Level = 1 Then
                    frmTopBar.butAction.Enabled = True
                Else
                    frmTopBar.butAction.Enabled = False
                End If
            ElseIf League.GameDate <= 190 Then
                frmTopBar.butAction.Text = "practice/recruit"
                frmTopBar.butAction.Enabled = False
            ElseIf League.GameDate = 316 Then
                ' In single-player leagues day 316 enables both buttons for the selection show. In
                ' multiplayer leagues nothing is changed here, so the disabled state set above
                ' stays.
                If Not League.IsMPLeague Then
                    frmTopBar.butAdvance.Enabled = True
                    frmTopBar.butAction.Text = "selection show"
                    frmTopBar.butAction.Enabled = True
                End If
            ElseIf League.GameDate = 339 Then
                frmTopBar.butAction.Text = "view awards"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate = 344 Then
                ' Day 344 forces advance back on and hides the disabled overlay, even in the
                ' multiplayer case that disabled it above.
                frmTopBar.butAdvance.Enabled = True
                frmTopBar.imgAdvanceDisabled.Visible = False
                frmTopBar.butAction.Text = "open jobs"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate = 351 Then
                frmTopBar.butAction.Text = "hire staff"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate = 358 Then
                frmTopBar.butAction.Text = "petition board"
                frmTopBar.butAction.Enabled = False
            ElseIf League.GameDate = 365 Then
                frmTopBar.butAction.Text = "end season"
                frmTopBar.butAction.Enabled = False
            End If
        Else
            ' Without a loaded coach only the labels are set. The action is enabled only on days
            ' 141, 339, 344 and 351, and day 358 turns advance back on.
            frmTopBar.butAction.Enabled = False
            If League.GameDate = 1 Then
                frmTopBar.butAction.Text = "buy reports"
            ElseIf League.GameDate = 36 Or League.GameDate = 40 Or League.GameDate = 43 Or League.GameDate = 47 Or League.GameDate = 50 Or League.GameDate = 53 Then
                frmTopBar.butAction.Text = "transfers"
            ElseIf League.GameDate = 56 Then
                frmTopBar.butAction.Text = "summer travel"
            ElseIf League.GameDate = 57 Or League.GameDate = 70 Or League.GameDate = 77 Or League.GameDate = 78 Or League.GameDate = 91 Or League.GameDate = 92 Or League.GameDate = 99 Or League.GameDate = 106 Or League.GameDate = 113 Or League.GameDate = 120 Or League.GameDate = 127 Or League.GameDate = 134 Or League.GameDate = 148 Then
                frmTopBar.butAction.Text = "recruiting"
            ElseIf League.GameDate = 65 Or League.GameDate = 68 Or League.GameDate = 72 Or League.GameDate = 75 Or League.GameDate = 86 Or League.GameDate = 89 Then
                frmTopBar.butAction.Text = "summer camp"
            ElseIf League.GameDate = 141 Then
                frmTopBar.butAction.Text = "scheduling"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate <= 190 Then
                frmTopBar.butAction.Text = "practice/recruit"
            ElseIf League.GameDate = 316 Then
                'Do nothing
            ElseIf League.GameDate = 339 Then
                frmTopBar.butAction.Text = "view awards"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate = 344 Then
                frmTopBar.butAdvance.Enabled = True
                frmTopBar.imgAdvanceDisabled.Visible = False
                frmTopBar.butAction.Text = "open jobs"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate = 351 Then
                frmTopBar.butAction.Text = "hire staff"
                frmTopBar.butAction.Enabled = True
            ElseIf League.GameDate = 358 Then
                frmTopBar.butAction.Text = "petition board"
                frmTopBar.butAdvance.Enabled = True
                frmTopBar.imgAdvanceDisabled.Visible = False
            ElseIf League.GameDate = 365 Then
                frmTopBar.butAction.Text = "end season"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks one of ten cities at random for the given region 1 to 4 and stores it together with
    ''' the region through League.SetRegions. Any other region number passes a single-space city.
    ''' </summary>
    Public Sub ChooseRegion(ByVal iRegion As Short)
        Dim DX As Short
        Dim City As String = " "

        ' Int(Rnd() * 10) + 1 gives 1 to 10 with equal chance, one value for each city in the
        ' chosen region.
        DX = Int(Rnd() * 10) + 1
        If iRegion = 1 Then 'Northeast
            If DX = 1 Then City = "Charlotte"
            If DX = 2 Then City = "Washington D.C."
            If DX = 3 Then City = "East Rutherford"
            If DX = 4 Then City = "Philadelphia"
            If DX = 5 Then City = "Syracuse"
            If DX = 6 Then City = "Greensboro"
            If DX = 7 Then City = "Buffalo"
            If DX = 8 Then City = "Raleigh"
            If DX = 9 Then City = "Pittsburgh"
            If DX = 10 Then City = "Boston"
        ElseIf iRegion = 2 Then 'Central
            If DX = 1 Then City = "St. Louis"
            If DX = 2 Then City = "Indianapolis"
            If DX = 3 Then City = "Detroit"
            If DX = 4 Then City = "Minneapolis"
            If DX = 5 Then City = "Milwaukee"
            If DX = 6 Then City = "Chicago"
            If DX = 7 Then City = "Cleveland"
            If DX = 8 Then City = "Kansas City"
            If DX = 9 Then City = "Lexington"
            If DX = 10 Then City = "Columbus"
        ElseIf iRegion = 3 Then 'Southeast
            If DX = 1 Then City = "San Antonio"
            If DX = 2 Then City = "Atlanta"
            If DX = 3 Then City = "Houston"
            If DX = 4 Then City = "Austin"
            If DX = 5 Then City = "Nashville"
            If DX = 6 Then City = "Orlando"
            If DX = 7 Then City = "Oklahoma City"
            If DX = 8 Then City = "Dallas"
            If DX = 9 Then City = "New Orleans"
            If DX = 10 Then City = "Tampa"
        ElseIf iRegion = 4 Then 'Western
            If DX = 1 Then City = "San Jose"
            If DX = 2 Then City = "Phoenix"
            If DX = 3 Then City = "Oakland"
            If DX = 4 Then City = "Albuquerque"
            If DX = 5 Then City = "Spokane"
            If DX = 6 Then City = "Seattle"
            If DX = 7 Then City = "Denver"
            If DX = 8 Then City = "Boise"
            If DX = 9 Then City = "Salt Lake City"
            If DX = 10 Then City = "Anaheim"
        End If

        League.SetRegions(City, iRegion)

    End Sub

    ''' <summary>
    ''' Recomputes each team's RPI from completed games when GameDate is 197 or later, then ranks
    ''' all teams by RPI into RPIRank. After that it builds the AP and WS top 25 from weighted
    ''' scores. The previous poll is kept in column 2 and the new poll goes into column 1. Only the
    ''' AP pass writes the team Rank that other routines read.
    ''' </summary>
    Public Sub UpdateRankings()

        ' Every array is sized 0 to 352 and indexed by team id, so TeamList.Count and every team
        ' id must stay at or below 352. The pair arrays hold one cell per (team, opponent) ordered
        ' pair.
        Dim TeamArray(352) As Short
        Dim GameRecord(352, 352) As Boolean
        Dim WinCount(352, 352) As Short
        Dim LossCount(352, 352) As Short
        Dim RPIOpp(352) As Double
        Dim WinPctOpp(352) As Double
        Dim WinPct(352) As Double
        Dim TeamLoop As Short
        Dim OppLoop As Short
        Dim tString As Short
        Dim tDouble As Double
        Dim TeamsPlayed(352) As Short
        Dim rankings(352) As Double
        Dim BestRPI As Double
        Dim BestWins As Short
        Dim MainRankings As Short
        Dim MaxCredits As Integer
        Dim TeamCredits(352) As Integer
        Dim i As Short
        Dim MaxDepth As Short
        Dim MinDepth As Short

        ' Before day 197 the RPI step is skipped, and whatever RPI values the teams already hold
        ' are ranked and fed into the polls as they are.
        If League.GameDate >= 197 Then
            For TeamLoop = 1 To TeamList.Count
                For OppLoop = 1 To TeamList.Count
                    GameRecord(TeamLoop, OppLoop) = False
                    WinCount(TeamLoop, OppLoop) = 0
                    LossCount(TeamLoop, OppLoop) = 0
                Next OppLoop
                TeamArray(TeamLoop) = 0
                RPIOpp(TeamLoop) = 0
                WinPct(TeamLoop) = 0
                WinPctOpp(TeamLoop) = 0

            Next TeamLoop

            ' Scans schedule days 1 to 142. A game counts as played only when HomeScore is
            ' positive.
            For i = 1 To 142
                For TeamLoop = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(TeamLoop).HomeScore > 0 Then

                        ' GameRecord marks each distinct opponent once, so in this pass TeamArray
                        ' counts distinct opponents, not games.
                        If Not GameRecord(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) Then
                            GameRecord(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) = True
                            TeamArray(ScheduleList(i).Item(TeamLoop).Home) = TeamArray(ScheduleList(i).Item(TeamLoop).Home) + 1
                        End If

                        ' Each meeting adds the opponent's whole season record to the pair cell.
                        ' The adjustment after it removes the single result of this meeting, so
                        ' the cell becomes the opponent's record without its game against this
                        ' team. Rematches add into the same cell.
                        WinCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) = WinCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) + TeamList.Item(ScheduleList(i).Item(TeamLoop).Visitor).Wins
                        LossCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) = LossCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) + TeamList.Item(ScheduleList(i).Item(TeamLoop).Visitor).Losses

                        If Not GameRecord(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) Then
                            GameRecord(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) = True
                            TeamArray(ScheduleList(i).Item(TeamLoop).Visitor) = TeamArray(ScheduleList(i).Item(TeamLoop).Visitor) + 1
                        End If

                        WinCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) = WinCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) + TeamList.Item(ScheduleList(i).Item(TeamLoop).Home).Wins
                        LossCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) = LossCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) + TeamList.Item(ScheduleList(i).Item(TeamLoop).Home).Losses

                        ' If the home team won, the visitor's loss and the home team's win are
                        ' taken out. Otherwise the reverse is done. Example: the home team beats a
                        ' 10-5 visitor, so cell (home, visitor) becomes 10 wins and 4 losses.
                        If ScheduleList(i).Item(TeamLoop).HomeScore > ScheduleList(i).Item(TeamLoop).VisitorScore Then
                            LossCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) = LossCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) - 1
                            WinCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) = WinCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) - 1
                        Else
                            WinCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) = WinCount(ScheduleList(i).Item(TeamLoop).Home, ScheduleList(i).Item(TeamLoop).Visitor) - 1
                            LossCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) = LossCount(ScheduleList(i).Item(TeamLoop).Visitor, ScheduleList(i).Item(TeamLoop).Home) - 1
                        End If
                    End If
                Next TeamLoop
            Next i

            ' RPIOpp is the mean over distinct opponents of each cell's win share, which is the
            ' opponents' winning percentage. A cell with no games left contributes 0 but still
            ' counts in the divisor. Example: cells of 10-4 and 6-6 give (0.714 + 0.5) / 2 =
            ' 0.607.
            For TeamLoop = 1 To TeamList.Count
                For OppLoop = 1 To TeamList.Count
                    If GameRecord(TeamLoop, OppLoop) Then
                        If (WinCount(TeamLoop, OppLoop) + LossCount(TeamLoop, OppLoop)) > 0 Then
                            RPIOpp(TeamLoop) = RPIOpp(TeamLoop) + WinCount(TeamLoop, OppLoop) / (WinCount(TeamLoop, OppLoop) + LossCount(TeamLoop, OppLoop))
                        Else
                            RPIOpp(TeamLoop) = RPIOpp(TeamLoop) + 0
                        End If
                    End If
                Next OppLoop
                If TeamArray(TeamLoop) > 0 Then
                    RPIOpp(TeamLoop) = RPIOpp(TeamLoop) / TeamArray(TeamLoop)
                End If
            Next TeamLoop

            ' TeamArray is reset and reused as a per-game counter for the next pass.
            For TeamLoop = 1 To TeamList.Count
                TeamArray(TeamLoop) = 0
            Next TeamLoop

            ' WinPctOpp adds each opponent's RPIOpp once per game, rematches included, giving the
            ' opponents' opponents' winning percentage after the division below.
            For i = 1 To 142
                For TeamLoop = 1 To ScheduleList(i).Count
                    If ScheduleList(i).Item(TeamLoop).HomeScore > 0 Then
                        TeamArray(ScheduleList(i).Item(TeamLoop).Home) = TeamArray(ScheduleList(i).Item(TeamLoop).Home) + 1
                        WinPctOpp(ScheduleList(i).Item(TeamLoop).Home) = WinPctOpp(ScheduleList(i).Item(TeamLoop).Home) + RPIOpp(ScheduleList(i).Item(TeamLoop).Visitor)
                        TeamArray(ScheduleList(i).Item(TeamLoop).Visitor) = TeamArray(ScheduleList(i).Item(TeamLoop).Visitor) + 1
                        WinPctOpp(ScheduleList(i).Item(TeamLoop).Visitor) = WinPctOpp(ScheduleList(i).Item(TeamLoop).Visitor) + RPIOpp(ScheduleList(i).Item(TeamLoop).Home)
                    End If
                Next TeamLoop
            Next i

            For TeamLoop = 1 To TeamList.Count
                If (TeamList.Item(TeamLoop).Wins + TeamList.Item(TeamLoop).Losses) > 0 Then
                    ' Weighted winning percentage in which road wins and home losses count 1.4 and
                    ' home wins and road losses count 0.6. Example: 5 home wins, 3 road wins, 1
                    ' home loss and 2 road losses give 7.2 / (7.2 + 1.4 + 1.2) = 0.735.
                    WinPct(TeamLoop) = (TeamList.Item(TeamLoop).HomeWins * 0.6 + TeamList.Item(TeamLoop).AwayWins * 1.4) / (TeamList.Item(TeamLoop).HomeWins * 0.6 + TeamList.Item(TeamLoop).AwayWins * 1.4 + TeamList.Item(TeamLoop).HomeLosses * 1.4 + TeamList.Item(TeamLoop).AwayLosses * 0.6)
                Else
                    WinPct(TeamLoop) = 0
                End If
                If TeamArray(TeamLoop) > 0 Then
                    WinPctOpp(TeamLoop) = WinPctOpp(TeamLoop) / TeamArray(TeamLoop)
                Else
                    WinPctOpp(TeamLoop) = 0
                End If
                ' RPI is 25% own weighted winning percentage, 50% opponents' winning percentage
                ' and 25% opponents' opponents' winning percentage.
                TeamList.Item(TeamLoop).RPI = WinPct(TeamLoop) * 0.25 + RPIOpp(TeamLoop) * 0.5 + WinPctOpp(TeamLoop) * 0.25
            Next TeamLoop

        End If

        For TeamLoop = 1 To 352
            TeamsPlayed(TeamLoop) = 0
            rankings(TeamLoop) = 0
        Next TeamLoop

        ' TeamsPlayed holds team ids in step with their RPI values in rankings, and each swap in
        ' the sort below moves both together.
        For TeamLoop = 1 To TeamList.Count
            TeamsPlayed(TeamLoop) = TeamList.Item(TeamLoop).TeamID
            rankings(TeamLoop) = CDbl(TeamList.Item(TeamLoop).RPI)
        Next TeamLoop

        ' Bubble sort into descending order with TeamList.Count full passes. The strict <
        ' comparison leaves tied values in their existing order.
        For TeamLoop = 1 To TeamList.Count
            For OppLoop = 1 To TeamList.Count - 1
                If rankings(OppLoop) < rankings(OppLoop + 1) Then
                    tString = TeamsPlayed(OppLoop)
                    TeamsPlayed(OppLoop) = TeamsPlayed(OppLoop + 1)
                    TeamsPlayed(OppLoop + 1) = tString
                    tDouble = rankings(OppLoop)
                    rankings(OppLoop) = rankings(OppLoop + 1)
                    rankings(OppLoop + 1) = tDouble
                End If
            Next OppLoop
        Next TeamLoop

        ' RPIRank 1 goes to the highest RPI.
        For TeamLoop = 1 To TeamList.Count
            TeamList.Item(TeamsPlayed(TeamLoop)).RPIRank = TeamLoop
        Next TeamLoop

        ' Copies the previous top 25 of both polls from column 1 to column 2 before column 1 is
        ' rewritten below.
        For TeamLoop = 1 To 25
            League.SetAPPoll(League.GetAPPoll(TeamLoop, 1), TeamLoop, 2)
            League.SetWSPoll(League.GetWSPoll(TeamLoop, 1), TeamLoop, 2)
        Next TeamLoop

        'MAIN POLL RANKINGS SYSTEM

        MaxCredits = 0
        BestRPI = 0.0#
        BestWins = 0

        ' A team's credits are the summed Credits of its first five depth-chart players, with an
        ' empty slot counting 100. The league-wide maxima of credits, RPI and wins are gathered
        ' here so each poll term can be scaled against the best team.
        For TeamLoop = 1 To TeamList.Count
            For i = 1 To 5
                If TeamList.Item(TeamLoop).GetDepthChart(i) > 0 Then
                    TeamCredits(TeamLoop) = TeamCredits(TeamLoop) + PlayerList.Item(TeamList.Item(TeamLoop).GetDepthChart(i)).Credits
                Else
                    TeamCredits(TeamLoop) = TeamCredits(TeamLoop) + 100
                End If
            Next i
            If TeamCredits(TeamLoop) > MaxCredits Then MaxCredits = TeamCredits(TeamLoop)
            If TeamList.Item(TeamLoop).RPI > BestRPI Then BestRPI = CDbl(TeamList.Item(TeamLoop).RPI)
            If TeamList.Item(TeamLoop).Wins > BestWins Then BestWins = TeamList.Item(TeamLoop).Wins
        Next TeamLoop

        ' Pass 1 builds the AP poll and pass 2 the WS poll. The passes differ only in the weights:
        ' MaxDepth weights prestige and MinDepth weights credits. Pass 1 starts at 10 and 15, pass
        ' 2 at 15 and 10.
        For MainRankings = 1 To 2
            For TeamLoop = 1 To TeamList.Count
                TeamsPlayed(TeamLoop) = 0
                rankings(TeamLoop) = 0
                If MainRankings = 1 Then
                    MaxDepth = 10
                    MinDepth = 15
                Else
                    MaxDepth = 15
                    MinDepth = 10
                End If
                ' The season phase shifts weight from prestige and depth toward RPI. Up to day 245
                ' RPI is worth 20 and prestige gets +10. Up to day 276 RPI is worth 30. After that
                ' RPI is worth 40 and both depth weights drop by 5. With wins 35 and the previous
                ' rank 10, the weights add up to 100 in every phase of both polls.
                If League.GameDate <= 245 Then
                    If BestRPI > 0.0# Then
                        rankings(TeamLoop) = TeamList.Item(TeamLoop).RPI / BestRPI * 20
                    Else
                        rankings(TeamLoop) = 0
                    End If
                    MaxDepth = MaxDepth + 10
                ElseIf League.GameDate <= 276 Then
                    If BestRPI > 0.0# Then
                        rankings(TeamLoop) = TeamList.Item(TeamLoop).RPI / BestRPI * 30
                    Else
                        rankings(TeamLoop) = 0
                    End If
                Else
                    If BestRPI > 0.0# Then
                        rankings(TeamLoop) = TeamList.Item(TeamLoop).RPI / BestRPI * 40
                    Else
                        rankings(TeamLoop) = 0
                    End If
                    MaxDepth = MaxDepth - 5
                    MinDepth = MinDepth - 5
                End If

                ' Wins are scaled against the league's most wins and weighted 35.
                If BestWins > 0 Then
                    rankings(TeamLoop) = rankings(TeamLoop) + TeamList.Item(TeamLoop).Wins / BestWins * 35
                Else
                    rankings(TeamLoop) = rankings(TeamLoop) + 0.0#
                End If
                ' The current Rank adds (26 − Rank) / 25 × 10, so rank 1 adds 10, rank 25 adds 0.4
                ' and unranked teams add nothing. In the WS pass this reads the AP ranks just
                ' written by the first pass.
                If TeamList.Item(TeamLoop).Rank > 0 Then
                    rankings(TeamLoop) = rankings(TeamLoop) + ((26 - TeamList.Item(TeamLoop).Rank) / 25.0# * 10.0#)
                Else
                    rankings(TeamLoop) = rankings(TeamLoop) + 0
                End If
                ' Credits are scaled against the league maximum, and prestige uses (current +
                ' historical) / 100, each with that pass's weight.
                rankings(TeamLoop) = rankings(TeamLoop) + (TeamCredits(TeamLoop) / MaxCredits * MinDepth)
                rankings(TeamLoop) = rankings(TeamLoop) + ((TeamList.Item(TeamLoop).CurrentPrestige + TeamList.Item(TeamLoop).HistoricalPrestige) / 100.0# * MaxDepth)
                ' Here TeamsPlayed holds TeamList positions rather than TeamID values as in the
                ' RPI sort above.
                TeamsPlayed(TeamLoop) = TeamLoop
            Next TeamLoop

            For TeamLoop = 1 To TeamList.Count
                For OppLoop = 1 To TeamList.Count - 1
                    If rankings(OppLoop) < rankings(OppLoop + 1) Then
                        tString = TeamsPlayed(OppLoop)
                        TeamsPlayed(OppLoop) = TeamsPlayed(OppLoop + 1)
                        TeamsPlayed(OppLoop + 1) = tString
                        tDouble = rankings(OppLoop)
                        rankings(OppLoop) = rankings(OppLoop + 1)
                        rankings(OppLoop + 1) = tDouble
                    End If
                Next OppLoop
            Next TeamLoop

            ' Only the AP pass clears and assigns Rank, so teams outside its top 25 end with Rank
            ' 0. The WS poll is stored but never changes Rank.
            If MainRankings = 1 Then
                For TeamLoop = 1 To TeamList.Count
                    TeamList.Item(TeamLoop).Rank = 0
                Next TeamLoop
            End If

            For TeamLoop = 1 To 25
                If MainRankings = 1 Then
                    League.SetAPPoll(TeamsPlayed(TeamLoop), TeamLoop, 1)
                    TeamList.Item(TeamsPlayed(TeamLoop)).Rank = TeamLoop
                Else
                    League.SetWSPoll(TeamsPlayed(TeamLoop), TeamLoop, 1)
                End If
            Next TeamLoop
        Next MainRankings

    End Sub

    ''' <summary>
    ''' Copies the current save into saves\backups\&lt;save name&gt;, replacing the .coa and .cbb
    ''' files already there. The backup takes the league .cbb, that save's career.cbb and every .coa
    ''' file in the save's folder. Afterwards the league state is written again with StoreBinary.
    ''' </summary>
    Public Sub AutoSave()
        Dim tDir As String
        Dim tString As String
        Dim tString2 As String

        ' Dir with the Directory attribute returns "" when the folder is missing, and the folder
        ' is then created. Parent folders are handled one level at a time.
        tDir = Dir(My.Application.Info.DirectoryPath & "\saves\backups", FileAttribute.Directory)

        If tDir = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\backups")
        End If

        tDir = Dir(My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName, FileAttribute.Directory)

        If tDir = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName)
        Else
            ' When the backup folder already exists, its old .coa and .cbb files are deleted
            ' first, so files left from an earlier save do not survive into the new backup.
            If fileExists(My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\*.coa") Then
                Kill(My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\*.coa")
            End If
            If fileExists(My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\*.cbb") Then
                Kill(My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\*.cbb")
            End If
        End If

        tString = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & ".cbb"

        FileCopy(tString, My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\" & League.GetSaveName & ".cbb")
        FileCopy(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\career.cbb", My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\career.cbb")

        tString2 = "*.coa"
        tString = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\" 'FileName w/ path
        ' Dir(pattern) starts an enumeration of the .coa files, and each Dir() call with no
        ' argument returns the next match until "" ends the loop. PSDoevents is called between
        ' copies.
        tDir = Dir(tString & tString2, FileAttribute.Normal)

        Do While tDir <> ""
            FileCopy(tString & tDir, My.Application.Info.DirectoryPath & "\saves\backups\" & League.GetSaveName & "\" & tDir)
            tDir = Dir()
            Call PSDoevents()
        Loop

        tDir = Dir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName, FileAttribute.Directory)

        If tDir = "" Then
            MkDir(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName)

            tString2 = "*.coa"
            tString = My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\" 'FileName w/ path
            tDir = Dir(tString & tString2, FileAttribute.Normal)

            Do While tDir <> ""
                FileCopy(tString & tDir, My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\" & tDir)
                tDir = Dir()
            Loop

            FileCopy(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\career.cbb", My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\career.cbb")
        End If

        tString = League.GetSaveName()

        ' Picks the output name. A save name already ending in ".cbb" is used as it is. Otherwise
        ' everything from the first dot is cut off before ".cbb" is added. Example: "league.v2"
        ' becomes "league.cbb" and "myleague" becomes "myleague.cbb".
        If Right(tString, 4) = ".cbb" Then
            StoreBinary(My.Application.Info.DirectoryPath & "\saves\" & tString)
        Else
            If InStr(1, tString, ".") > 0 Then
                tString = Left(tString, InStr(1, tString, ".") - 1)
                StoreBinary(My.Application.Info.DirectoryPath & "\saves\" & tString & ".cbb")
            Else
                StoreBinary(My.Application.Info.DirectoryPath & "\saves\" & tString & ".cbb")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Scores each team's incoming freshman class, sorts teams by that score and rewrites the
    ''' RecClass table in commish.coa. The table receives one row for every qualifying freshman on
    ''' the top 25 teams, with the team's class rank and the player's CreditsPot.
    ''' </summary>
    Public Sub RankClasses()
        Dim i, j, k As Short
        Dim tTeams(352) As Integer
        Dim tTeamsID(352) As Short
        Dim tInt As Integer
        Dim tSmallInt As Short
        Dim cbdb As Database
        Dim rs As Recordset
        Dim tPlayer As clsPlayer

        For i = 1 To TeamList.Count
            tTeams(i) = 0
            tTeamsID(i) = TeamList.Item(i).TeamID
            j = 0

            ' Freshmen are weighted in roster order: the first two count in full, the third at
            ' 75%, the fourth at 50% and the rest at 25%, each truncated. Example: pots 80, 70,
            ' 60, 50, 40 give 80 + 70 + 45 + 25 + 10 = 230.
            For k = 1 To TeamList.Item(i).NumPlayers
                tPlayer = PlayerList.Item(TeamList.Item(i).GetCurrentPlayers(k))
                ' A player counts only with Experience 1, no redshirt used and a scholarship. The
                ' same three tests pick the rows written to RecClass below.
                If tPlayer.Experience = 1 And Not tPlayer.RedshirtUsed And tPlayer.Scholarship Then 'If an incoming freshman
                    j = j + 1
                    If j <= 2 Then
                        tTeams(i) = tTeams(i) + tPlayer.CreditsPot
                    ElseIf j = 3 Then
                        tTeams(i) = tTeams(i) + Int(tPlayer.CreditsPot * 0.75)
                    ElseIf j = 4 Then
                        tTeams(i) = tTeams(i) + Int(tPlayer.CreditsPot * 0.5)
                    Else
                        tTeams(i) = tTeams(i) + Int(tPlayer.CreditsPot * 0.25)
                    End If
                End If
                tPlayer = Nothing
            Next k
        Next i

        ' Descending bubble sort of the scores, with tTeamsID swapped alongside so that position j
        ' keeps the id of the j-th best class.
        For i = 1 To TeamList.Count
            For j = 1 To TeamList.Count - 1
                If tTeams(j) < tTeams(j + 1) Then
                    tInt = tTeams(j)
                    tTeams(j) = tTeams(j + 1)
                    tTeams(j + 1) = tInt
                    tSmallInt = tTeamsID(j)
                    tTeamsID(j) = tTeamsID(j + 1)
                    tTeamsID(j + 1) = tSmallInt
                End If
            Next j
        Next i

        ' In DAO's OpenDatabase the second argument True opens the file exclusively and the third
        ' argument False opens it read-write.
        cbdb = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\commish.coa", True, False, ";pwd=YOUR_DB_PASSWORD")
        rs = cbdb.OpenRecordset("RecClass")

        ' Deletes every existing RecClass row, so the table holds only the current top 25 after
        ' the run.
        Do While Not rs.EOF
            rs.Delete()
            rs.MoveNext()
        Loop

        rs.Close()

        rs = cbdb.OpenRecordset("RecClass")

        ' The loop position j is stored as TeamRank, so rank 1 is the highest class score.
        For j = 1 To 25
            For k = 1 To TeamList.Item(tTeamsID(j)).NumPlayers
                If PlayerList.Item(TeamList.Item(tTeamsID(j)).GetCurrentPlayers(k)).Experience = 1 And Not PlayerList.Item(TeamList.Item(tTeamsID(j)).GetCurrentPlayers(k)).RedshirtUsed And PlayerList.Item(TeamList.Item(tTeamsID(j)).GetCurrentPlayers(k)).Scholarship Then 'If an incoming freshman
                    With PlayerList.Item(TeamList.Item(tTeamsID(j)).GetCurrentPlayers(k))
                        rs.AddNew()
                        rs.Fields("TeamID").Value = tTeamsID(j)
                        rs.Fields("TeamRank").Value = j
                        rs.Fields("PlayerID").Value = .PlayerID
                        rs.Fields("Points").Value = .CreditsPot
                        rs.Update(UpdateTypeEnum.dbUpdateRegular, False)
                    End With
                End If
            Next k
        Next j

        rs.Close()

        cbdb.Close()
    End Sub

    ''' <summary>
    ''' Advances the game by iDays. Injuries heal, an investigation may be rolled, suggestions that
    ''' come due are applied, and GameDate moves forward with a wrap after day 365. The top bar and
    ''' autosave follow on fixed dates.
    ''' </summary>
    Public Sub AdvanceDate(ByVal iDays As Short)
        Dim i, j, k As Short
        Dim iPlayer As clsPlayer
        Dim ActionNeeded As Short

        ' Each injured player's remaining time drops by iDays. On reaching zero or below, the
        ' injury fields are cleared and the remaining time is pinned at 0.
        For i = 1 To PlayerList.Count
            iPlayer = PlayerList.Item(i)
            If iPlayer.TimeInjured > 0 Then
                iPlayer.TimeInjured = iPlayer.TimeInjured - iDays
                If iPlayer.TimeInjured <= 0 Then
                    iPlayer.TimeInjured = 0
                    iPlayer.InjuryLength = 0
                    iPlayer.DayInjured = 0
                    ' A player healing from InjuryID 55 while on a team also triggers a
                    ' depth-chart cleanup. Other healed players just get InjuryID 0.
                    If iPlayer.InjuryID = 55 And iPlayer.TeamID > 0 Then
                        iPlayer.InjuryID = 0
                        For j = 1 To TeamList.Item(iPlayer.TeamID).NumPlayers
                            For k = 1 To TeamList.Item(iPlayer.TeamID).NumPlayers
                                ' Finds the depth slot k that holds roster player j. If that
                                ' player has InjuryID 55 or more, or is redshirted, every later
                                ' entry moves up one slot and the player goes to the last slot
                                ' (NumPlayers). The player who just healed already has InjuryID 0
                                ' and is moved only if redshirted.
                                If TeamList.Item(iPlayer.TeamID).GetDepthChart(k) = TeamList.Item(iPlayer.TeamID).GetCurrentPlayers(j) And (PlayerList.Item(TeamList.Item(iPlayer.TeamID).GetCurrentPlayers(j)).InjuryID >= 55 Or PlayerList.Item(TeamList.Item(iPlayer.TeamID).GetCurrentPlayers(j)).Redshirt) Then
                                    For ActionNeeded = k To TeamList.Item(iPlayer.TeamID).NumPlayers - 1
                                        TeamList.Item(iPlayer.TeamID).SetDepthChart(TeamList.Item(iPlayer.TeamID).GetDepthChart(ActionNeeded + 1), ActionNeeded)
                                    Next ActionNeeded
                                    TeamList.Item(iPlayer.TeamID).SetDepthChart(TeamList.Item(iPlayer.TeamID).GetCurrentPlayers(j), TeamList.Item(iPlayer.TeamID).NumPlayers)
                                    ' Setting k to NumPlayers ends the slot scan, so each roster
                                    ' player is moved at most once per outer step.
                                    k = TeamList.Item(iPlayer.TeamID).NumPlayers
                                End If
                            Next k
                        Next j
                    Else
                        iPlayer.InjuryID = 0
                    End If
                End If
            End If
            iPlayer = Nothing
        Next i

        ' ActionNeeded is reused as a 1 to 5 die, giving a one-in-five chance per advance of an
        ' investigation when League.AllowIllegalRec is on.
        ActionNeeded = Int(Rnd() * 5) + 1
        If ActionNeeded = 1 And League.AllowIllegalRec Then
            RollInvestigation()
        End If

        ' Every suggestion ages by iDays and is applied on the call where TimeExpired equals its
        ' Length exactly.
        For i = 1 To SuggestionList.Count
            SuggestionList.Item(i).TimeExpired = SuggestionList.Item(i).TimeExpired + iDays
            If SuggestionList.Item(i).TimeExpired = SuggestionList.Item(i).Length Then
                ProcessSuggestions(i)
            End If
        Next i

        ' frmCoachOffice.SetupDay runs after the date moves but before the wrap below.
        League.GameDate = League.GameDate + iDays

        If League.CoachLoaded > 0 Then frmCoachOffice.SetupDay()

        ' The year wraps to day 1 whatever the overshoot. Example: day 364 plus 3 days gives 367,
        ' which becomes 1 rather than 2.
        If League.GameDate > 365 Then
            League.GameDate = 1
        End If

        ' The top bar is refreshed here only before day 198, after day 339, and on day 317.
        If League.GameDate < 198 Or League.GameDate > 339 Or League.GameDate = 317 Then ShowDate()

        ' Of the listed dates, the inner test removes 64, 99 and 155, so autosave runs only on
        ' days 127, 190, 215, 246, 277, 305 and 336, and only when League.AutoSave is set.
        If League.GameDate = 64 Or League.GameDate = 99 Or League.GameDate = 127 Or League.GameDate = 155 Or League.GameDate = 190 Or League.GameDate = 215 Or League.GameDate = 246 Or League.GameDate = 277 Or League.GameDate = 305 Or League.GameDate = 336 Then
            If Not (League.GameDate = 64 Or League.GameDate = 99 Or League.GameDate = 155) Then
                If League.AutoSave Then AutoSave()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Offseason board requests. In a multiplayer league the request is only passed to
    ''' CreateBoardBinary. Otherwise every team makes one request (facilities, budget or more time),
    ''' and the outcome is rolled from its record and prestige. A human head coach gets an approval
    ''' or denial email. Finally recruiting is reinitialised and the office screen refreshed.
    ''' </summary>
    Public Sub BoardActions(ByVal iRequest As Short)
        Dim i, j As Short
        Dim tString As String
        Dim RequestHolder As String
        Dim ChoiceHolder As Short
        Dim RefDB As Database
        Dim rs As Recordset
        Dim LetterSent As Boolean
        Dim NewBudget As Integer
        Dim TeamPrestige As Short
        Dim TestEngine As New CRecruiting
        Dim Temp As Short

        If League.IsMPLeague Then
            Call CreateBoardBinary(iRequest)
        Else

            ' The human's choice is kept in ChoiceHolder because iRequest is overwritten inside
            ' the loop for computer-run teams. RequestHolder wording is fixed from that choice
            ' before the loop.
            ChoiceHolder = iRequest

            If iRequest = 1 Then
                RequestHolder = "facility upgrades"
            ElseIf iRequest = 2 Then
                RequestHolder = "a budget increase"
            Else
                RequestHolder = "a little more time to meet the team's goals"
            End If

            For i = 1 To TeamList.Count
                LetterSent = False
                ' Teams that are not human-owned, every team when AutoOffseason is on, and teams
                ' whose head coach is not human pick at random: facilities 50%, budget 40%, more
                ' time 10%. All other teams use the human's choice.
                If Not TeamList.Item(i).HumanOwned Or League.AutoOffseason Or Not CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman Then
                    Temp = Int(Rnd() * 10) + 1
                    If Temp <= 5 Then
                        iRequest = 1
                    ElseIf Temp <= 9 Then
                        iRequest = 2
                    Else
                        iRequest = 3
                    End If
                Else
                    iRequest = ChoiceHolder
                End If

                ' Before any request is judged, every team has a 20% chance of losing one
                ' facilities level, but never below 1.
                Temp = Int(Rnd() * 100) + 1
                If Temp <= 20 And TeamList.Item(i).Facilities > 1 Then
                    TeamList.Item(i).Facilities = TeamList.Item(i).Facilities - 1
                End If

                If iRequest = 1 Then 'Facilities
                    ' Facilities requests need WinPct above 500 and facilities below 12. Lower
                    ' facilities get both a better chance and a bigger gain: at 3 or less, a (20 +
                    ' current + historical)% chance of +3. At 4 to 6 the chance is half of (10 +
                    ' sum) for +3. At 7 to 9 it is a quarter of (10 + sum) for +2. At 10 to 11 it
                    ' is a quarter of the sum for +1, so 12 is the highest level reachable.
                    If TeamList.Item(i).WinPct > 500 And TeamList.Item(i).Facilities < 12 Then
                        If TeamList.Item(i).Facilities <= 3 Then
                            j = Int(20 + TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige)
                            Temp = Int(Rnd() * 100) + 1
                            If Temp <= j Then
                                TeamList.Item(i).Facilities = TeamList.Item(i).Facilities + 3
                                LetterSent = True
                            End If
                        ElseIf TeamList.Item(i).Facilities <= 6 Then
                            ' Example: facilities 5 with current 10 and historical 50 give Int(70
                            ' / 2) = 35, a 35% chance of rising to 8.
                            j = Int((10 + TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige) / 2)
                            Temp = Int(Rnd() * 100) + 1
                            If Temp <= j Then
                                TeamList.Item(i).Facilities = TeamList.Item(i).Facilities + 3
                                LetterSent = True
                            End If
                        ElseIf TeamList.Item(i).Facilities <= 9 Then
                            j = Int((10 + TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige) / 4)
                            Temp = Int(Rnd() * 100) + 1
                            If Temp <= j Then
                                TeamList.Item(i).Facilities = TeamList.Item(i).Facilities + 2
                                LetterSent = True
                            End If
                        Else
                            j = Int((TeamList.Item(i).CurrentPrestige + TeamList.Item(i).HistoricalPrestige) / 4)
                            Temp = Int(Rnd() * 100) + 1
                            If Temp <= j Then
                                TeamList.Item(i).Facilities = TeamList.Item(i).Facilities + 1
                                LetterSent = True
                            End If
                        End If
                    End If
                ElseIf iRequest = 2 Then 'Budget
                    ' Budget requests are judged only when less than 10% of the original budget
                    ' remains and WinPct is above 500, and then succeed on a 35% roll.
                    If (TeamList.Item(i).CurrentBudget / TeamList.Item(i).OrigBudget) < 0.1 And TeamList.Item(i).WinPct > 500 Then
                        Temp = Int(Rnd() * 100) + 1
                        If Temp <= 35 Then
                            ' The new budget comes from historical prestige bands. Example: 20
                            ' gives (20 − 15) × 2250 + 155000 = 166250, 60 gives 10 × 5000 +
                            ' 231000 = 281000, and −3 gives (11 − 3) × 7500 + 50000 = 110000.
                            TeamPrestige = TeamList.Item(i).HistoricalPrestige
                            If TeamPrestige < 15 And TeamPrestige >= 0 Then
                                NewBudget = CInt(TeamPrestige * 2000 + 125000)
                            ElseIf TeamPrestige < 0 Then
                                NewBudget = CInt(((11 - (TeamPrestige * -1)) * 7500) + 50000)
                            ElseIf TeamPrestige < 50 Then
                                NewBudget = CInt(((TeamPrestige - 15) * 2250) + 155000)
                            ElseIf TeamPrestige < 70 Then
                                NewBudget = CInt(((TeamPrestige - 50) * 5000) + 231000)
                            Else
                                NewBudget = CInt(((TeamPrestige - 70) * 10000) + 400000)
                            End If

                            ' OrigBudget only grows. It takes the band figure when that is larger,
                            ' and otherwise rises 5% (truncated).
                            If NewBudget > TeamList.Item(i).OrigBudget Then
                                TeamList.Item(i).OrigBudget = CInt(NewBudget)
                                LetterSent = True
                            Else
                                TeamList.Item(i).OrigBudget = Int(TeamList.Item(i).OrigBudget * 1.05)
                                LetterSent = True
                            End If
                        End If
                    End If

                ElseIf iRequest = 3 Then 'Job Security
                    ' More-time requests apply only when the head coach's FireRating is 6 or less.
                    ' The chance is Int(WinPct / 100) in 10, so a WinPct of 700 succeeds 70% of
                    ' the time, and success raises FireRating by 1.
                    If CoachList.Item(TeamList.Item(i).GetCoachID(1)).FireRating <= 6 Then
                        j = Int(TeamList.Item(i).WinPct / 100)
                        Temp = Int(Rnd() * 10) + 1
                        If Temp <= j Then
                            CoachList.Item(TeamList.Item(i).GetCoachID(1)).FireRating = CoachList.Item(TeamList.Item(i).GetCoachID(1)).FireRating + 1
                            LetterSent = True
                        End If
                    End If

                End If

                ' Only human head coaches get mail, written to the Emails table of the coach's
                ' "<first> <last>.coa" file. The row is dated day 364 and its text names the
                ' request chosen before the loop.
                If CoachList.Item(TeamList.Item(i).GetCoachID(1)).IsHuman Then
                    tString = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(i).GetCoachID(1)).GetLastName & ".coa"
                    RefDB = DAODBEngine_definst.OpenDatabase(tString, True, False, ";pwd=YOUR_DB_PASSWORD")
                    rs = RefDB.OpenRecordset("Emails")
                    If LetterSent Then
                        rs.AddNew()
                        rs.Fields("From").Value = "Athletic Director"
                        rs.Fields("Subject").Value = "Request Approved"
                        rs.Fields("Message").Value = "Coach - the school's board of directors has approved your request for " & RequestHolder & ". Congratulations and good luck next season!"
                        rs.Fields("Day").Value = 364
                        rs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID
                        rs.Fields("ActionNeeded").Value = 0
                        rs.Fields("ActionTaken").Value = 0
                        rs.Fields("Read").Value = 0
                        rs.Fields("Player").Value = 0
                        rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(i).GetCoachID(1)).TeamID
                        rs.Fields("Type").Value = "requestapproved"
                        rs.Update(UpdateTypeEnum.dbUpdateRegular, False)
                    Else
                        rs.AddNew()
                        rs.Fields("From").Value = "Athletic Director"
                        rs.Fields("Subject").Value = "Request Denied"
                        rs.Fields("Message").Value = "Coach - the school's board of directors has denied your request for " & RequestHolder & "."
                        rs.Fields("Day").Value = 364
                        rs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID
                        rs.Fields("ActionNeeded").Value = 0
                        rs.Fields("ActionTaken").Value = 0
                        rs.Fields("Read").Value = 0
                        rs.Fields("Player").Value = 0
                        rs.Fields("TeamID").Value = CoachList.Item(TeamList.Item(i).GetCoachID(1)).TeamID
                        rs.Fields("Type").Value = "requestdenied"
                        rs.Update(UpdateTypeEnum.dbUpdateRegular, False)
                    End If
                    rs.Close()
                    RefDB.Close()
                    ' The email sound plays only when the mailed coach is the one currently
                    ' loaded.
                    If CoachList.Item(TeamList.Item(i).GetCoachID(1)).CoachID = League.CoachLoaded Then
                        Call PlayNonLoopSound(True, "\audio\interface\email.wav")
                    End If
                End If
            Next i

            ' Recruiting is reinitialised once, after every team's request has been settled.
            Call TestEngine.InitializeRecruiting(True)

            If League.CoachLoaded > 0 Then
                frmCoachOffice.DisplayCoach()
            Else
                frmCommishOffice.CheckEmail()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks one random team, totals its bribe points from the Bribes table in working.cbb and
    ''' rolls 1 to 100 against them. A roll at or below the total brings penalties and a "Busted"
    ''' news story. A roll just above a total of 10 or more brings only an announcement story.
    ''' </summary>
    Private Sub RollInvestigation()
        Dim CoachInvolved As Boolean
        Dim InvDB As Database
        Dim iPoints, iRoll, i As Short
        ' Team numbers run from 1 to League.NumTeams with equal chance.
        Dim iTeam As Short = Int(Rnd() * League.NumTeams) + 1
        iPoints = 0
        CoachInvolved = False
        Dim OtherCoach As Integer
        Dim rs As Recordset
        Dim PlayerNames As String = ""
        Dim Story As String

        InvDB = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath & "\saves\working.cbb")
        rs = InvDB.OpenRecordset("SELECT * FROM Bribes WHERE TeamID = " & iTeam)

        Do While Not rs.EOF
            ' Any bribe by the team's head coach (matched on UniqueCID) marks the coach as
            ' involved. A bribe by anyone else stores that CoachID in OtherCoach, and a later row
            ' overwrites an earlier one.
            If TeamList.Item(iTeam).GetCoachID(1) > 0 Then
                If rs.Fields("CoachID").Value = CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).UniqueCID Then
                    CoachInvolved = True
                Else
                    OtherCoach = rs.Fields("CoachID").Value
                End If
            Else
                OtherCoach = rs.Fields("CoachID").Value
            End If
            ' Every bribed player is listed in the story, including bribes too old to add points.
            PlayerNames = PlayerNames & rs.Fields("Player").Value & vbCrLf
            ' Only bribes from the last 8 seasons add points, and their value fades linearly with
            ' age as a factor of (8 − age) / 8, truncated. Base values for BribeID 1 to 6 are 2,
            ' 5, 10, 25, 50 and 80. Example: BribeID 4 two seasons ago adds Int(25 × 6 / 8) = 18,
            ' and a bribe 8 seasons old adds 0.
            If League.SeasonID - rs.Fields("SeasonID").Value <= 8 Then
                If rs.Fields("BribeID").Value = 1 Then
                    iPoints = iPoints + Int(2 * ((8 - (League.SeasonID - rs.Fields("SeasonID").Value)) / 8))
                ElseIf rs.Fields("BribeID").Value = 2 Then
                    iPoints = iPoints + Int(5 * ((8 - (League.SeasonID - rs.Fields("SeasonID").Value)) / 8))
                ElseIf rs.Fields("BribeID").Value = 3 Then
                    iPoints = iPoints + Int(10 * ((8 - (League.SeasonID - rs.Fields("SeasonID").Value)) / 8))
                ElseIf rs.Fields("BribeID").Value = 4 Then
                    iPoints = iPoints + Int(25 * ((8 - (League.SeasonID - rs.Fields("SeasonID").Value)) / 8))
                ElseIf rs.Fields("BribeID").Value = 5 Then
                    iPoints = iPoints + Int(50 * ((8 - (League.SeasonID - rs.Fields("SeasonID").Value)) / 8))
                ElseIf rs.Fields("BribeID").Value = 6 Then
                    iPoints = iPoints + Int(80 * ((8 - (League.SeasonID - rs.Fields("SeasonID").Value)) / 8))
                End If
            End If
            rs.MoveNext()
        Loop

        rs.Close()

        ' The point total acts as a percentage chance of being caught, and 100 or more points make
        ' it certain.
        iRoll = Int(Rnd() * 100) + 1

        If iRoll <= iPoints Then
            Story = "The investigation of the " & TeamList.Item(iTeam).GetSchoolName & " basketball program came to a shocking conclusion today as it was found that the following player(s) had received bribes in order to attend the school." & vbCrLf & vbCrLf & PlayerNames
            ' Up to 10 points cost one season without scholarships. Above that, scholarship years
            ' are Int(points / 20) + 2 and postseason-ban years are Int(points / 20) + 1, each
            ' capped at 4. Example: 25 points give 3 and 2, and 45 points give 4 and 3.
            If iPoints <= 10 Then
                TeamList.Item(iTeam).NoScholYearsLeft = 1
                Story &= vbCrLf & vbCrLf & "Since the findings were on a relatively minor scale the school has only been punished with a year's loss of scholarships to be served next season."
            Else
                TeamList.Item(iTeam).NoScholYearsLeft = Int(iPoints / 20) + 2
                TeamList.Item(iTeam).NoTournYearsLeft = Int(iPoints / 20) + 1
                If TeamList.Item(iTeam).NoScholYearsLeft > 4 Then TeamList.Item(iTeam).NoScholYearsLeft = 4
                If TeamList.Item(iTeam).NoTournYearsLeft > 4 Then TeamList.Item(iTeam).NoTournYearsLeft = 4
                Story = Story & vbCrLf & vbCrLf & "With the findings showing heavy infractions the school has been penalized " & TeamList.Item(iTeam).NoScholYearsLeft & " years without the ability to offer scholarships and will be serve a " & TeamList.Item(iTeam).NoTournYearsLeft & " year postseason ban as well."
            End If
            ' An involved head coach loses Int(points × 0.2) Integrity, floored at 0, and
            ' FireRating is set to −100.
            If CoachInvolved Then
                CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).Integrity = CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).Integrity - Int(iPoints * 0.2)
                If CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).Integrity < 0 Then
                    CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).Integrity = 0
                End If
                CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).FireRating = -100
                Story = Story & " The findings also concluded that current men's basketball coach " & CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).GetLastName & " is suspected of having direct knowledge of the infractions and will likely be removed as head basketball coach at the end of the season."
            Else
                Story = Story & " The findings concluded that current men's basketball coach " & CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).GetFirstName & " " & CoachList.Item(TeamList.Item(iTeam).GetCoachID(1)).GetLastName & " was not involved with any of the activity and will receive no reprimand from the school."
                ' Otherwise the first coach whose UniqueCID equals OtherCoach loses the same
                ' Integrity, with no floor. If that coach is a Level 1 coach with a team,
                ' FireRating also drops by 2 to 9 and the story names that coach.
                For i = 1 To CoachList.Count
                    If CoachList.Item(i).UniqueCID = OtherCoach Then
                        CoachList.Item(i).Integrity = CoachList.Item(i).Integrity - Int(iPoints * 0.2)
                        If CoachList.Item(i).TeamID > 0 And CoachList.Item(i).Level = 1 Then
                            CoachList.Item(i).FireRating = CoachList.Item(i).FireRating - (Int(Rnd() * 8) + 2)
                            Story = Story & " However, " & TeamList.Item(CoachList.Item(i).TeamID).GetSchoolName & " men's basketball coach " & CoachList.Item(i).GetFirstName & " " & CoachList.Item(i).GetLastName & " was mentioned as potentially having involvement with the illegal activity. There has been no mention of whether or not he will be disciplined by his current school."
                        End If
                        ' Setting i to CoachList.Count stops the search after the first matching
                        ' coach.
                        i = CoachList.Count
                    End If
                Next i
            End If
            ' Both outcomes write the same MediaNews fields and differ only in title and story
            ' text.
            rs = InvDB.OpenRecordset("MediaNews")
            rs.AddNew()
            rs.Fields("Day").Value = League.GameDate
            rs.Fields("StoryType").Value = 6
            rs.Fields("Title").Value = "Busted: " & TeamList.Item(iTeam).GetSchoolName & " caught in scandal!"
            rs.Fields("Story").Value = Story
            rs.Fields("RefID").Value = 0
            rs.Fields("Conf").Value = TeamList.Item(iTeam).ConferenceID
            rs.Fields("Conf2").Value = 0
            rs.Fields("StoryValue").Value = 1000
            rs.Update(UpdateTypeEnum.dbUpdateRegular, False)
            rs.Close()
        ElseIf (iRoll - iPoints) <= 10 And iPoints >= 10 Then
            Story = "The " & League.GetLeagueName & " announced today that they would be opening up an investigation into the recruiting activities of the " & TeamList.Item(iTeam).GetSchoolName & " men's basketball program. Allegations of illegal recruitment have surfaced in recent weeks although both the school's administration and coaching staff deny the claims as baseless."
            rs = InvDB.OpenRecordset("MediaNews")
            rs.AddNew()
            rs.Fields("Day").Value = League.GameDate
            rs.Fields("StoryType").Value = 6
            rs.Fields("Title").Value = TeamList.Item(iTeam).GetSchoolName & " comes under investigation"
            rs.Fields("Story").Value = Story
            rs.Fields("RefID").Value = 0
            rs.Fields("Conf").Value = TeamList.Item(iTeam).ConferenceID
            rs.Fields("Conf2").Value = 0
            rs.Fields("StoryValue").Value = 1000
            rs.Update(UpdateTypeEnum.dbUpdateRegular, False)
            rs.Close()
        End If

        InvDB.Close()
    End Sub

    ''' <summary>
    ''' Raises AttitudeT for a team's new players (Experience 1 or InjuryID 56) according to links
    ''' with each teammate. The bonuses add up over all teammates, and players who do not qualify
    ''' are left unchanged.
    ''' </summary>
    Public Sub InitialAttitude(ByVal iTeam As Short)
        Dim i, j As Short

        For i = 1 To TeamList.Item(iTeam).NumPlayers
            For j = 1 To TeamList.Item(iTeam).NumPlayers
                Dim tPlayer As clsPlayer = PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(i))
                ' Each ordered pair is checked once, skipping a player paired with himself, so one
                ' player's bonus does not change the teammate's.
                If Not (i = j) And (tPlayer.Experience = 1 Or tPlayer.InjuryID = 56) Then
                    ' Only the first matching link counts for each teammate: same high school +5,
                    ' same hometown and state +4, Destiny gap of 100 or more +3, gap of 50 or more
                    ' +2, same state +1. Example: two players from the same state with Destiny 20
                    ' and 90 differ by 70, so the player gets +2 and not the state's +1.
                    If tPlayer.GetHighSchool = PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(j)).GetHighSchool Then
                        tPlayer.AttitudeT = tPlayer.AttitudeT + 5
                    ElseIf tPlayer.GetHomeTown = PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(j)).GetHomeTown And tPlayer.GetHomeState = PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(j)).GetHomeState Then
                        tPlayer.AttitudeT = tPlayer.AttitudeT + 4
                    ElseIf Math.Abs(tPlayer.Destiny - PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(j)).Destiny) >= 100 Then
                        tPlayer.AttitudeT = tPlayer.AttitudeT + 3
                    ElseIf Math.Abs(tPlayer.Destiny - PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(j)).Destiny) >= 50 Then
                        tPlayer.AttitudeT = tPlayer.AttitudeT + 2
                    ElseIf tPlayer.GetHomeState = PlayerList.Item(TeamList.Item(iTeam).GetCurrentPlayers(j)).GetHomeState Then
                        tPlayer.AttitudeT = tPlayer.AttitudeT + 1
                    End If
                End If
                tPlayer = Nothing
            Next j
        Next i
    End Sub

    ''' <summary>
    ''' Applies a finished coaching suggestion to its player. IDs 11 to 49 move points between two
    ''' preference ratings, 51 to 53 raise GPA, and 61 to 64 change Personality, Destiny or
    ''' AttitudeC. Each effect takes hold only when a 1 to 100 roll is at or below the player's
    ''' WorkEthic.
    ''' </summary>
    Private Sub ProcessSuggestions(ByVal SugKey As Short)
        Dim PlayerID As Short
        Dim RatingChange As Short
        Dim WorkEthicDX As Short
        Dim tPlayer As clsPlayer
        PlayerID = CShort(SuggestionList.Item(SugKey).Player)
        tPlayer = PlayerList.Item(PlayerID)

        ' The tens digit chooses the rating being raised (1 PrefPerim, 2 PrefJumper, 3 PrefPost, 4
        ' PrefDrive). The units digit chooses the rating being lowered, using the same numbering.
        If SuggestionList.Item(SugKey).SuggestionID > 10 And SuggestionList.Item(SugKey).SuggestionID < 50 Then
            If Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 1 Then
                RatingChange = tPlayer.PrefPerim - SuggestionList.Item(SugKey).OldRating
            ElseIf Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 2 Then
                RatingChange = tPlayer.PrefJumper - SuggestionList.Item(SugKey).OldRating
            ElseIf Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 3 Then
                RatingChange = tPlayer.PrefPost - SuggestionList.Item(SugKey).OldRating
            ElseIf Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 4 Then
                RatingChange = tPlayer.PrefDrive - SuggestionList.Item(SugKey).OldRating
            End If
            ' The change is how far the raised rating has moved since OldRating, scaled by Length
            ' / 28 and truncated. Example: OldRating 50, current 60 and Length 14 give Int(14 / 28
            ' × 10) = 5.
            RatingChange = CShort(Int(SuggestionList.Item(SugKey).Length / 28 * RatingChange))
            If RatingChange > 0 Then
                ' A positive change is capped at OldRating2, so the lowered rating, OldRating2 −
                ' change, cannot fall below zero.
                If SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 1 Then
                    If RatingChange > SuggestionList.Item(SugKey).OldRating2 Then RatingChange = SuggestionList.Item(SugKey).OldRating2
                ElseIf SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 2 Then
                    If RatingChange > SuggestionList.Item(SugKey).OldRating2 Then RatingChange = SuggestionList.Item(SugKey).OldRating2
                ElseIf SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 3 Then
                    If RatingChange > SuggestionList.Item(SugKey).OldRating2 Then RatingChange = SuggestionList.Item(SugKey).OldRating2
                ElseIf SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 4 Then
                    If RatingChange > SuggestionList.Item(SugKey).OldRating2 Then RatingChange = SuggestionList.Item(SugKey).OldRating2
                End If
            End If
            ' On a successful roll the raised rating becomes OldRating + change and the lowered
            ' rating becomes OldRating2 − change. Example: suggestion 12 with OldRating 50,
            ' OldRating2 30 and change 5 sets PrefPerim to 55 and PrefJumper to 25.
            WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
            If WorkEthicDX <= tPlayer.WorkEthic Then
                If Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 1 Then
                    tPlayer.PrefPerim = SuggestionList.Item(SugKey).OldRating + RatingChange
                ElseIf Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 2 Then
                    tPlayer.PrefJumper = SuggestionList.Item(SugKey).OldRating + RatingChange
                ElseIf Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 3 Then
                    tPlayer.PrefPost = SuggestionList.Item(SugKey).OldRating + RatingChange
                ElseIf Int(SuggestionList.Item(SugKey).SuggestionID / 10) = 4 Then
                    tPlayer.PrefDrive = SuggestionList.Item(SugKey).OldRating + RatingChange
                End If
                If SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 1 Then
                    tPlayer.PrefPerim = SuggestionList.Item(SugKey).OldRating2 - RatingChange
                ElseIf SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 2 Then
                    tPlayer.PrefJumper = SuggestionList.Item(SugKey).OldRating2 - RatingChange
                ElseIf SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 3 Then
                    tPlayer.PrefPost = SuggestionList.Item(SugKey).OldRating2 - RatingChange
                ElseIf SuggestionList.Item(SugKey).SuggestionID - (Int(SuggestionList.Item(SugKey).SuggestionID / 10)) * 10 = 4 Then
                    tPlayer.PrefDrive = SuggestionList.Item(SugKey).OldRating2 - RatingChange
                End If
            End If
        ElseIf SuggestionList.Item(SugKey).SuggestionID < 60 Then
            ' GPA gains 0.1, 0.2 or 0.3 per 7 days of Length for IDs 51, 52 and 53. Example: ID 52
            ' over 14 days adds 0.4, and the cap below keeps GPA at 4.0 or less.
            If SuggestionList.Item(SugKey).SuggestionID = 51 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.GPA = tPlayer.GPA + SuggestionList.Item(SugKey).Length / 7 * 0.1
                End If
            ElseIf SuggestionList.Item(SugKey).SuggestionID = 52 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.GPA = tPlayer.GPA + SuggestionList.Item(SugKey).Length / 7 * 0.2
                End If
            ElseIf SuggestionList.Item(SugKey).SuggestionID = 53 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.GPA = tPlayer.GPA + SuggestionList.Item(SugKey).Length / 7 * 0.3
                End If
            End If
            If tPlayer.GPA > 4.0# Then tPlayer.GPA = 4.0#
        ElseIf SuggestionList.Item(SugKey).SuggestionID < 100 Then
            ' ID 61 adds 1 to 4 Personality, 62 sets a new Destiny from 1 to 100, 63 adds 5 to 14
            ' Personality and 5 AttitudeC, and 64 adds 10 to 19 Personality and 10 AttitudeC.
            If SuggestionList.Item(SugKey).SuggestionID = 61 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.Personality = CShort(tPlayer.Personality + Int(Rnd() * 4) + 1)
                End If
            ElseIf SuggestionList.Item(SugKey).SuggestionID = 62 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.Destiny = CShort(Int(Rnd() * 100) + 1)
                End If
            ElseIf SuggestionList.Item(SugKey).SuggestionID = 63 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.Personality = CShort(tPlayer.Personality + Int(Rnd() * 10) + 5)
                    tPlayer.AttitudeC = tPlayer.AttitudeC + 5.0#
                End If
            ElseIf SuggestionList.Item(SugKey).SuggestionID = 64 Then
                WorkEthicDX = CShort(Int(Rnd() * 100) + 1)
                If WorkEthicDX <= tPlayer.WorkEthic Then
                    tPlayer.Personality = CShort(tPlayer.Personality + Int(Rnd() * 10) + 10)
                    tPlayer.AttitudeC = tPlayer.AttitudeC + 10.0#
                End If
            End If
            ' These caps run whether or not the roll succeeded, so Personality and AttitudeC both
            ' end at 100 or below.
            If tPlayer.Personality > 100 Then tPlayer.Personality = 100
            If tPlayer.AttitudeC > 100.0# Then tPlayer.AttitudeC = 100.0#
        End If
        tPlayer = Nothing
    End Sub

    ''' <summary>
    ''' Returns one of ten practice-incident sentences naming two players, chosen with equal chance.
    ''' Types 1 and 2 describe one player acting against the other, and type 3 a clash between the
    ''' two. Any other type returns an empty string. No As clause is given, so the return type is
    ''' Object.
    ''' </summary>
    Public Function GetIncident(ByVal iType As Short, ByVal iPID1 As Short, ByVal iPID2 As Short)
        Dim iNum As Short
        Dim i As Short
        Dim j As Short
        iNum = CShort(Int(Rnd() * 10) + 1)
        GetIncident = ""
        ' Type 1 names iPID1 as the player who acts and type 2 swaps the two, so the same wording
        ' serves either direction.
        If iType <= 2 Then
            If iType = 1 Then
                'iPID1 did incident to iPID2
                i = iPID1
                j = iPID2
            Else
                i = iPID2
                j = iPID1
            End If
            If iNum = 1 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " was doing alot of jersey grabbing in a scrimmage to annoy " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName
            ElseIf iNum = 2 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " gave an unnecessary hard foul to " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName
            ElseIf iNum = 3 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " was trash talking to " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName
            ElseIf iNum = 4 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " made some kind of rude comment about " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & "'s girlfriend"
            ElseIf iNum = 5 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " shoved " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " after a play"
            ElseIf iNum = 6 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " screamed at " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " for messing up a play"
            ElseIf iNum = 7 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " embarassed " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " in front of the whole team"
            ElseIf iNum = 8 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " kept taking cheap shots at " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " during scrimmage when he thought nobody was watching"
            ElseIf iNum = 9 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " refused to pass the ball to " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " because of an argument"
            ElseIf iNum = 10 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " threatened to fight " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName
            End If
        ElseIf iType = 3 Then
            ' iType is reused as a 1 to 100 roll to choose who is named first. It is passed ByVal,
            ' so the caller's value is unchanged.
            iType = CShort(Int(Rnd() * 100) + 1)
            If iType <= 50 Then
                'iPID1 did incident to iPID2
                i = iPID1
                j = iPID2
            Else
                i = iPID2
                j = iPID1
            End If
            If iNum = 1 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " and " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " were late to practice"
            ElseIf iNum = 2 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " took a hard foul from " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " and got up and shoved him back"
            ElseIf iNum = 3 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " and " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " spent most of practice trash talking with each other"
            ElseIf iNum = 4 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " and " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " had an argument over who's girlfriend was uglier"
            ElseIf iNum = 5 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " shoved " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " after a play and went to retaliate but the team broke it up"
            ElseIf iNum = 6 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " screamed at " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " for messing up a play and he told him what he could do with himself"
            ElseIf iNum = 7 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " made some joke about " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " and he didn't think it was funny and they argued about it"
            ElseIf iNum = 8 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " and " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " kept taking cheap shots at each other during a scrimmage"
            ElseIf iNum = 9 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " and " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " slacked off at practice because they were too busy messing around with each other"
            ElseIf iNum = 10 Then
                GetIncident = PlayerList.Item(i).GetFirstName & " " & PlayerList.Item(i).GetLastName & " and " & PlayerList.Item(j).GetFirstName & " " & PlayerList.Item(j).GetLastName & " spent all practice trying to one up each other"
            End If
        End If
    End Function

End Module
