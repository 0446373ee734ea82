Partial Public Class CEndSeason

    ''' <summary>
    ''' Closes the season's statistics: the season is archived to SeasonStats, LastSeason and
    ''' TourneyStats, every rostered player's career totals are checked against the career books,
    ''' and the season totals against the season books.
    ''' </summary>
    Private Sub UpdatePlayerStats()
        Dim i As Short

        ArchiveSeason()

        ' CAAA1 sums the SeasonStats rows that ArchiveSeason has just written, so it runs after
        ' it. A player without a team (TeamID 0) is skipped inside CAAA1.
        For i = 1 To PlayerList.Count
            CAAA1(i, PlayerList.Item(i).TeamID)
        Next i

        MaxTeamSeasonStats()
    End Sub

    ''' <summary>
    ''' Adds each team's season record to its all-time wins and losses and empties the team stat
    ''' totals. The season's wins, losses and conference record stay until ClearAllStats, because
    ''' the conference check still reads them.
    ''' </summary>
    Private Sub ZeroTeamStatsFinal()
        Dim i As Short
        Dim cTeamStat As clsTeamStat

        For i = 1 To TeamList.Count
            TeamList.Item(i).TeamWins = TeamList.Item(i).TeamWins + TeamList.Item(i).Wins
            TeamList.Item(i).TeamLosses = TeamList.Item(i).TeamLosses + TeamList.Item(i).Losses
        Next i

        TeamStatsList = New clsTeamStatsList
        For i = 1 To TeamList.Count
            cTeamStat = New clsTeamStat
            cTeamStat.TeamID = TeamList.Item(i).TeamID
            TeamStatsList.Add(cTeamStat)
        Next i
    End Sub

    ''' <summary>
    ''' Moves every player on a year. The rookie file for the pro draft is written first, while the
    ''' declaring players are still listed with their teams. Declaring players (seniors and early
    ''' entrants) and fifth-year players leave their teams and free their scholarships. The others
    ''' age a year and go up a class, except a redshirt, whose year does not count. Each roster is
    ''' then packed again from slot 1, and the recruits signed this season join their teams as
    ''' scholarship players (a high-school senior as a freshman, a junior-college recruit in his
    ''' next year), before UpdateTeams ranks the incoming classes and CreateNewCollege replaces the
    ''' recruit list.
    ''' </summary>
    Private Sub UpdatePlayers()
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim iTeam As Short
        Dim cPlayer As clsPlayer

        ExportRookieData()

        For i = 1 To PlayerList.Count
            With PlayerList.Item(i)
                If .TeamID > 0 Then
                    If .Declaring Or .Experience >= 5 Then
                        iTeam = .TeamID
                        If .Scholarship Then
                            TeamList.Item(iTeam).ScholarshipsAvail = TeamList.Item(iTeam).ScholarshipsAvail + 1
                        End If
                        .TeamID = 0
                        .Declaring = False
                    Else
                        .Age = .Age + 1
                        If .Redshirt Then
                            .Redshirt = False
                        Else
                            .Experience = .Experience + 1
                        End If
                    End If
                End If
            End With
        Next i

        For j = 1 To TeamList.Count
            With TeamList.Item(j)
                k = 0
                For i = 1 To .NumPlayers
                    If .GetCurrentPlayers(i) > 0 Then
                        If PlayerList.Item(.GetCurrentPlayers(i)).TeamID = .TeamID Then
                            k = k + 1
                            .SetCurrentPlayers(.GetCurrentPlayers(i), k)
                        End If
                    End If
                Next i
                For i = k + 1 To .NumPlayers
                    .SetCurrentPlayers(0, i)
                Next i
                .NumPlayers = k
                .NumRedshirt = 0
            End With
        Next j

        For i = 1 To RecruitList.Count
            With RecruitList.Item(i)
                If .Signed And .CommittedTeam > 0 Then
                    cPlayer = New clsPlayer
                    cPlayer.PlayerID = PlayerList.Count + 1
                    cPlayer.UniquePID = League.TotalPIDs + 1
                    cPlayer.TeamID = .CommittedTeam
                    cPlayer.Scholarship = True
                    cPlayer.Experience = .Year + 1
                    cPlayer.Age = .Age + 1
                    cPlayer.Destiny = Int(Rnd() * 200) + 1
                    cPlayer.SetFirstName(.GetFirstName)
                    cPlayer.SetLastName(.GetLastName)
                    cPlayer.SetPhoto(.GetBasePhoto)
                    cPlayer.SetDisplayHeight(.GetDisplayHeight)
                    cPlayer.SetHighSchool(.GetHighSchool)
                    cPlayer.SetHomeTown(.GetHomeTown)
                    cPlayer.SetHomeState(.GetHomeState)
                    cPlayer.Position = .Position
                    cPlayer.Height = .Height
                    cPlayer.Weight = .Weight
                    cPlayer.SAT = .SAT
                    cPlayer.GPA = .GPA
                    cPlayer.Personality = .Personality
                    cPlayer.Consistency = .Consistency
                    cPlayer.Durability = .Durability
                    cPlayer.WorkEthic = .WorkEthic
                    cPlayer.Popularity = .Popularity
                    cPlayer.Endurance = .Endurance
                    cPlayer.PrefDunk = .PrefDunk
                    cPlayer.PrefPost = .PrefPost
                    cPlayer.PrefDrive = .PrefDrive
                    cPlayer.PrefJumper = .PrefJumper
                    cPlayer.PrefPerim = .PrefPerim
                    cPlayer.Credits = .Credits
                    cPlayer.CreditsPot = .CreditsPot
                    For j = 1 To 2
                        cPlayer.SetFGD(.GetFGD(j), j)
                        cPlayer.SetFGI(.GetFGI(j), j)
                        cPlayer.SetFGJ(.GetFGJ(j), j)
                        cPlayer.SetFT(.GetFT(j), j)
                        cPlayer.SetFG3(.GetFG3(j), j)
                        cPlayer.SetScoring(.GetScoring(j), j)
                        cPlayer.SetPassing(.GetPassing(j), j)
                        cPlayer.SetHandling(.GetHandling(j), j)
                        cPlayer.SetOReb(.GetOReb(j), j)
                        cPlayer.SetDReb(.GetDReb(j), j)
                        cPlayer.SetBlock(.GetBlock(j), j)
                        cPlayer.SetSteal(.GetSteal(j), j)
                        cPlayer.SetDefender(.GetDefender(j), j)
                        cPlayer.SetDiscipline(.GetDiscipline(j), j)
                        cPlayer.SetDrawFoul(.GetDrawFoul(j), j)
                        cPlayer.SetBballIQ(.GetBballIQ(j), j)
                        cPlayer.SetAthletic(.GetAthletic(j), j)
                    Next j
                    For j = 1 To 10
                        cPlayer.SetOffenseAware(.GetOffenseAware(j), j)
                        cPlayer.SetDefenseAware(.GetDefenseAware(j), j)
                    Next j
                    PlayerList.Add(cPlayer)
                    League.TotalPIDs = League.TotalPIDs + 1
                    TeamList.Item(.CommittedTeam).NumPlayers = TeamList.Item(.CommittedTeam).NumPlayers + 1
                    TeamList.Item(.CommittedTeam).SetCurrentPlayers(cPlayer.PlayerID, TeamList.Item(.CommittedTeam).NumPlayers)
                    cPlayer.JerseyNum = MakeJerseyNumber(.CommittedTeam, .Position)
                End If
            End With
        Next i

        iIncrements += 1
        frmPopup.MoveBar()
    End Sub

    ''' <summary>
    ''' Team prestige (rosters, conference prestige, scouting ratings, class ranks), then each
    ''' player's grades for the coming year.
    ''' </summary>
    Private Sub UpdateTeams()
        CalculatePrestige()
        CalculateAcademics()
    End Sub

    ''' <summary>
    ''' Starts the new season's statistics: every player gets empty season and tournament stat
    ''' rows and an empty game log, his season highs and honours are reset, and every team's season
    ''' record goes back to 0-0.
    ''' </summary>
    Private Sub ClearAllStats()
        Dim i As Short
        Dim j As Short
        Dim cStat As clsStat

        CurrentStatsList = New clsStatsList
        Tourn1StatsList = New clsStatsList
        Tourn2StatsList = New clsStatsList
        Tourn3StatsList = New clsStatsList

        For i = 1 To PlayerList.Count
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            CurrentStatsList.Add(cStat)
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            Tourn1StatsList.Add(cStat)
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            Tourn2StatsList.Add(cStat)
            cStat = New clsStat
            cStat.PlayerID = PlayerList.Item(i).PlayerID
            Tourn3StatsList.Add(cStat)
            With PlayerList.Item(i)
                .clsGameStatsList = Nothing
                .HighPoints = 0
                .HighRebounds = 0
                .HighAssists = 0
                .HighBlocks = 0
                .HighSteals = 0
                .PlayerOfGame = 0
                .PlayerOfWeek = 0
                .PlayerOfMonth = 0
                .RookieOfMonth = 0
                .DoubleDoubles = 0
                .TripleDoubles = 0
                .WeekScore = 0
                .WeekG = 0
                .MonthScore = 0
                .MonthG = 0
            End With
        Next i

        For i = 1 To TeamList.Count
            With TeamList.Item(i)
                .Wins = 0
                .Losses = 0
                .WinPct = 0
                .ConfWins = 0
                .ConfLosses = 0
                .HomeWins = 0
                .HomeLosses = 0
                .AwayWins = 0
                .AwayLosses = 0
                For j = 1 To TeamList.Count
                    .SetvsTeamW(0, j)
                    .SetvsTeamL(0, j)
                Next j
            End With
        Next i

        iIncrements += 1
        frmPopup.MoveBar()
    End Sub

    ''' <summary>
    ''' Readies every team for the new season's recruiting: the recruiting and transfer lists,
    ''' bought reports and camp plans are emptied, the phone time is refilled, and the budget is
    ''' set again from the original budget less the three assistants' salaries.
    ''' </summary>
    Private Sub CleanupAndFinal()
        Dim i As Short
        Dim j As Short

        For i = 1 To TeamList.Count
            With TeamList.Item(i)
                For j = 1 To 50
                    .SetCallList(0, j)
                    .SetWatchList(0, j)
                    .SetCoachCalled(0, j)
                Next j
                For j = 1 To 10
                    .SetGameTapes(0, j)
                    .SetTransferContact(0, j)
                Next j
                For j = 1 To 3
                    .SetScoutLive(0, j)
                    .SetHosting(0, j)
                Next j
                For j = 1 To 4
                    .SetVisiting(0, j)
                    .SetVisitPitch(0, j)
                Next j
                For j = 1 To 12
                    .SetRecReport(False, j)
                Next j
                For j = 1 To 8
                    .SetCampVisit(False, j)
                Next j
                .QuestionsLeft = 20

                .CurrentBudget = .OrigBudget
                For j = 2 To 4
                    If .GetCoachID(j) > 0 Then
                        .CurrentBudget = .CurrentBudget - CoachList.Item(.GetCoachID(j)).ContractPerYear
                    End If
                Next j
            End With
        Next i

        iIncrements += 1
        frmPopup.MoveBar()
    End Sub

End Class
