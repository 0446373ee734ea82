Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class CGameCastEngine


    ''' <summary>
    ''' Closes out a finished game in a fixed order. It copies the final court values into the
    ''' roster, picks each side's top-rated player and the winning side, and stores the final score
    ''' in a period slot. For counted games (GameType above 0) it also writes the day's schedule
    ''' entry, per-player game records, injuries, fatigue, coach records and game records. It then
    ''' adds the game to the season or tournament totals that GameType selects. When GameType is 0
    ''' or less, only the roster sync, the player-of-the-game pick, the score-slot write and the two
    ''' closing assignments run.
    ''' </summary>
    Private Sub EndGame()
        '
        ' Here we actually handle updating various team and player stat lists.

        Dim GameFinished As Boolean
        ' Holds the running maximum for each of the six leader scans below. It is set back to 0
        ' before every scan, so one scan's best value never carries into the next.
        Dim beststat As Short
        ' Like ohpp and ohrp, this holds a roster index on side 0, the home side of the arrays.
        ' The three are filled by the assists, points and rebounds scans and later read to fill
        ' the schedule entry's home leader fields.
        Dim ohap As Short
        Dim ohpp As Short
        Dim ohrp As Short
        ' by takes HomeID and [in] takes VisitorID here. Every tournament and title call then
        ' passes the winner first and the loser second.
        Dim by As Short
        ' Does several jobs in this method. It is the side index (0 home, 1 visitor) in most
        ' loops, the roster index in the six leader scans, and the position within the day's
        ' schedule list in the lookup loop.
        Dim iAdjustIndex As Short
        ' Slots 0 and 1 hold each side's best-rated roster index and slot 2 holds the winning
        ' side. The pair is always read together as rosterPlayers(yy(2), yy(yy(2))), which gives
        ' the winning side's top player.
        Dim yy() As Short
        Dim [in] As Short
        Dim LoopIndex As Short
        Dim BoxIndex As Short
        Dim season As Short
        ' Receives the schedule entry's TournamentNumber only when Tournament is set and a
        ' matching entry is found. Otherwise it keeps its default of 0, and none of the
        ' tournament-result branches near the end can match.
        Dim ntn As Short
        Dim bestplay As Short
        ' Roster index of the best rating found so far in the player-of-the-game scan.
        Dim pog As Short
        Dim bestscore As Short
        ' Counts how many of five categories reached 10 in this game for the current player. It is
        ' reset to 0 for every player before counting.
        Dim aw As Short
        ' Together with vhpp and vhrp, holds a roster index on side 1, the visitor side. The three
        ' are filled by the visitor assists, points and rebounds scans.
        Dim vhap As Short
        Dim vhpp As Short
        Dim vhrp As Short

        ' Built anew for each player in the game-record loop and appended to that player's list.
        Dim CurrentGameStat As clsGameStat


        ' Sizes yy to slots 0 through 2.
        ReDim yy(2)
        by = HomeID
        [in] = VisitorID


        ' Re-entry guard. EndGameCalled is set to True at the end of this method, so a second call
        ' for the same game returns here. Without this check, every total, win and loss below
        ' would be added again.
        If GameClock.EndGameCalled = True Then
            Exit Sub
        End If
        '
        'post scores to scoreboard
        '
        If GameType > 0 Then

            ' Scoreboard refresh on the day-schedule form, done only for counted games. The final
            ' scores are written as text after the day's games are redisplayed.
            frmDaySchedule.DisplayDaysGames()

            frmDaySchedule.labAwayScore.Text = CStr(GameClock.ScoreAway)
            frmDaySchedule.labHomeScore.Text = CStr(GameClock.ScoreHome)

            ' A tie falls to the Else branch and highlights the away side. The same
            ' home-only-if-strictly-greater rule recurs in this method for the winning side, coach
            ' records, team records and titles.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                frmDaySchedule.labHomeScore.ForeColor = System.Drawing.Color.Yellow
                frmDaySchedule.labHomeTeam.ForeColor = System.Drawing.Color.Yellow
            Else
                frmDaySchedule.labAwayScore.ForeColor = System.Drawing.Color.Yellow
                frmDaySchedule.labAwayTeam.ForeColor = System.Drawing.Color.Yellow
            End If

            ' Yields to the UI so the scoreboard can repaint before the long stat updates that
            ' follow.
            PSDoevents() '  DoEvents

        End If


        GameClock.IsDeadball = True

        '
        'update player stats with numbers for sim
        '
        For iAdjustIndex = 0 To 1
            ' For each roster player, scans the five court slots on the same side by PlayerID. A
            ' match assigns the court entry and its stats into the roster slot. Every later step
            ' reads only rosterPlayers and rosterPlayerStats, so this is how the values of the
            ' players on the floor at the end reach the summaries.
            For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                For BoxIndex = 1 To 5
                    If rosterPlayers(iAdjustIndex, LoopIndex).PlayerID = courtPlayers(iAdjustIndex, BoxIndex).PlayerID Then
                        rosterPlayers(iAdjustIndex, LoopIndex) = courtPlayers(iAdjustIndex, BoxIndex)
                        rosterPlayerStats(iAdjustIndex, LoopIndex) = courtPlayerStats(iAdjustIndex, BoxIndex)
                    End If
                Next BoxIndex

            Next LoopIndex
        Next iAdjustIndex

        'get player of the game
        '
        For iAdjustIndex = 0 To 1
            ' Reset per side, so each team's pick is made independently. Note that pog itself is
            ' not reset between sides.
            bestscore = 0
            For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                bestplay = 0
                ' Rating = 2 × points + offensive rebounds + defensive rebounds + assists + 2 ×
                ' steals + 2 × blocks. Example: 20 points, 5 offensive, 3 defensive, 4 assists, 2
                ' steals, 1 block gives 40+5+3+4+4+2 = 58. The strict > keeps the earlier roster
                ' index on a tie. The same formula feeds the fantasy WeekScore and MonthScore
                ' later.
                bestplay = rosterPlayerStats(iAdjustIndex, LoopIndex).Points * 2 + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals * 2 + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks * 2
                If bestplay > bestscore Then
                    pog = LoopIndex
                    bestscore = bestplay
                End If
            Next LoopIndex
            ' Stores this side's best roster index in yy(0) for home or yy(1) for visitor.
            yy(iAdjustIndex) = pog
        Next iAdjustIndex

        ' Winning side is 0 only when home strictly outscored away, so a tie counts as a visitor
        ' win. Example: home wins 70–65 and home's best is roster index 7. Then yy(2)=0 and
        ' yy(yy(2))=yy(0)=7, so rosterPlayers(0, 7) is the player of the game.
        If GameClock.ScoreHome > GameClock.ScoreAway Then
            yy(2) = 0
        Else
            yy(2) = 1
        End If


        ' Writes the final cumulative score into a period slot chosen by Half. Half 1 goes to slot
        ' 5 and Half 2 to slot 10. Halves 3 to 7 go to slot Half+8, e.g. Half 3 to slot 11 and
        ' Half 7 to slot 15. Anything later also goes to slot 15. Slots 5, 10 and 11–15 are read
        ' back below as the first-half, second-half and overtime totals.
        If GameClock.Half <= 2 Then
            GameClock.HomeScore(GameClock.Half * 5) = GameClock.ScoreHome
            GameClock.VisitorScore(GameClock.Half * 5) = GameClock.ScoreAway
        ElseIf GameClock.Half <= 7 Then
            GameClock.HomeScore(GameClock.Half - 2 + 10) = GameClock.ScoreHome
            GameClock.VisitorScore(GameClock.Half - 2 + 10) = GameClock.ScoreAway
        Else
            GameClock.HomeScore(15) = GameClock.ScoreHome
            GameClock.VisitorScore(15) = GameClock.ScoreAway
        End If

        ' Everything from here through CheckGameRecordsGT runs only for counted games.
        If GameType > 0 Then

            'update player highs and idiot checks
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers

                    ' Raises the player's stored single-game highs in PlayerList, keyed by
                    ' PlayerID, when this game beats them. Values are only ever raised here.
                    ' Rebounds compare the sum of offensive and defensive rebounds, converted to
                    ' Short on store.
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).Points > PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighPoints Then PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighPoints = rosterPlayerStats(iAdjustIndex, LoopIndex).Points
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs > PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighRebounds Then PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighRebounds = CShort(rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs)
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).Assists > PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighAssists Then PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighAssists = rosterPlayerStats(iAdjustIndex, LoopIndex).Assists
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).Steals > PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighSteals Then PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighSteals = rosterPlayerStats(iAdjustIndex, LoopIndex).Steals
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks > PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighBlocks Then PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).HighBlocks = rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks
                Next LoopIndex
            Next iAdjustIndex


            ' Six leader scans follow: points, assists and total rebounds for side 0, then the
            ' same three for side 1. Each uses a strict >, so the first roster index wins ties.
            ' Starting from 0 means a side with no value above zero leaves the leader index at its
            ' default of 0.
            beststat = 0
            For iAdjustIndex = 1 To teams(0).NumPlayers
                If rosterPlayerStats(0, iAdjustIndex).Points > beststat Then
                    beststat = rosterPlayerStats(0, iAdjustIndex).Points
                    ohpp = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To teams(0).NumPlayers
                If rosterPlayerStats(0, iAdjustIndex).Assists > beststat Then
                    beststat = rosterPlayerStats(0, iAdjustIndex).Assists
                    ohap = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To teams(0).NumPlayers
                If rosterPlayerStats(0, iAdjustIndex).ORebs + rosterPlayerStats(0, iAdjustIndex).DRebs > beststat Then
                    beststat = rosterPlayerStats(0, iAdjustIndex).ORebs + rosterPlayerStats(0, iAdjustIndex).DRebs
                    ohrp = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            ' Visitor-side scans mirror the home ones, reading row 1 of rosterPlayerStats and
            ' bounded by teams(1).NumPlayers.
            For iAdjustIndex = 1 To teams(1).NumPlayers
                If rosterPlayerStats(1, iAdjustIndex).Points > beststat Then
                    beststat = rosterPlayerStats(1, iAdjustIndex).Points
                    vhpp = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To teams(1).NumPlayers
                If rosterPlayerStats(1, iAdjustIndex).Assists > beststat Then
                    beststat = rosterPlayerStats(1, iAdjustIndex).Assists
                    vhap = iAdjustIndex
                End If
            Next iAdjustIndex
            beststat = 0
            For iAdjustIndex = 1 To teams(1).NumPlayers
                If rosterPlayerStats(1, iAdjustIndex).ORebs + rosterPlayerStats(1, iAdjustIndex).DRebs > beststat Then
                    beststat = rosterPlayerStats(1, iAdjustIndex).ORebs + rosterPlayerStats(1, iAdjustIndex).DRebs
                    vhrp = iAdjustIndex
                End If
            Next iAdjustIndex


            ' Finds today's schedule entry, stored at position GameDate − 196 (the same offset
            ' stored as the game record's GameDate). A match requires home = teams(0) and visitor
            ' = teams(1), so an entry with the sides swapped is not updated.
            For iAdjustIndex = 1 To ScheduleList(League.GameDate - 196).Count
                If ScheduleList(League.GameDate - 196).Item(iAdjustIndex).Home = teams(0).TeamID And ScheduleList(League.GameDate - 196).Item(iAdjustIndex).Visitor = teams(1).TeamID Then
                    ' The tournament number is captured only when Tournament is set; it drives the
                    ' TournamentResult calls after the team records.
                    If Tournament Then ntn = ScheduleList(League.GameDate - 196).Item(iAdjustIndex).TournamentNumber
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeScore = GameClock.ScoreHome
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorScore = GameClock.ScoreAway
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeRank = teams(0).Rank
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorRank = teams(1).Rank

                    ' Records the winning side's top-rated player as player of the game, using the
                    ' yy lookup built above.
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).POTG = rosterPlayers(yy(2), yy(yy(2))).PlayerID

                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighPointsPlayer = rosterPlayers(1, vhpp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighPoints = rosterPlayerStats(1, vhpp).Points
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighReboundsPlayer = rosterPlayers(1, vhrp).PlayerID
                    ' Rebounds are the sum of offensive and defensive rebounds, narrowed to Short
                    ' for the entry.
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighRebounds = CShort(rosterPlayerStats(1, vhrp).ORebs + rosterPlayerStats(1, vhrp).DRebs)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighAssistsPlayer = rosterPlayers(1, vhap).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorHighAssists = rosterPlayerStats(1, vhap).Assists

                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighPointsPlayer = rosterPlayers(0, ohpp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighPoints = rosterPlayerStats(0, ohpp).Points
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighReboundsPlayer = rosterPlayers(0, ohrp).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighRebounds = CShort(rosterPlayerStats(0, ohrp).ORebs + rosterPlayerStats(0, ohrp).DRebs)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighAssistsPlayer = rosterPlayers(0, ohap).PlayerID
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeHighAssists = rosterPlayerStats(0, ohap).Assists
                    ' Half scores come from slots 5 and 10 of the period arrays. These are
                    ' cumulative values as stored there, not points scored within the half.
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorH1 = GameClock.VisitorScore(5)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorH2 = GameClock.VisitorScore(10)
                    ' When slot 11 is nonzero (at least one overtime stored), this scans slots
                    ' 11–15 for the first zero and takes the slot before it as the overtime total.
                    ' Example: slots 11=70, 12=78, 13=0 gives VisitorOT = 78. If all five slots
                    ' are nonzero, nothing is written, and the scan depends on unused slots
                    ' holding 0.
                    If GameClock.VisitorScore(11) <> 0 Then
                        For LoopIndex = 11 To 15
                            If GameClock.VisitorScore(LoopIndex) = 0 Then
                                ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorOT = GameClock.VisitorScore(LoopIndex - 1)
                                Exit For
                            End If
                        Next LoopIndex
                    End If
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeH1 = GameClock.HomeScore(5)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeH2 = GameClock.HomeScore(10)
                    ' Same overtime scan applied to the home period array.
                    If GameClock.HomeScore(11) <> 0 Then
                        For LoopIndex = 11 To 15
                            If GameClock.HomeScore(LoopIndex) = 0 Then
                                ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeOT = GameClock.HomeScore(LoopIndex - 1)
                                Exit For
                            End If
                        Next LoopIndex
                    End If

                    ' Copies period slots 1 to 9 into the entry through SetHomeInc and
                    ' SetVisitorInc, whose second argument is the slot number. Slot 10 then
                    ' receives the final game score rather than the array's slot 10.
                    For LoopIndex = 1 To 9
                        ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetHomeInc(GameClock.HomeScore(LoopIndex), LoopIndex)
                        ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetVisitorInc(GameClock.VisitorScore(LoopIndex), LoopIndex)
                    Next LoopIndex
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetHomeInc(GameClock.ScoreHome, 10)
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).SetVisitorInc(GameClock.ScoreAway, 10)
                    ' Game-flow totals: lead changes and ties from the clock, then paint,
                    ' second-chance and fast-break points and the biggest lead for each side.
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).LeadChanges = GameClock.LeadChanges
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).Ties = GameClock.Ties
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomePointsInPaint = teams(0).PointsInPaint
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeSecondChancePoints = teams(0).SecondChancePoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeFastBreakPoints = teams(0).FastBreakPoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).HomeBiggestLead = teams(0).BiggestLead
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorPointsInPaint = teams(1).PointsInPaint
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorSecondChancePoints = teams(1).SecondChancePoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorFastBreakPoints = teams(1).FastBreakPoints
                    ScheduleList(League.GameDate - 196).Item(iAdjustIndex).VisitorBiggestLead = teams(1).BiggestLead
                    ' Setting the loop variable to Count makes the following Next step past the
                    ' end. The lookup therefore stops at the first matching entry.
                    iAdjustIndex = ScheduleList(League.GameDate - 196).Count
                End If
            Next iAdjustIndex

            '
            'save day's stats to GameStats and player GameStatsLists
            '

            CurrentGameStat = New clsGameStat
            ' Builds one game record per roster player on both sides and appends it to that
            ' player's own list.
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                    ' A new object per player is required because each list stores a reference.
                    ' Reusing one instance would leave every appended entry pointing at the last
                    ' player's values.
                    CurrentGameStat = New clsGameStat
                    CurrentGameStat.PlayerID = rosterPlayers(iAdjustIndex, LoopIndex).PlayerID
                    ' Uses the same GameDate − 196 offset as the schedule lookup, so a record and
                    ' its schedule day line up.
                    CurrentGameStat.GameDate = CShort(League.GameDate - 196)
                    CurrentGameStat.SetGameID(GamePlayedID)
                    CurrentGameStat.SetTeam(teams(iAdjustIndex).SchoolName)
                    CurrentGameStat.TeamID = teams(iAdjustIndex).TeamID
                    ' Side 0 takes side 1 as its opponent and side 1 takes side 0. HomeID and
                    ' VisitorID are the same for both sides.
                    If iAdjustIndex = 0 Then
                        CurrentGameStat.SetOpponent(teams(1).SchoolName)
                        CurrentGameStat.OpponentID = teams(1).TeamID
                    Else
                        CurrentGameStat.SetOpponent(teams(0).SchoolName)
                        CurrentGameStat.OpponentID = teams(0).TeamID
                    End If
                    CurrentGameStat.HomeID = teams(0).TeamID
                    CurrentGameStat.VisitorID = teams(1).TeamID
                    ' Whole minutes: more than 60 seconds is floored, 1 to 60 seconds counts as 1,
                    ' and 0 stays 0. Examples: 125 s gives 2, 60 s gives 1 (not over 60), 59 s
                    ' gives 1.
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                        CurrentGameStat.Minutes = CShort(Int(rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                    ElseIf rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                        CurrentGameStat.Minutes = 1
                    Else
                        CurrentGameStat.Minutes = 0
                    End If
                    CurrentGameStat.FGA = rosterPlayerStats(iAdjustIndex, LoopIndex).FGA
                    CurrentGameStat.FGM = rosterPlayerStats(iAdjustIndex, LoopIndex).FGM
                    CurrentGameStat.FTA = rosterPlayerStats(iAdjustIndex, LoopIndex).FTA
                    CurrentGameStat.FTM = rosterPlayerStats(iAdjustIndex, LoopIndex).FTM
                    CurrentGameStat.FG3PA = rosterPlayerStats(iAdjustIndex, LoopIndex).FGA3
                    CurrentGameStat.FG3PM = rosterPlayerStats(iAdjustIndex, LoopIndex).FGM3
                    CurrentGameStat.Points = rosterPlayerStats(iAdjustIndex, LoopIndex).Points
                    CurrentGameStat.ORebs = rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs
                    CurrentGameStat.DRebs = rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs
                    CurrentGameStat.Assists = rosterPlayerStats(iAdjustIndex, LoopIndex).Assists
                    CurrentGameStat.Steals = rosterPlayerStats(iAdjustIndex, LoopIndex).Steals
                    CurrentGameStat.Blocks = rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks
                    CurrentGameStat.Turnovers = rosterPlayerStats(iAdjustIndex, LoopIndex).Turnovers
                    CurrentGameStat.Fouls = rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls
                    CurrentGameStat.Position = rosterPlayers(iAdjustIndex, LoopIndex).Position
                    ' Starter and Rookie are only ever set True here. Otherwise they keep whatever
                    ' the new record starts with.
                    If rosterPlayerStats(iAdjustIndex, LoopIndex).GamesStarted = 1 Then CurrentGameStat.Starter = True
                    If rosterPlayers(iAdjustIndex, LoopIndex).Experience = 0 Then CurrentGameStat.Rookie = True
                    CurrentGameStat.StartingPosition = rosterPlayerStats(iAdjustIndex, LoopIndex).StartingPosition
                    ' The finished record is appended to the player's clsGameStatsList in
                    ' PlayerList, keyed by PlayerID.
                    PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).clsGameStatsList.Add(CurrentGameStat)
                Next LoopIndex
            Next iAdjustIndex


            '
            'now do injuries and fatigue gain
            '
            For iAdjustIndex = 0 To 1
                ' Per player, one of two paths runs. Zero Rating_Endurance with an InjuryID below
                ' 51 applies FatigueGain only. Otherwise, a player whose PlayerList TimeInjured is
                ' 0 goes through PostGameInjury, and when that returns True, PostGameInjuryHealed
                ' follows for the same side and roster index.
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                    GameFinished = False
                    If rosterPlayers(iAdjustIndex, LoopIndex).Rating_Endurance = 0 And rosterPlayers(iAdjustIndex, LoopIndex).InjuryID < 51 Then
                        FatigueGain(iAdjustIndex, LoopIndex)
                    ElseIf PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TimeInjured = 0 Then
                        GameFinished = PostGameInjury(iAdjustIndex, LoopIndex)
                        If GameFinished = True Then PostGameInjuryHealed(iAdjustIndex, LoopIndex)
                    End If
                Next LoopIndex
            Next iAdjustIndex


            '
            'sort out wins and losses for main game
            '
            PlayerGenerateTeamComposite()

            ' Coach records use the coach at slot 1 of each team's coach list. A tie credits the
            ' visitor's coach with the win, matching the scoreboard rule.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(1)).CoachWins = CShort(CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(1)).CoachWins + 1)
                CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(1)).CoachLosses = CShort(CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(1)).CoachLosses + 1)
            Else
                CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(1)).CoachWins = CShort(CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(1)).CoachWins + 1)
                CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(1)).CoachLosses = CShort(CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(1)).CoachLosses + 1)
            End If

            ' Runs after the schedule entry, game records, injuries and coach records above have
            ' been written.
            CheckGameRecordsGT()

        End If

        '
        'player of the game
        '
        If GameType = 1 Or GameType = 4 Then
            ' Regular branch (GameType 1 or 4). It increments the player-of-the-game count for the
            ' winning side's top-rated player, then runs PostGameSystem before any season totals
            ' are added.
            PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            PostGameSystem()
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                    ' Every dotted member up to End With belongs to this player's CurrentStatsList
                    ' entry, keyed by PlayerID.
                    With CurrentStatsList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        ' GamesPlayedIn becomes 1 only when the player logged seconds. Minutes
                        ' follow the game record's rounding but accumulate into the total. The
                        ' weekly and monthly game counts are raised only in this branch.
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).WeekG = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).WeekG + 1)
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).MonthG = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).MonthG + 1)
                        End If
                        ' G adds whatever GamesPlayedIn holds, and GS adds GamesStarted.
                        .G = .G + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM
                        ' Percentages are recomputed from the running totals rather than averaged
                        ' per game, and each is skipped while its attempts are 0. Example: 30 of
                        ' 60 before and 5 of 10 now gives 35/70 = 0.5.
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + rosterPlayerStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + rosterPlayerStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + rosterPlayerStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + rosterPlayerStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls
                        ' Per-game averages divide the running totals by G. While G is still 0
                        ' they are left as they were, which avoids a division by zero for a player
                        ' who has not appeared.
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


                        ' A disqualification is counted only when this game's fouls equal exactly
                        ' 5.
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        ' aw counts categories reaching 10 or more: points, total rebounds,
                        ' assists, steals and blocks. Two raises the double-double counts. Three
                        ' or more raises both the double-double and triple-double counts, in this
                        ' list and in PlayerList. Example: 14 points, 10 rebounds, 11 assists
                        ' gives aw = 3, so one of each.
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        ' The remaining box fields are summed directly, with no derived averages.
                        .FGIA = .FGIA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + rosterPlayerStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + rosterPlayerStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + rosterPlayerStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + rosterPlayerStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + rosterPlayerStats(iAdjustIndex, LoopIndex).Techs

                        'score points for fantasy
                        PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).WeekScore += rosterPlayerStats(iAdjustIndex, LoopIndex).Points * 2 + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals * 2 + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks * 2
                        ' Monthly fantasy score uses the same weighting as WeekScore and the
                        ' player-of-the-game rating. Example: 20 points, 4 assists, 8 rebounds, 2
                        ' steals, 1 block adds 40+4+8+4+2 = 58.
                        PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).MonthScore += rosterPlayerStats(iAdjustIndex, LoopIndex).Points * 2 + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals * 2 + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks * 2


                    End With
                Next LoopIndex

            Next iAdjustIndex

            ' Team records in this branch include home and away splits and head-to-head counts.
            ' The head-to-head value is read with GetvsTeamW or GetvsTeamL for the opponent's ID,
            ' raised by 1 and written back with the opponent's ID as the second argument.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                TeamList.Item(teams(0).TeamID).Wins = CShort(TeamList.Item(teams(0).TeamID).Wins + 1)
                TeamList.Item(teams(1).TeamID).Losses = CShort(TeamList.Item(teams(1).TeamID).Losses + 1)
                TeamList.Item(teams(0).TeamID).HomeWins = CShort(TeamList.Item(teams(0).TeamID).HomeWins + 1)
                TeamList.Item(teams(1).TeamID).AwayLosses = CShort(TeamList.Item(teams(1).TeamID).AwayLosses + 1)
                TeamList.Item(teams(0).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamW(teams(1).TeamID) + 1), teams(1).TeamID)
                TeamList.Item(teams(1).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamL(teams(0).TeamID) + 1), teams(0).TeamID)
            Else
                TeamList.Item(teams(1).TeamID).Wins = CShort(TeamList.Item(teams(1).TeamID).Wins + 1)
                TeamList.Item(teams(0).TeamID).Losses = CShort(TeamList.Item(teams(0).TeamID).Losses + 1)
                TeamList.Item(teams(1).TeamID).AwayWins = CShort(TeamList.Item(teams(1).TeamID).AwayWins + 1)
                TeamList.Item(teams(0).TeamID).HomeLosses = CShort(TeamList.Item(teams(0).TeamID).HomeLosses + 1)
                TeamList.Item(teams(1).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamW(teams(0).TeamID) + 1), teams(0).TeamID)
                TeamList.Item(teams(0).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamL(teams(1).TeamID) + 1), teams(1).TeamID)
            End If
            ' WinPct = Wins / (Wins + Losses) × 1000, converted to Short. Examples: 7–3 gives 700,
            ' and 2–1 gives 666.67, which CShort rounds to 667. The denominator is at least 1
            ' because one of the two counts was just raised.
            TeamList.Item(teams(0).TeamID).WinPct = CShort((TeamList.Item(teams(0).TeamID).Wins / (TeamList.Item(teams(0).TeamID).Wins + TeamList.Item(teams(0).TeamID).Losses)) * 1000)
            TeamList.Item(teams(1).TeamID).WinPct = CShort((TeamList.Item(teams(1).TeamID).Wins / (TeamList.Item(teams(1).TeamID).Wins + TeamList.Item(teams(1).TeamID).Losses)) * 1000)

            ' Conference records change only when both teams share a ConferenceID, GameDate falls
            ' between 240 and 304 inclusive, and that conference's abbreviation is not "Ind".
            If TeamList.Item(teams(0).TeamID).ConferenceID = TeamList.Item(teams(1).TeamID).ConferenceID And (League.GameDate > 239 And League.GameDate < 305) And ConferenceList.Item(TeamList.Item(teams(0).TeamID).ConferenceID).GetConfAbbrev() <> "Ind" Then
                If GameClock.ScoreHome > GameClock.ScoreAway Then
                    TeamList.Item(teams(0).TeamID).ConfWins = CShort(TeamList.Item(teams(0).TeamID).ConfWins + 1)
                    TeamList.Item(teams(1).TeamID).ConfLosses = CShort(TeamList.Item(teams(1).TeamID).ConfLosses + 1)
                Else
                    TeamList.Item(teams(1).TeamID).ConfWins = CShort(TeamList.Item(teams(1).TeamID).ConfWins + 1)
                    TeamList.Item(teams(0).TeamID).ConfLosses = CShort(TeamList.Item(teams(0).TeamID).ConfLosses + 1)
                End If
            End If

            ' Each tournament number 1–8 is paired with a single GameDate (2 and 3 share 204). On
            ' a match, TournamentResult receives winner, loser, the number, the winner's score and
            ' the loser's score. Any other pair, including ntn 0, records nothing.
            If Tournament Then
                If ntn = 1 And League.GameDate = 203 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 1, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 1, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 2 And League.GameDate = 204 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 2, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 2, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 3 And League.GameDate = 204 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 3, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 3, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 4 And League.GameDate = 207 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 4, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 4, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 5 And League.GameDate = 211 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 5, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 5, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 6 And League.GameDate = 225 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 6, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 6, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 7 And League.GameDate = 232 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 7, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 7, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                ElseIf ntn = 8 And League.GameDate = 239 Then
                    If GameClock.ScoreHome > GameClock.ScoreAway Then
                        TournamentResult(by, [in], 8, GameClock.ScoreHome, GameClock.ScoreAway)
                    Else
                        TournamentResult([in], by, 8, GameClock.ScoreAway, GameClock.ScoreHome)
                    End If
                End If
            End If

        '
        'Fill Tourn1 game info
        '
        ElseIf GameType = 2 Or GameType = 5 Then

            ' First tournament branch (GameType 2 or 5). Totals go to Tourn1StatsList. Compared
            ' with the regular branch, there is no PostGameSystem, no weekly or monthly counts or
            ' fantasy scores, no home/away splits and no conference records. Double-double counts
            ' in PlayerList are still raised.
            PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                    ' Every dotted member up to End With belongs to this player's Tourn1StatsList
                    ' entry.
                    With Tourn1StatsList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        ' Same rule as the regular branch: GamesPlayedIn is set only for a player
                        ' with seconds, and short stints count as one minute.
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                        End If
                        .G = .G + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM
                        ' Percentage and per-game rules mirror the regular branch: running totals,
                        ' with each division guarded against a zero divisor.
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + rosterPlayerStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + rosterPlayerStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + rosterPlayerStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + rosterPlayerStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls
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


                        ' Disqualification and double/triple-double counting follow the regular
                        ' branch unchanged.
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + rosterPlayerStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + rosterPlayerStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + rosterPlayerStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + rosterPlayerStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + rosterPlayerStats(iAdjustIndex, LoopIndex).Techs
                    End With
                Next LoopIndex

            Next iAdjustIndex
            ' Win/loss and head-to-head updates without the home/away splits. A tie again counts
            ' as a visitor win.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                TeamList.Item(teams(0).TeamID).Wins = CShort(TeamList.Item(teams(0).TeamID).Wins + 1)
                TeamList.Item(teams(1).TeamID).Losses = CShort(TeamList.Item(teams(1).TeamID).Losses + 1)
                TeamList.Item(teams(0).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamW(teams(1).TeamID) + 1), teams(1).TeamID)
                TeamList.Item(teams(1).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamL(teams(0).TeamID) + 1), teams(0).TeamID)
            Else
                TeamList.Item(teams(1).TeamID).Wins = CShort(TeamList.Item(teams(1).TeamID).Wins + 1)
                TeamList.Item(teams(0).TeamID).Losses = CShort(TeamList.Item(teams(0).TeamID).Losses + 1)
                TeamList.Item(teams(1).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamW(teams(0).TeamID) + 1), teams(0).TeamID)
                TeamList.Item(teams(0).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamL(teams(1).TeamID) + 1), teams(1).TeamID)
            End If
            ' Same WinPct formula; the denominator is nonzero after the increment above.
            TeamList.Item(teams(0).TeamID).WinPct = CShort((TeamList.Item(teams(0).TeamID).Wins / (TeamList.Item(teams(0).TeamID).Wins + TeamList.Item(teams(0).TeamID).Losses)) * 1000)
            TeamList.Item(teams(1).TeamID).WinPct = CShort((TeamList.Item(teams(1).TeamID).Wins / (TeamList.Item(teams(1).TeamID).Wins + TeamList.Item(teams(1).TeamID).Losses)) * 1000)


            ' On GameDate 338 the winner gains a team and coach championship and TournamentResult
            ' is called with number 10. The winner is chosen through HomeID and VisitorID (by and
            ' [in]) rather than through teams().
            If (League.GameDate = 338) Then
                If GameClock.ScoreHome > GameClock.ScoreAway Then
                    TeamList.Item(by).TeamChampionships = CShort(TeamList.Item(by).TeamChampionships + 1)
                    CoachList.Item(TeamList.Item(by).GetCoachID(1)).Championships = CShort(CoachList.Item(TeamList.Item(by).GetCoachID(1)).Championships + 1)
                    TournamentResult(by, [in], 10, GameClock.ScoreHome, GameClock.ScoreAway)
                Else
                    TeamList.Item([in]).TeamChampionships = CShort(TeamList.Item([in]).TeamChampionships + 1)
                    CoachList.Item(TeamList.Item([in]).GetCoachID(1)).Championships = CShort(CoachList.Item(TeamList.Item([in]).GetCoachID(1)).Championships + 1)
                    TournamentResult([in], by, 10, GameClock.ScoreAway, GameClock.ScoreHome)
                End If
            End If

        '
        'Fill Tourn2 game info
        '
        ElseIf GameType = 31 Or GameType = 61 Then

            ' Second tournament branch (GameType 31 or 61). It accumulates into Tourn2StatsList
            ' with the same steps and omissions as the first tournament branch.
            PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                    ' Every dotted member up to End With belongs to this player's Tourn2StatsList
                    ' entry.
                    With Tourn2StatsList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                        End If
                        .G = .G + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + rosterPlayerStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + rosterPlayerStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + rosterPlayerStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + rosterPlayerStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls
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


                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + rosterPlayerStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + rosterPlayerStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + rosterPlayerStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + rosterPlayerStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + rosterPlayerStats(iAdjustIndex, LoopIndex).Techs
                    End With
                Next LoopIndex

            Next iAdjustIndex
            ' Same win/loss and head-to-head handling as the first tournament branch.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                TeamList.Item(teams(0).TeamID).Wins = CShort(TeamList.Item(teams(0).TeamID).Wins + 1)
                TeamList.Item(teams(1).TeamID).Losses = CShort(TeamList.Item(teams(1).TeamID).Losses + 1)
                TeamList.Item(teams(0).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamW(teams(1).TeamID) + 1), teams(1).TeamID)
                TeamList.Item(teams(1).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamL(teams(0).TeamID) + 1), teams(0).TeamID)
            Else
                TeamList.Item(teams(1).TeamID).Wins = CShort(TeamList.Item(teams(1).TeamID).Wins + 1)
                TeamList.Item(teams(0).TeamID).Losses = CShort(TeamList.Item(teams(0).TeamID).Losses + 1)
                TeamList.Item(teams(1).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamW(teams(0).TeamID) + 1), teams(0).TeamID)
                TeamList.Item(teams(0).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamL(teams(1).TeamID) + 1), teams(1).TeamID)
            End If
            TeamList.Item(teams(0).TeamID).WinPct = CShort((TeamList.Item(teams(0).TeamID).Wins / (TeamList.Item(teams(0).TeamID).Wins + TeamList.Item(teams(0).TeamID).Losses)) * 1000)
            TeamList.Item(teams(1).TeamID).WinPct = CShort((TeamList.Item(teams(1).TeamID).Wins / (TeamList.Item(teams(1).TeamID).Wins + TeamList.Item(teams(1).TeamID).Losses)) * 1000)

            ' On GameDate 334 the winner's team and coach second-tournament title counts rise and
            ' TournamentResult is called with number 91.
            If (League.GameDate = 334) Then
                If GameClock.ScoreHome > GameClock.ScoreAway Then
                    TeamList.Item(by).TeamSecondTournChamps = CShort(TeamList.Item(by).TeamSecondTournChamps + 1)
                    CoachList.Item(TeamList.Item(by).GetCoachID(1)).SecondTournChamps = CShort(CoachList.Item(TeamList.Item(by).GetCoachID(1)).SecondTournChamps + 1)
                    TournamentResult(by, [in], 91, GameClock.ScoreHome, GameClock.ScoreAway)
                Else
                    TeamList.Item([in]).TeamSecondTournChamps = CShort(TeamList.Item([in]).TeamSecondTournChamps + 1)
                    CoachList.Item(TeamList.Item([in]).GetCoachID(1)).SecondTournChamps = CShort(CoachList.Item(TeamList.Item([in]).GetCoachID(1)).SecondTournChamps + 1)
                    TournamentResult([in], by, 91, GameClock.ScoreAway, GameClock.ScoreHome)
                End If
            End If

        '
        'Fill Tourn3 game info
        '
        ElseIf GameType = 32 Or GameType = 62 Then

            ' Third tournament branch (GameType 32 or 62). It accumulates into Tourn3StatsList
            ' with the same steps as the other tournament branches.
            PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame = CShort(PlayerList.Item(rosterPlayers(yy(2), yy(yy(2))).PlayerID).PlayerOfGame + 1)
            season = League.SeasonID
            For iAdjustIndex = 0 To 1
                For LoopIndex = 1 To teams(iAdjustIndex).NumPlayers
                    ' Every dotted member up to End With belongs to this player's Tourn3StatsList
                    ' entry.
                    With Tourn3StatsList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID)

                        aw = 0
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 0 Then
                            rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn = 1
                            If rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed > 60 Then
                                .Minutes += CInt(Int(rosterPlayerStats(iAdjustIndex, LoopIndex).SecondsPlayed / 60))
                            Else
                                .Minutes = .Minutes + 1
                            End If
                        End If
                        .G = .G + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesPlayedIn
                        .GS = .GS + rosterPlayerStats(iAdjustIndex, LoopIndex).GamesStarted
                        .FGA = .FGA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA
                        .FGM = .FGM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM
                        If .FGA > 0 Then .FGPct = .FGM / .FGA
                        .FTA = .FTA + rosterPlayerStats(iAdjustIndex, LoopIndex).FTA
                        .FTM = .FTM + rosterPlayerStats(iAdjustIndex, LoopIndex).FTM
                        If .FTA > 0 Then .FTPct = .FTM / .FTA
                        .FG3PA = .FG3PA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGA3
                        .FG3PM = .FG3PM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGM3
                        If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA
                        .Points = .Points + rosterPlayerStats(iAdjustIndex, LoopIndex).Points
                        .Assists = .Assists + rosterPlayerStats(iAdjustIndex, LoopIndex).Assists
                        .ORebs = .ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs
                        .DRebs = .DRebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs
                        .Steals = .Steals + rosterPlayerStats(iAdjustIndex, LoopIndex).Steals
                        .Blocks = .Blocks + rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks
                        .Turnovers = .Turnovers + rosterPlayerStats(iAdjustIndex, LoopIndex).Turnovers
                        .Fouls = .Fouls + rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls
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


                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Fouls = 5 Then .DQ = CShort(.DQ + 1)


                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Points >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).ORebs + rosterPlayerStats(iAdjustIndex, LoopIndex).DRebs >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Assists >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Steals >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If rosterPlayerStats(iAdjustIndex, LoopIndex).Blocks >= 10 Then
                            aw = CShort(aw + 1)
                        End If
                        If aw = 2 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                        ElseIf aw >= 3 Then
                            .DoubleDoubles = .DoubleDoubles + 1
                            .TripleDoubles = .TripleDoubles + 1
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).DoubleDoubles + 1)
                            PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles = CShort(PlayerList.Item(rosterPlayers(iAdjustIndex, LoopIndex).PlayerID).TripleDoubles + 1)
                        End If


                        .FGIA = .FGIA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIA
                        .FGIM = .FGIM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGIM
                        .FGJA = .FGJA + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJA
                        .FGJM = .FGJM + rosterPlayerStats(iAdjustIndex, LoopIndex).FGJM
                        .Touches = .Touches + rosterPlayerStats(iAdjustIndex, LoopIndex).Touches
                        .OnFloor = .OnFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OnFloor
                        .OffFloor = .OffFloor + rosterPlayerStats(iAdjustIndex, LoopIndex).OffFloor
                        .DrivesFaced = .DrivesFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesFaced
                        .DrivesStopped = .DrivesStopped + rosterPlayerStats(iAdjustIndex, LoopIndex).DrivesStopped
                        .ShotsFaced = .ShotsFaced + rosterPlayerStats(iAdjustIndex, LoopIndex).ShotsFaced
                        .PointsAllowed = .PointsAllowed + rosterPlayerStats(iAdjustIndex, LoopIndex).PointsAllowed
                        .TOForced = .TOForced + rosterPlayerStats(iAdjustIndex, LoopIndex).TOForced
                        .Charges = .Charges + rosterPlayerStats(iAdjustIndex, LoopIndex).Charges
                        .Techs = .Techs + rosterPlayerStats(iAdjustIndex, LoopIndex).Techs
                    End With
                Next LoopIndex

            Next iAdjustIndex
            ' Same win/loss and head-to-head handling as the other tournament branches.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                TeamList.Item(teams(0).TeamID).Wins = CShort(TeamList.Item(teams(0).TeamID).Wins + 1)
                TeamList.Item(teams(1).TeamID).Losses = CShort(TeamList.Item(teams(1).TeamID).Losses + 1)
                TeamList.Item(teams(0).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamW(teams(1).TeamID) + 1), teams(1).TeamID)
                TeamList.Item(teams(1).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamL(teams(0).TeamID) + 1), teams(0).TeamID)
            Else
                TeamList.Item(teams(1).TeamID).Wins = CShort(TeamList.Item(teams(1).TeamID).Wins + 1)
                TeamList.Item(teams(0).TeamID).Losses = CShort(TeamList.Item(teams(0).TeamID).Losses + 1)
                TeamList.Item(teams(1).TeamID).SetvsTeamW(CShort(TeamList.Item(teams(1).TeamID).GetvsTeamW(teams(0).TeamID) + 1), teams(0).TeamID)
                TeamList.Item(teams(0).TeamID).SetvsTeamL(CShort(TeamList.Item(teams(0).TeamID).GetvsTeamL(teams(1).TeamID) + 1), teams(1).TeamID)
            End If
            TeamList.Item(teams(0).TeamID).WinPct = CShort((TeamList.Item(teams(0).TeamID).Wins / (TeamList.Item(teams(0).TeamID).Wins + TeamList.Item(teams(0).TeamID).Losses)) * 1000)
            TeamList.Item(teams(1).TeamID).WinPct = CShort((TeamList.Item(teams(1).TeamID).Wins / (TeamList.Item(teams(1).TeamID).Wins + TeamList.Item(teams(1).TeamID).Losses)) * 1000)

            ' On GameDate 333 the winner's team and coach third-tournament title counts rise and
            ' TournamentResult is called with number 92.
            If (League.GameDate = 333) Then
                If GameClock.ScoreHome > GameClock.ScoreAway Then
                    TeamList.Item(by).TeamThirdTournChamps = CShort(TeamList.Item(by).TeamThirdTournChamps + 1)
                    CoachList.Item(TeamList.Item(by).GetCoachID(1)).ThirdTournChamps = CShort(CoachList.Item(TeamList.Item(by).GetCoachID(1)).ThirdTournChamps + 1)
                    TournamentResult(by, [in], 92, GameClock.ScoreHome, GameClock.ScoreAway)
                Else
                    TeamList.Item([in]).TeamThirdTournChamps = CShort(TeamList.Item([in]).TeamThirdTournChamps + 1)
                    CoachList.Item(TeamList.Item([in]).GetCoachID(1)).ThirdTournChamps = CShort(CoachList.Item(TeamList.Item([in]).GetCoachID(1)).ThirdTournChamps + 1)
                    TournamentResult([in], by, 92, GameClock.ScoreAway, GameClock.ScoreHome)
                End If
            End If
        End If


        ' Set only after all updates above, which arms the guard at the top so a later call leaves
        ' these totals alone.
        GameClock.EndGameCalled = True

        If GameType > 0 Then
            ' The game story is built only for counted games, after the schedule entry and records
            ' it can draw on have been written.
            MakeGameStory(League.GameDate, GamePlayedID)
        End If
        ' Progress indicator set to 1 as the last step, for every GameType.
        g_iProgress = 1
    End Sub


End Class
