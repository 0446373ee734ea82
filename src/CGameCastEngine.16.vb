Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class CGameCastEngine


    Private Sub EndGame()
        '
        ' Here we actually handle updating various team and player stat lists.

        Dim GameFinished As Boolean
        Dim beststat As Short
        Dim ohap As Short
        Dim ohpp As Short
        Dim ohrp As Short
        Dim by As Short
        Dim iAdjustIndex As Short
        Dim yy() As Short
        Dim [in] As Short
        Dim LoopIndex As Short
        Dim BoxIndex As Short
        Dim season As Short
        Dim ntn As Short
        Dim bestplay As Short
        Dim pog As Short
        Dim bestscore As Short
        Dim aw As Short
        Dim vhap As Short
        Dim vhpp As Short
        Dim vhrp As Short

        Dim CurrentGameStat As clsGameStat


        ReDim yy(2)
        by = HomeID
        [in] = VisitorID


        If GameState.EndGameCalled = True Then
            Exit Sub
        End If
        '
        'post scores to scoreboard
        '
        If GameType > 0 Then

            frmDaySchedule.DisplayDaysGames()

            frmDaySchedule.labAwayScore.Text = CStr(GameState.ScoreAway)
            frmDaySchedule.labHomeScore.Text = CStr(GameState.ScoreHome)

            If GameState.ScoreHome > GameState.ScoreAway Then
                frmDaySchedule.labHomeScore.ForeColor = System.Drawing.Color.Yellow
                frmDaySchedule.labHomeTeam.ForeColor = System.Drawing.Color.Yellow
            Else
                frmDaySchedule.labAwayScore.ForeColor = System.Drawing.Color.Yellow
                frmDaySchedule.labAwayTeam.ForeColor = System.Drawing.Color.Yellow
            End If

            PSDoevents() '  DoEvents

        End If


        GameState.IsDeadball = True

        '
        'update player stats with numbers for sim
        '
        For iAdjustIndex = 0 To 1
            For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                For BoxIndex = 1 To 5
                    If PlayerStats(iAdjustIndex, LoopIndex).PlayerID = BoxPlayers(iAdjustIndex, BoxIndex).PlayerID Then
                        PlayerStats(iAdjustIndex, LoopIndex) = BoxPlayers(iAdjustIndex, BoxIndex)
                        AltStats(iAdjustIndex, LoopIndex) = BoxPlayers2(iAdjustIndex, BoxIndex)
                    End If
                Next BoxIndex

            Next LoopIndex
        Next iAdjustIndex

        'get player of the game
        '
        For iAdjustIndex = 0 To 1
            bestscore = 0
            For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                bestplay = 0
                bestplay = AltStats(iAdjustIndex, LoopIndex).Points * 2 + AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs + AltStats(iAdjustIndex, LoopIndex).Assists + AltStats(iAdjustIndex, LoopIndex).Steals * 2 + AltStats(iAdjustIndex, LoopIndex).Blocks * 2
                If bestplay > bestscore Then
                    pog = LoopIndex
                    bestscore = bestplay
                End If
            Next LoopIndex
            yy(iAdjustIndex) = pog
        Next iAdjustIndex

        If GameState.ScoreHome > GameState.ScoreAway Then
            yy(2) = 0
        Else
            yy(2) = 1
        End If


        If GameState.Half <= 2 Then
            GameState.HomeScore(GameState.Half * 5) = GameState.ScoreHome
            GameState.VisitorScore(GameState.Half * 5) = GameState.ScoreAway
        ElseIf GameState.Half <= 7 Then
            GameState.HomeScore(GameState.Half - 2 + 10) = GameState.ScoreHome
            GameState.VisitorScore(GameState.Half - 2 + 10) = GameState.ScoreAway
        Else
            GameState.HomeScore(15) = GameState.ScoreHome
            GameState.VisitorScore(15) = GameState.ScoreAway
        End If

        If GameType > 0 Then

            'update player highs and idiot checks
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers

                    If AltStats(iAdjustIndex, LoopIndex).Points > PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighPoints Then PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighPoints = AltStats(iAdjustIndex, LoopIndex).Points
                    If AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs > PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighRebounds Then PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighRebounds = CShort(AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs)
                    If AltStats(iAdjustIndex, LoopIndex).Assists > PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighAssists Then PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighAssists = AltStats(iAdjustIndex, LoopIndex).Assists
                    If AltStats(iAdjustIndex, LoopIndex).Steals > PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighSteals Then PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighSteals = AltStats(iAdjustIndex, LoopIndex).Steals
                    If AltStats(iAdjustIndex, LoopIndex).Blocks > PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighBlocks Then PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).HighBlocks = AltStats(iAdjustIndex, LoopIndex).Blocks
                Next LoopIndex
            Next iAdjustIndex


            beststat = 0
            For iAdjustIndex = 1 To Team_Renamed(0).NumPlayers
                If AltStats(0, iAdjustIndex).Points > beststat Then
                    beststat = AltStats(0, iAdjustIndex).Points
                    ohpp = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To Team_Renamed(0).NumPlayers
                If AltStats(0, iAdjustIndex).Assists > beststat Then
                    beststat = AltStats(0, iAdjustIndex).Assists
                    ohap = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To Team_Renamed(0).NumPlayers
                If AltStats(0, iAdjustIndex).ORebs + AltStats(0, iAdjustIndex).DRebs > beststat Then
                    beststat = AltStats(0, iAdjustIndex).ORebs + AltStats(0, iAdjustIndex).DRebs
                    ohrp = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To Team_Renamed(1).NumPlayers
                If AltStats(1, iAdjustIndex).Points > beststat Then
                    beststat = AltStats(1, iAdjustIndex).Points
                    vhpp = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To Team_Renamed(1).NumPlayers
                If AltStats(1, iAdjustIndex).Assists > beststat Then
                    beststat = AltStats(1, iAdjustIndex).Assists
                    vhap = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To Team_Renamed(1).NumPlayers
                If AltStats(1, iAdjustIndex).ORebs + AltStats(1, iAdjustIndex).DRebs > beststat Then
                    beststat = AltStats(1, iAdjustIndex).ORebs + AltStats(1, iAdjustIndex).DRebs
                    vhrp = iAdjustIndex
                End If
            Next iAdjustIndex


            For iAdjustIndex = 1 To ScheduleList(League.GameDate - 196).Count
                If ScheduleList(League.GameDate - 196).Item(iAdjustIndex).Home = Team_Renamed(0).TeamID And ScheduleList(League.GameDate - 196).Item(iAdjustIndex).Visitor = Team_Renamed(1).TeamID Then
                    If Tournament Then ntn = ScheduleList(League.GameDate - 196).Item(iAdjustIndex).TournamentNumber
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeScore = GameState.ScoreHome
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorScore = GameState.ScoreAway
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeRank = Team_Renamed(0).Rank
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorRank = Team_Renamed(1).Rank

                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).POTG = PlayerStats(yy(2), yy(yy(2))).PlayerID

                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighPointsPlayer = PlayerStats(1, vhpp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighPoints = AltStats(1, vhpp).Points
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighReboundsPlayer = PlayerStats(1, vhrp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighRebounds = CShort(AltStats(1, vhrp).ORebs + AltStats(1, vhrp).DRebs)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighAssistsPlayer = PlayerStats(1, vhap).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighAssists = AltStats(1, vhap).Assists

                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighPointsPlayer = PlayerStats(0, ohpp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighPoints = AltStats(0, ohpp).Points
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighReboundsPlayer = PlayerStats(0, ohrp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighRebounds = CShort(AltStats(0, ohrp).ORebs + AltStats(0, ohrp).DRebs)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighAssistsPlayer = PlayerStats(0, ohap).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighAssists = AltStats(0, ohap).Assists
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorH1 = GameState.VisitorScore(5)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorH2 = GameState.VisitorScore(10)
                    If GameState.VisitorScore(11) <> 0 Then
                        For LoopIndex = 11 To 15
                            If GameState.VisitorScore(LoopIndex) = 0 Then
                                ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorOT = GameState.VisitorScore(LoopIndex - 1)
                                Exit For
                            End If
                        Next LoopIndex
                    End If
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeH1 = GameState.HomeScore(5)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeH2 = GameState.HomeScore(10)
                    If GameState.HomeScore(11) <> 0 Then
                        For LoopIndex = 11 To 15
                            If GameState.HomeScore(LoopIndex) = 0 Then
                                ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeOT = GameState.HomeScore(LoopIndex - 1)
                                Exit For
                            End If
                        Next LoopIndex
                    End If

                    For LoopIndex = 1 To 9
                        ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetHomeInc(GameState.HomeScore(LoopIndex), LoopIndex)
                        ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetVisitorInc(GameState.VisitorScore(LoopIndex), LoopIndex)
                    Next LoopIndex
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetHomeInc(GameState.ScoreHome, 10)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetVisitorInc(GameState.ScoreAway, 10)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).LeadChanges = GameState.LeadChanges
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).Ties = GameState.Ties
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomePointsInPaint = Team_Renamed(0).PointsInPaint
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeSecondChancePoints = Team_Renamed(0).SecondChancePoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeFastBreakPoints = Team_Renamed(0).FastBreakPoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeBiggestLead = Team_Renamed(0).BiggestLead
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorPointsInPaint = Team_Renamed(1).PointsInPaint
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorSecondChancePoints = Team_Renamed(1).SecondChancePoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorFastBreakPoints = Team_Renamed(1).FastBreakPoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorBiggestLead = Team_Renamed(1).BiggestLead
                    iAdjustIndex = ScheduleList(League.GameDate - 196).Count
                End If
            Next iAdjustIndex

            '
            'save day's stats to GameStats and player GameStatsLists
            '

            CurrentGameStat = New clsGameStat
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                    CurrentGameStat = New clsGameStat
                    CurrentGameStat.PlayerID = PlayerStats(iAdjustIndex, LoopIndex).PlayerID
                    CurrentGameStat.GameDate = CShort(League.GameDate - 196)
                    CurrentGameStat.SetGameID(GamePlayedID)
                    CurrentGameStat.SetTeam(Team_Renamed(iAdjustIndex).SchoolName)
                    CurrentGameStat.TeamID = Team_Renamed(iAdjustIndex).TeamID
                    If iAdjustIndex = 0 Then
                        CurrentGameStat.SetOpponent(Team_Renamed(1).SchoolName)
                        CurrentGameStat.OpponentID = Team_Renamed(1).TeamID
                    Else
                        CurrentGameStat.SetOpponent(Team_Renamed(0).SchoolName)
                        CurrentGameStat.OpponentID = Team_Renamed(0).TeamID
                    End If
                    CurrentGameStat.HomeID = Team_Renamed(0).TeamID
                    CurrentGameStat.VisitorID = Team_Renamed(1).TeamID
                    If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                        CurrentGameStat.Minutes = CShort(Int(AltStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                    ElseIf AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                        CurrentGameStat.Minutes = 1
                    Else
                        CurrentGameStat.Minutes = 0
                    End If
                    CurrentGameStat.FGA = AltStats(iAdjustIndex, LoopIndex).FGA
                    CurrentGameStat.FGM = AltStats(iAdjustIndex, LoopIndex).FGM
                    CurrentGameStat.FTA = AltStats(iAdjustIndex, LoopIndex).FTA
                    CurrentGameStat.FTM = AltStats(iAdjustIndex, LoopIndex).FTM
                    CurrentGameStat.FG3PA = AltStats(iAdjustIndex, LoopIndex).FGA3
                    CurrentGameStat.FG3PM = AltStats(iAdjustIndex, LoopIndex).FGM3
                    CurrentGameStat.Points = AltStats(iAdjustIndex, LoopIndex).Points
                    CurrentGameStat.ORebs = AltStats(iAdjustIndex, LoopIndex).ORebs
                    CurrentGameStat.DRebs = AltStats(iAdjustIndex, LoopIndex).DRebs
                    CurrentGameStat.Assists = AltStats(iAdjustIndex, LoopIndex).Assists
                    CurrentGameStat.Steals = AltStats(iAdjustIndex, LoopIndex).Steals
                    CurrentGameStat.Blocks = AltStats(iAdjustIndex, LoopIndex).Blocks
                    CurrentGameStat.Turnovers = AltStats(iAdjustIndex, LoopIndex).Turnovers
                    CurrentGameStat.Fouls = AltStats(iAdjustIndex, LoopIndex).Fouls
                    CurrentGameStat.Position = PlayerStats(iAdjustIndex, LoopIndex).Position
                    If AltStats(iAdjustIndex, LoopIndex).GamesStarted = 1 Then CurrentGameStat.Starter = True
                    If PlayerStats(iAdjustIndex, LoopIndex).Experience = 0 Then CurrentGameStat.Rookie = True
                    CurrentGameStat.StartingPosition = AltStats(iAdjustIndex, LoopIndex).StartingPosition
                    PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).clsGameStatsList.Add(CurrentGameStat)
                Next LoopIndex
            Next iAdjustIndex


            '
            'now do injuries and fatigue gain
            '
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                    GameFinished = False
                    If PlayerStats(iAdjustIndex, LoopIndex).Rating_Endurance = 0 And PlayerStats(iAdjustIndex, LoopIndex).InjuryID < 51 Then
                        FatigueGain(iAdjustIndex, LoopIndex)
                    ElseIf PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TimeInjured = 0 Then
                        GameFinished = PostGameInjury(iAdjustIndex, LoopIndex)
                        If GameFinished = True Then PostGameInjuryHealed(iAdjustIndex, LoopIndex)
                    End If
                Next LoopIndex
            Next iAdjustIndex


            '
            'sort out wins and losses for main game
            '
            PlayerGenerateTeamComposite()

            If GameState.ScoreHome > GameState.ScoreAway Then
                CoachList.Item(TeamList.Item(Team_Renamed(0).TeamID).GetCoachID(1)).CoachWins = CShort(CoachList.Item(TeamList.Item(Team_Renamed(0).TeamID).GetCoachID(1)).CoachWins + 1)
                CoachList.Item(TeamList.Item(Team_Renamed(1).TeamID).GetCoachID(1)).CoachLosses = CShort(CoachList.Item(TeamList.Item(Team_Renamed(1).TeamID).GetCoachID(1)).CoachLosses + 1)
            Else
                CoachList.Item(TeamList.Item(Team_Renamed(1).TeamID).GetCoachID(1)).CoachWins = CShort(CoachList.Item(TeamList.Item(Team_Renamed(1).TeamID).GetCoachID(1)).CoachWins + 1)
                CoachList.Item(TeamList.Item(Team_Renamed(0).TeamID).GetCoachID(1)).CoachLosses = CShort(CoachList.Item(TeamList.Item(Team_Renamed(0).TeamID).GetCoachID(1)).CoachLosses + 1)
            End If

            GetPlayerStatsReady()

        End If

        '
        'player of the game
        '
        If GameType = 1 Or GameType = 4 Then
            PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            FindMinGames()
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                    With CurrentStatsList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(AltStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).WeekG = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).WeekG + 1)
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).MonthG = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).MonthG + 1)
                        End If
                        .G = .G + AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + AltStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + AltStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + AltStats(iAdjustIndex, LoopIndex).FGM
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + AltStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + AltStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + AltStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + AltStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + AltStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + AltStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + AltStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + AltStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + AltStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + AltStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + AltStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + AltStats(iAdjustIndex, LoopIndex).Fouls
                        If .G > 0 Then
                            .MPG = .Minutes / .G
                            .PPG = .Points / .G
                            .APG = .Assists / .G
                            .ORPG = .ORebs / .G
                            .dRPG = .DRebs / .G
                            .RPG = (.ORebs + .DRebs) / .G
                            .SPG = .Steals / .G
                            .BPG = .Blocks / .G
                            .TOPG = .Turnovers / .G
                        End If


                        If AltStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If AltStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + AltStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + AltStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + AltStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + AltStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + AltStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + AltStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + AltStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + AltStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + AltStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + AltStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + AltStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + AltStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + AltStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + AltStats(iAdjustIndex, LoopIndex).Techs

                        'score points for fantasy
                        PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).WeekScore += AltStats(iAdjustIndex, LoopIndex).Points * 2 + AltStats(iAdjustIndex, LoopIndex).Assists + AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs + AltStats(iAdjustIndex, LoopIndex).Steals * 2 + AltStats(iAdjustIndex, LoopIndex).Blocks * 2
                        PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).MonthScore += AltStats(iAdjustIndex, LoopIndex).Points * 2 + AltStats(iAdjustIndex, LoopIndex).Assists + AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs + AltStats(iAdjustIndex, LoopIndex).Steals * 2 + AltStats(iAdjustIndex, LoopIndex).Blocks * 2


                    End With
                Next LoopIndex

            Next iAdjustIndex

            If GameState.ScoreHome > GameState.ScoreAway Then
                TeamList.Item(Team_Renamed(0).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(0).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(1).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(1).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(0).TeamID).HomeWins = CShort(TeamList.Item(Team_Renamed(0).TeamID).HomeWins + 1)
                TeamList.Item(Team_Renamed(1).TeamID).AwayLosses = CShort(TeamList.Item(Team_Renamed(1).TeamID).AwayLosses + 1)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamW(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamL(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
            Else
                TeamList.Item(Team_Renamed(1).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(1).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(0).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(0).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(1).TeamID).AwayWins = CShort(TeamList.Item(Team_Renamed(1).TeamID).AwayWins + 1)
                TeamList.Item(Team_Renamed(0).TeamID).HomeLosses = CShort(TeamList.Item(Team_Renamed(0).TeamID).HomeLosses + 1)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamW(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamL(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
            End If
            TeamList.Item(Team_Renamed(0).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(0).TeamID).Wins / (TeamList.Item(Team_Renamed(0).TeamID).Wins + TeamList.Item(Team_Renamed(0).TeamID).Losses)) * 1000)
            TeamList.Item(Team_Renamed(1).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(1).TeamID).Wins / (TeamList.Item(Team_Renamed(1).TeamID).Wins + TeamList.Item(Team_Renamed(1).TeamID).Losses)) * 1000)

            If TeamList.Item(Team_Renamed(0).TeamID).ConferenceID = TeamList.Item(Team_Renamed(1).TeamID).ConferenceID And (League.GameDate > 239 And League.GameDate < 305) And ConferenceList.Item(TeamList.Item(Team_Renamed(0).TeamID).ConferenceID).GetConfAbbrev() <> "Ind" Then
                If GameState.ScoreHome > GameState.ScoreAway Then
                    TeamList.Item(Team_Renamed(0).TeamID).ConfWins = CShort(TeamList.Item(Team_Renamed(0).TeamID).ConfWins + 1)
                    TeamList.Item(Team_Renamed(1).TeamID).ConfLosses = CShort(TeamList.Item(Team_Renamed(1).TeamID).ConfLosses + 1)
                Else
                    TeamList.Item(Team_Renamed(1).TeamID).ConfWins = CShort(TeamList.Item(Team_Renamed(1).TeamID).ConfWins + 1)
                    TeamList.Item(Team_Renamed(0).TeamID).ConfLosses = CShort(TeamList.Item(Team_Renamed(0).TeamID).ConfLosses + 1)
                End If
            End If

            If Tournament Then
                If ntn = 1 And League.GameDate = 203 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 1, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 1, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 2 And League.GameDate = 204 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 2, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 2, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 3 And League.GameDate = 204 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 3, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 3, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 4 And League.GameDate = 207 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 4, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 4, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 5 And League.GameDate = 211 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 5, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 5, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 6 And League.GameDate = 225 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 6, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 6, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 7 And League.GameDate = 232 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 7, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 7, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                ElseIf ntn = 8 And League.GameDate = 239 Then
                    If GameState.ScoreHome > GameState.ScoreAway Then
                        AddToPlayoffResultsList(by, [in], 8, GameState.ScoreHome, GameState.ScoreAway)
                    Else
                        AddToPlayoffResultsList([in], by, 8, GameState.ScoreAway, GameState.ScoreHome)
                    End If
                End If
            End If

        '
        'Fill Tourn1 game info
        '
        ElseIf GameType = 2 Or GameType = 5 Then

            PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                    With Tourn1StatsList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(AltStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                        End If
                        .G = .G + AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + AltStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + AltStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + AltStats(iAdjustIndex, LoopIndex).FGM
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + AltStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + AltStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + AltStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + AltStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + AltStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + AltStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + AltStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + AltStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + AltStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + AltStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + AltStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + AltStats(iAdjustIndex, LoopIndex).Fouls
                        If .G > 0 Then
                            .MPG = .Minutes / .G
                            .PPG = .Points / .G
                            .APG = .Assists / .G
                            .ORPG = .ORebs / .G
                            .dRPG = .DRebs / .G
                            .RPG = (.ORebs + .DRebs) / .G
                            .SPG = .Steals / .G
                            .BPG = .Blocks / .G
                            .TOPG = .Turnovers / .G
                        End If


                        If AltStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If AltStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + AltStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + AltStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + AltStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + AltStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + AltStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + AltStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + AltStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + AltStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + AltStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + AltStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + AltStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + AltStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + AltStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + AltStats(iAdjustIndex, LoopIndex).Techs
                    End With
                Next LoopIndex

            Next iAdjustIndex
            If GameState.ScoreHome > GameState.ScoreAway Then
                TeamList.Item(Team_Renamed(0).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(0).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(1).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(1).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamW(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamL(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
            Else
                TeamList.Item(Team_Renamed(1).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(1).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(0).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(0).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamW(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamL(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
            End If
            TeamList.Item(Team_Renamed(0).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(0).TeamID).Wins / (TeamList.Item(Team_Renamed(0).TeamID).Wins + TeamList.Item(Team_Renamed(0).TeamID).Losses)) * 1000)
            TeamList.Item(Team_Renamed(1).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(1).TeamID).Wins / (TeamList.Item(Team_Renamed(1).TeamID).Wins + TeamList.Item(Team_Renamed(1).TeamID).Losses)) * 1000)


            If (League.GameDate = 338) Then
                If GameState.ScoreHome > GameState.ScoreAway Then
                    TeamList.Item(by).TeamChampionships = CShort(TeamList.Item(by).TeamChampionships + 1)
                    CoachList.Item(TeamList.Item(by).GetCoachID(1)).Championships = CShort(CoachList.Item(TeamList.Item(by).GetCoachID(1)).Championships + 1)
                    AddToPlayoffResultsList(by, [in], 10, GameState.ScoreHome, GameState.ScoreAway)
                Else
                    TeamList.Item([in]).TeamChampionships = CShort(TeamList.Item([in]).TeamChampionships + 1)
                    CoachList.Item(TeamList.Item([in]).GetCoachID(1)).Championships = CShort(CoachList.Item(TeamList.Item([in]).GetCoachID(1)).Championships + 1)
                    AddToPlayoffResultsList([in], by, 10, GameState.ScoreAway, GameState.ScoreHome)
                End If
            End If

        '
        'Fill Tourn2 game info
        '
        ElseIf GameType = 31 Or GameType = 61 Then

            PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                    With Tourn2StatsList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(AltStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                        End If
                        .G = .G + AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + AltStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + AltStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + AltStats(iAdjustIndex, LoopIndex).FGM
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + AltStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + AltStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + AltStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + AltStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + AltStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + AltStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + AltStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + AltStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + AltStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + AltStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + AltStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + AltStats(iAdjustIndex, LoopIndex).Fouls
                        If .G > 0 Then
                            .MPG = .Minutes / .G
                            .PPG = .Points / .G
                            .APG = .Assists / .G
                            .ORPG = .ORebs / .G
                            .dRPG = .DRebs / .G
                            .RPG = (.ORebs + .DRebs) / .G
                            .SPG = .Steals / .G
                            .BPG = .Blocks / .G
                            .TOPG = .Turnovers / .G
                        End If


                        If AltStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If AltStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + AltStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + AltStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + AltStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + AltStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + AltStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + AltStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + AltStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + AltStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + AltStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + AltStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + AltStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + AltStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + AltStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + AltStats(iAdjustIndex, LoopIndex).Techs
                    End With
                Next LoopIndex

            Next iAdjustIndex
            If GameState.ScoreHome > GameState.ScoreAway Then
                TeamList.Item(Team_Renamed(0).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(0).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(1).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(1).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamW(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamL(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
            Else
                TeamList.Item(Team_Renamed(1).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(1).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(0).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(0).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamW(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamL(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
            End If
            TeamList.Item(Team_Renamed(0).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(0).TeamID).Wins / (TeamList.Item(Team_Renamed(0).TeamID).Wins + TeamList.Item(Team_Renamed(0).TeamID).Losses)) * 1000)
            TeamList.Item(Team_Renamed(1).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(1).TeamID).Wins / (TeamList.Item(Team_Renamed(1).TeamID).Wins + TeamList.Item(Team_Renamed(1).TeamID).Losses)) * 1000)

            If (League.GameDate = 334) Then
                If GameState.ScoreHome > GameState.ScoreAway Then
                    TeamList.Item(by).TeamSecondTournChamps = CShort(TeamList.Item(by).TeamSecondTournChamps + 1)
                    CoachList.Item(TeamList.Item(by).GetCoachID(1)).SecondTournChamps = CShort(CoachList.Item(TeamList.Item(by).GetCoachID(1)).SecondTournChamps + 1)
                    AddToPlayoffResultsList(by, [in], 91, GameState.ScoreHome, GameState.ScoreAway)
                Else
                    TeamList.Item([in]).TeamSecondTournChamps = CShort(TeamList.Item([in]).TeamSecondTournChamps + 1)
                    CoachList.Item(TeamList.Item([in]).GetCoachID(1)).SecondTournChamps = CShort(CoachList.Item(TeamList.Item([in]).GetCoachID(1)).SecondTournChamps + 1)
                    AddToPlayoffResultsList([in], by, 91, GameState.ScoreAway, GameState.ScoreHome)
                End If
            End If

        '
        'Fill Tourn3 game info
        '
        ElseIf GameType = 32 Or GameType = 62 Then

            PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(PlayerStats(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To Team_Renamed(iAdjustIndex).NumPlayers
                    With Tourn3StatsList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If AltStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(AltStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                        End If
                        .G = .G + AltStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + AltStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + AltStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + AltStats(iAdjustIndex, LoopIndex).FGM
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + AltStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + AltStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + AltStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + AltStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + AltStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + AltStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + AltStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + AltStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + AltStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + AltStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + AltStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + AltStats(iAdjustIndex, LoopIndex).Fouls
                        If .G > 0 Then
                            .MPG = .Minutes / .G
                            .PPG = .Points / .G
                            .APG = .Assists / .G
                            .ORPG = .ORebs / .G
                            .dRPG = .DRebs / .G
                            .RPG = (.ORebs + .DRebs) / .G
                            .SPG = .Steals / .G
                            .BPG = .Blocks / .G
                            .TOPG = .Turnovers / .G
                        End If


                        If AltStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If AltStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).ORebs + AltStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If AltStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(PlayerStats(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + AltStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + AltStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + AltStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + AltStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + AltStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + AltStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + AltStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + AltStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + AltStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + AltStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + AltStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + AltStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + AltStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + AltStats(iAdjustIndex, LoopIndex).Techs
                    End With
                Next LoopIndex

            Next iAdjustIndex
            If GameState.ScoreHome > GameState.ScoreAway Then
                TeamList.Item(Team_Renamed(0).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(0).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(1).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(1).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamW(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamL(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
            Else
                TeamList.Item(Team_Renamed(1).TeamID).Wins = CShort(TeamList.Item(Team_Renamed(1).TeamID).Wins + 1)
                TeamList.Item(Team_Renamed(0).TeamID).Losses = CShort(TeamList.Item(Team_Renamed(0).TeamID).Losses + 1)
                TeamList.Item(Team_Renamed(1).TeamID).SetvsTeamW(CShort(TeamList.Item(Team_Renamed(1).TeamID).GetvsTeamW(Team_Renamed(0).TeamID) + 1), Team_Renamed(0).TeamID)
                TeamList.Item(Team_Renamed(0).TeamID).SetvsTeamL(CShort(TeamList.Item(Team_Renamed(0).TeamID).GetvsTeamL(Team_Renamed(1).TeamID) + 1), Team_Renamed(1).TeamID)
            End If
            TeamList.Item(Team_Renamed(0).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(0).TeamID).Wins / (TeamList.Item(Team_Renamed(0).TeamID).Wins + TeamList.Item(Team_Renamed(0).TeamID).Losses)) * 1000)
            TeamList.Item(Team_Renamed(1).TeamID).WinPct = CShort((TeamList.Item(Team_Renamed(1).TeamID).Wins / (TeamList.Item(Team_Renamed(1).TeamID).Wins + TeamList.Item(Team_Renamed(1).TeamID).Losses)) * 1000)

            If (League.GameDate = 333) Then
                If GameState.ScoreHome > GameState.ScoreAway Then
                    TeamList.Item(by).TeamThirdTournChamps = CShort(TeamList.Item(by).TeamThirdTournChamps + 1)
                    CoachList.Item(TeamList.Item(by).GetCoachID(1)).ThirdTournChamps = CShort(CoachList.Item(TeamList.Item(by).GetCoachID(1)).ThirdTournChamps + 1)
                    AddToPlayoffResultsList(by, [in], 92, GameState.ScoreHome, GameState.ScoreAway)
                Else
                    TeamList.Item([in]).TeamThirdTournChamps = CShort(TeamList.Item([in]).TeamThirdTournChamps + 1)
                    CoachList.Item(TeamList.Item([in]).GetCoachID(1)).ThirdTournChamps = CShort(CoachList.Item(TeamList.Item([in]).GetCoachID(1)).ThirdTournChamps + 1)
                    AddToPlayoffResultsList([in], by, 92, GameState.ScoreAway, GameState.ScoreHome)
                End If
            End If
        End If


        GameState.EndGameCalled = True

        If GameType > 0 Then
            MakeGameStory(League.GameDate, GamePlayedID)
        End If
        g_iProgress = 1
    End Sub


End Class
