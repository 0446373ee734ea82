' Settles a finished game in one pass: it copies the on-court players back into the rosters, picks
' a player of the game, stores period scores and writes the result, leaders and team totals into
' the day's schedule entry. It then files each player's game log, applies post-game injuries,
' coaching effects and coach records, and checks game records. GameType decides which stat table
' the box scores are added to, which standings are updated and which championship date is checked.
' The Game.EndGameCalled flag makes a second call do nothing, so the counters are bumped only once
' per game.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class CGameEngine
	
    ''' <summary>
    ''' Runs in a fixed order: copy back, player of the game, period slots, then (for GameType &gt;
    ''' 0) career highs, leaders, schedule entry, game logs, injuries and coaching, then the
    ''' per-GameType totals, and last the flag, game story and progress value. Teams(0) is the home
    ''' side and Teams(1) the visitor throughout, as the schedule match and CatStat.HomeID show.
    ''' With GameType of zero or less, only the copy back, player-of-game pick, period slots, flag
    ''' and progress value run.
    ''' </summary>
    Private Sub EndGame()
        ' Result of PostGameInjury for the current player. It is reset to False per player so that
        ' one player's result never carries over to the next.
        Dim InjuryPossible As Boolean
        ' Scratch maximum for the home team; it is reused in turn for points, assists and
        ' rebounds, and reset to 0 before each scan.
        Dim MaxPoints1 As Short
        Dim HighPointPlayer1 As Short
        Dim HighAssistPlayer1 As Short
        Dim MaxAssists1 As Short

        ' Same scratch role as MaxPoints1 but for the visitor team, reused across the points,
        ' assists and rebounds scans.
        Dim MaxPoints2 As Short
        Dim HighPointPlayer2 As Short
        Dim HighAssistPlayer2 As Short
        Dim MaxAssists2 As Short
        Dim MaxRebs2 As Short

        ' Holds the home roster index of the rebound leader, not a rebound count. The schedule
        ' entry reads the home rebound leader through this index.
        Dim MaxRebs1 As Short
        Dim HighRebsPlayer2 As Short
        Dim HighRebsPlayer1 As Short

        ' Tournament round number read from the matched schedule entry. It stays 0 when Tournament
        ' is off or no entry matches, and then none of the round checks below fire.
        Dim TourneyGame As Short

        ' Slots 0 and 1 hold the roster index of each team's best StatScore; slot 2 holds the
        ' winning team's index (0 home, 1 visitor). TeamRosters(POTGArray(2),
        ' POTGArray(POTGArray(2))) therefore selects the winning side's top performer.
        Dim POTGArray(2) As Short
        ' Best StatScore seen so far for the team being scanned. It is reset per team so the two
        ' teams are ranked on their own.
        Dim POTG As Short
        ' Weighted line for one player, using the same formula that is later added to WeekScore
        ' and MonthScore.
        Dim StatScore As Short

        ' tempHome and tempVis are snapshots of HomeID and VisitorID taken on entry. The
        ' championship counters and the C2AA1 calls use them, not Teams(...).TeamID.
        Dim WhichTourney, tempHome, tempVis As Short
        Dim LeagueID As Short
        Dim TournamentHosted As Boolean
        ' Reused as a counter of how many stat categories reached 10 in this game for the current
        ' player; it drives the double-double and triple-double counts.
        Dim TempID As Short

        Dim k As Short

        ' Roster index of the current best StatScore; it is copied into POTGArray once each team's
        ' scan ends.
        Dim PlayerPos As Short

        Dim j As Short
        Dim i As Short

        Dim GameNum As Short
        ' Game log record handed to a player's clsGameStatsList; a fresh instance is made for
        ' every player.
        Dim CatStat As clsGameStat

        ' Taken before any of the updates or calls below run.
        tempHome = HomeID
        tempVis = VisitorID


        ' Guard that makes the method run at most once per game. The flag is set only after every
        ' update has been applied, so all the increments below happen once.
        If Not Game.EndGameCalled Then
            ' The schedule form is refreshed only for scheduled games (GameType > 0); other game
            ' types skip straight to the bookkeeping.
            If GameType > 0 Then
                frmDaySchedule.DisplayDaysGames()
                frmDaySchedule.labAwayScore.Text = CStr(Game.ScoreAway)
                frmDaySchedule.labHomeScore.Text = CStr(Game.ScoreHome)
                ' Only a strict home lead colours the home side; any other score colours the away
                ' labels yellow.
                If Game.ScoreHome > Game.ScoreAway Then
                    frmDaySchedule.labHomeScore.ForeColor = Color.Yellow
                    frmDaySchedule.labHomeTeam.ForeColor = Color.Yellow
                Else
                    frmDaySchedule.labAwayScore.ForeColor = Color.Yellow
                    frmDaySchedule.labAwayTeam.ForeColor = Color.Yellow
                End If
                ' Called after the labels have been set, so the new text and colours are in place
                ' before the long bookkeeping below starts.
                modGlobal.PSDoevents()
            End If

            ' Marks the ball dead before the stats are read, so the game state is stopped while it
            ' is settled.
            Game.IsDeadball = True

            ' CourtPlayers and CourtStats hold the five players on the floor for each side.
            ' Matching by PlayerID copies their latest ratings and box lines back into TeamRosters
            ' and BoxScores. Every later step reads only TeamRosters and BoxScores, so this copy
            ' must come first; players not on the court keep the entries they already had.
            For i = 0 To 1
                For j = 1 To Teams(i).NumPlayers
                    For k = 1 To 5
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If TeamRosters(i, j).PlayerID = CourtPlayers(i, k).PlayerID Then
                            ' The player and the stat line are copied as a pair, so roster slot j
                            ' and box slot j keep describing the same player.
                            TeamRosters(i, j) = CourtPlayers(i, k)
                            BoxScores(i, j) = CourtStats(i, k)
                        End If
                    Next k
                Next j
            Next i

            ' Picks each team's top performer by StatScore; the result for team i lands in
            ' POTGArray(i).
            For i = 0 To 1
                ' Reset per team, so the visitor's scan does not have to beat the home team's
                ' best.
                POTG = 0
                For j = 1 To Teams(i).NumPlayers
                    StatScore = 0
                    ' Points and the three defensive stats count double; rebounds and assists
                    ' count once. Example: 20 points, 5 offensive and 3 defensive rebounds, 5
                    ' assists, 2 steals, 1 block give 40 + 5 + 3 + 5 + 4 + 2 = 59.
                    StatScore = BoxScores(i, j).Points * 2 + BoxScores(i, j).ORebs + BoxScores(i, j).DRebs + BoxScores(i, j).Assists + BoxScores(i, j).Steals * 2 + BoxScores(i, j).Blocks * 2
                    ' Strict comparison, so on equal scores the player with the lower roster index
                    ' keeps the spot.
                    If StatScore > POTG Then
                        PlayerPos = j
                        POTG = StatScore
                    End If
                Next j
                ' Stores the roster index, not the score; the PlayerID is looked up later through
                ' TeamRosters.
                POTGArray(i) = PlayerPos
            Next i

            ' Slot 2 records the winner: 0 only when the home side leads strictly, otherwise 1.
            If Game.ScoreHome > Game.ScoreAway Then
                POTGArray(2) = 0
            Else
                POTGArray(2) = 1
            End If

            'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.HomeScore(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.VisitorScore(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If Game.Half <= 2 Then
                ' Game.Half is mapped to a score slot. Halves 1 and 2 go to slots 5 and 10 (Half *
                ' 5), so slot 5 holds the score at the end of the first half and slot 10 the score
                ' at the end of regulation.
                Game.HomeScore(Game.Half * 5) = Game.ScoreHome
                Game.VisitorScore(Game.Half * 5) = Game.ScoreAway
            ElseIf Game.Half <= 7 Then
                ' Values 3 to 7 map to slots 11 to 15 (Half + 8). Example: Half = 4 stores the
                ' final score in slot 12.
                Game.HomeScore(Game.Half - 2 + 10) = Game.ScoreHome
                Game.VisitorScore(Game.Half - 2 + 10) = Game.ScoreAway
            Else
                ' Any later period shares slot 15, so the last slot always holds the final score.
                Game.HomeScore(15) = Game.ScoreHome
                Game.VisitorScore(15) = Game.ScoreAway
            End If

            ' Everything up to CheckForGameRecords runs only for scheduled games: career highs,
            ' team leaders, the schedule entry, game logs, injuries, coaching effects and coach
            ' records.
            If GameType > 0 Then
                For i = 0 To 1
                    ' Raises each player's single-game highs in PlayerList only when this game
                    ' beats them. Rebounds are compared as offensive plus defensive.
                    For j = 1 To Teams(i).NumPlayers
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If BoxScores(i, j).Points > PlayerList.Item(TeamRosters(i, j).PlayerID).HighPoints Then PlayerList.Item(TeamRosters(i, j).PlayerID).HighPoints = BoxScores(i, j).Points
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If BoxScores(i, j).ORebs + BoxScores(i, j).DRebs > PlayerList.Item(TeamRosters(i, j).PlayerID).HighRebounds Then PlayerList.Item(TeamRosters(i, j).PlayerID).HighRebounds = BoxScores(i, j).ORebs + BoxScores(i, j).DRebs
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If BoxScores(i, j).Assists > PlayerList.Item(TeamRosters(i, j).PlayerID).HighAssists Then PlayerList.Item(TeamRosters(i, j).PlayerID).HighAssists = BoxScores(i, j).Assists
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If BoxScores(i, j).Steals > PlayerList.Item(TeamRosters(i, j).PlayerID).HighSteals Then PlayerList.Item(TeamRosters(i, j).PlayerID).HighSteals = BoxScores(i, j).Steals
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If BoxScores(i, j).Blocks > PlayerList.Item(TeamRosters(i, j).PlayerID).HighBlocks Then PlayerList.Item(TeamRosters(i, j).PlayerID).HighBlocks = BoxScores(i, j).Blocks
                    Next j
                Next i

                ' Home leaders. MaxPoints1 is reused as the running maximum for each category and
                ' reset before each scan; the strict comparison keeps the first roster index on
                ' ties.
                MaxPoints1 = 0
                For j = 1 To Teams(0).NumPlayers
                    If BoxScores(0, j).Points > MaxPoints1 Then
                        MaxPoints1 = BoxScores(0, j).Points
                        HighPointPlayer1 = j
                    End If
                Next j
                ' Reset so the assists scan starts from 0 instead of the points maximum.
                MaxPoints1 = 0
                For j = 1 To Teams(0).NumPlayers
                    If BoxScores(0, j).Assists > MaxPoints1 Then
                        MaxPoints1 = BoxScores(0, j).Assists
                        HighAssistPlayer1 = j
                    End If
                Next j

                ' Rebounds are offensive plus defensive; the winning index goes into MaxRebs1,
                ' which is what the home rebound leader fields read below.
                MaxPoints1 = 0
                For j = 1 To Teams(0).NumPlayers
                    If BoxScores(0, j).ORebs + BoxScores(0, j).DRebs > MaxPoints1 Then
                        MaxPoints1 = BoxScores(0, j).ORebs + BoxScores(0, j).DRebs
                        MaxRebs1 = j
                    End If
                Next j

                ' The same three scans for the visitor team, with MaxPoints2 as the reused running
                ' maximum.
                MaxPoints2 = 0
                For j = 1 To Teams(1).NumPlayers
                    If BoxScores(1, j).Points > MaxPoints2 Then
                        MaxPoints2 = BoxScores(1, j).Points
                        HighPointPlayer2 = j
                    End If
                Next j

                MaxPoints2 = 0
                For j = 1 To Teams(1).NumPlayers
                    If BoxScores(1, j).Assists > MaxPoints2 Then
                        MaxPoints2 = BoxScores(1, j).Assists
                        HighAssistPlayer2 = j
                    End If
                Next j

                ' The visitor rebound leader index goes into HighRebsPlayer2.
                MaxPoints2 = 0
                For j = 1 To Teams(1).NumPlayers
                    If BoxScores(1, j).ORebs + BoxScores(1, j).DRebs > MaxPoints2 Then
                        MaxPoints2 = BoxScores(1, j).ORebs + BoxScores(1, j).DRebs
                        HighRebsPlayer2 = j
                    End If
                Next j

                ' Today's schedule list is indexed by League.GameDate - 196; for example GameDate
                ' 203 reads ScheduleList(7). The loop bound is evaluated once, when the loop
                ' starts.
                For GameNum = 1 To ScheduleList(League.GameDate - 196).Count()
                    ' The entry must match both sides in order (Home equals Teams(0), Visitor
                    ' equals Teams(1)); a reversed pairing is not matched, and then nothing is
                    ' written to the schedule.
                    If ScheduleList(League.GameDate - 196).Item(GameNum).Home = Teams(0).TeamID And ScheduleList(League.GameDate - 196).Item(GameNum).Visitor = Teams(1).TeamID Then
                        ' Read only in tournament mode; the round number picks the C2AA1 call in
                        ' the GameType 1/4 branch.
                        If Tournament Then TourneyGame = ScheduleList(League.GameDate - 196).Item(GameNum).TournamentNumber
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeScore = Game.ScoreHome
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorScore = Game.ScoreAway
                        ' Ranks are stored as they stand at the end of the game, before the
                        ' standings below change.
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeRank = Teams(0).Rank
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorRank = Teams(1).Rank
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).POTG = TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorHighPointsPlayer = TeamRosters(1, HighPointPlayer2).PlayerID
                        ' Each leader is written as a pair: the PlayerID from TeamRosters and the
                        ' value from BoxScores at the same roster index. The player of the game ID
                        ' above is the winning side's top StatScore.
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorHighPoints = BoxScores(1, HighPointPlayer2).Points
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorHighReboundsPlayer = TeamRosters(1, HighRebsPlayer2).PlayerID
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorHighRebounds = BoxScores(1, HighRebsPlayer2).ORebs + BoxScores(1, HighRebsPlayer2).DRebs
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorHighAssistsPlayer = TeamRosters(1, HighAssistPlayer2).PlayerID
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorHighAssists = BoxScores(1, HighAssistPlayer2).Assists
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeHighPointsPlayer = TeamRosters(0, HighPointPlayer1).PlayerID
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeHighPoints = BoxScores(0, HighPointPlayer1).Points
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeHighReboundsPlayer = TeamRosters(0, MaxRebs1).PlayerID
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeHighRebounds = BoxScores(0, MaxRebs1).ORebs + BoxScores(0, MaxRebs1).DRebs
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeHighAssistsPlayer = TeamRosters(0, HighAssistPlayer1).PlayerID
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeHighAssists = BoxScores(0, HighAssistPlayer1).Assists

                        ' Slots 5 and 10 are cumulative totals at the end of each half, so H2 is
                        ' the score after regulation, not the points scored in the second half.
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorH1 = Game.VisitorScore(5)
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorH2 = Game.VisitorScore(10)

                        'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.VisitorScore(11). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If Game.VisitorScore(11) <> 0 Then
                            ' Runs only if slot 11 holds a score. It finds the first empty
                            ' overtime slot and takes the one before it as the overtime total.
                            ' Example: slots 11 and 12 filled and slot 13 zero gives VisitorOT =
                            ' slot 12. If slots 11 to 15 are all filled, VisitorOT is not set
                            ' here.
                            For j = 11 To 15
                                'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.VisitorScore(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If Game.VisitorScore(j) = 0 Then
                                    'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.VisitorScore(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                    ScheduleList(League.GameDate - 196).Item(GameNum).VisitorOT = Game.VisitorScore(j - 1)
                                    Exit For
                                End If
                            Next j
                        End If
                        ' Home half totals, read from the same cumulative slots as the visitor
                        ' values.
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeH1 = Game.HomeScore(5)
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeH2 = Game.HomeScore(10)

                        'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.HomeScore(11). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If Game.HomeScore(11) <> 0 Then
                            ' Same scan as the visitor one: the value before the first zero slot
                            ' from 11 onward becomes HomeOT.
                            For j = 11 To 15
                                'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.HomeScore(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                If Game.HomeScore(j) = 0 Then
                                    'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.HomeScore(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                    ScheduleList(League.GameDate - 196).Item(GameNum).HomeOT = Game.HomeScore(j - 1)
                                    Exit For
                                End If
                            Next j
                        End If
                        ' Slots 1 to 9 of both score arrays are passed as they stand, each with
                        ' its slot number.
                        For j = 1 To 9
                            ScheduleList(League.GameDate - 196).Item(GameNum).SetHomeInc(Game.HomeScore(j), j)
                            ScheduleList(League.GameDate - 196).Item(GameNum).SetVisitorInc(Game.VisitorScore(j), j)
                        Next j

                        ' Slot 10 receives the final score rather than Game.HomeScore(10), which
                        ' holds only the end-of-regulation total.
                        ScheduleList(League.GameDate - 196).Item(GameNum).SetHomeInc(Game.ScoreHome, 10)
                        ScheduleList(League.GameDate - 196).Item(GameNum).SetVisitorInc(Game.ScoreAway, 10)
                        ' Game-wide counters and each team's situational point totals are copied
                        ' as they stand at the final whistle.
                        ScheduleList(League.GameDate - 196).Item(GameNum).LeadChanges = Game.LeadChanges
                        ScheduleList(League.GameDate - 196).Item(GameNum).Ties = Game.Ties
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomePointsInPaint = Teams(0).PointsInPaint
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeSecondChancePoints = Teams(0).SecondChancePoints
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeFastBreakPoints = Teams(0).FastBreakPoints
                        ScheduleList(League.GameDate - 196).Item(GameNum).HomeBiggestLead = Teams(0).BiggestLead

                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorPointsInPaint = Teams(1).PointsInPaint
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorSecondChancePoints = Teams(1).SecondChancePoints
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorFastBreakPoints = Teams(1).FastBreakPoints
                        ScheduleList(League.GameDate - 196).Item(GameNum).VisitorBiggestLead = Teams(1).BiggestLead

                        ' Moves the counter to the last index so that Next steps past Count and
                        ' the loop ends after the first match.
                        GameNum = ScheduleList(League.GameDate - 196).Count()
                    End If
                Next GameNum

                ' The instance made here is replaced on the first pass; each player gets the one
                ' made inside the loop.
                CatStat = New clsGameStat
                For i = 0 To 1
                    For j = 1 To Teams(i).NumPlayers
                        ' A new object for each player is needed because clsGameStatsList stores
                        ' references; reusing one instance would make every added entry show the
                        ' last player's line.
                        CatStat = New clsGameStat
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        CatStat.PlayerID = TeamRosters(i, j).PlayerID
                        ' The same day index as the schedule lookup, so a log entry can be paired
                        ' with ScheduleList(GameDate).
                        CatStat.GameDate = League.GameDate - 196
                        CatStat.SetGameID(GamePlayedID)
                        CatStat.SetTeam(Teams(i).SchoolName)
                        CatStat.TeamID = Teams(i).TeamID
                        ' Opponent is the other index: home rows (i = 0) get the visitor, visitor
                        ' rows get the home team.
                        If i = 0 Then
                            CatStat.SetOpponent(Teams(1).SchoolName)
                            CatStat.OpponentID = Teams(1).TeamID
                        Else
                            CatStat.SetOpponent(Teams(0).SchoolName)
                            CatStat.OpponentID = Teams(0).TeamID
                        End If
                        ' Home and visitor IDs are the same on both teams' logs, so a log shows
                        ' where the game was played whatever side the player was on.
                        CatStat.HomeID = Teams(0).TeamID
                        CatStat.VisitorID = Teams(1).TeamID

                        ' Whole minutes by truncation, with any appearance of 1 to 60 seconds
                        ' counted as 1. Example: 150 seconds gives Int(2.5) = 2; 45 seconds gives
                        ' 1; 0 gives 0.
                        If BoxScores(i, j).SecondsPlayed > 60 Then
                            CatStat.Minutes = Int((BoxScores(i, j).SecondsPlayed / 60))
                        ElseIf BoxScores(i, j).SecondsPlayed > 0 Then
                            CatStat.Minutes = 1
                        Else
                            CatStat.Minutes = 0
                        End If

                        ' Shooting lines are copied as made/attempted pairs; percentages are not
                        ' stored in the log.
                        CatStat.FGA = BoxScores(i, j).FGA
                        CatStat.FGM = BoxScores(i, j).FGM

                        CatStat.FTA = BoxScores(i, j).FTA
                        CatStat.FTM = BoxScores(i, j).FTM

                        ' BoxScores names three-point fields FGA3/FGM3 while clsGameStat uses
                        ' FG3PA/FG3PM.
                        CatStat.FG3PA = BoxScores(i, j).FGA3
                        CatStat.FG3PM = BoxScores(i, j).FGM3

                        CatStat.Points = BoxScores(i, j).Points

                        CatStat.ORebs = BoxScores(i, j).ORebs
                        CatStat.DRebs = BoxScores(i, j).DRebs
                        CatStat.Assists = BoxScores(i, j).Assists
                        CatStat.Steals = BoxScores(i, j).Steals
                        CatStat.Blocks = BoxScores(i, j).Blocks
                        CatStat.Turnovers = BoxScores(i, j).Turnovers
                        CatStat.Fouls = BoxScores(i, j).Fouls
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        CatStat.Position = TeamRosters(i, j).Position

                        ' Starter and Rookie are only ever set to True here, so they keep the
                        ' values of a new clsGameStat otherwise.
                        If BoxScores(i, j).GamesStarted = 1 Then CatStat.Starter = True
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If TeamRosters(i, j).Experience = 0 Then CatStat.Rookie = True
                        ' Kept next to the Starter flag so the log shows the slot the player
                        ' started in.
                        CatStat.StartingPosition = BoxScores(i, j).StartingPosition

                        ' Each player gets exactly one log entry per game, appended to the
                        ' player's own list in PlayerList.
                        PlayerList.Item(TeamRosters(i, j).PlayerID).clsGameStatsList.Add(CatStat)
                    Next j
                Next i

                ' Injury pass after the game logs are filed, so a player hurt here still gets a
                ' normal log for this game.
                For i = 0 To 1
                    For j = 1 To Teams(i).NumPlayers
                        ' Reset per player so a previous True cannot trigger an injury for the
                        ' next player.
                        InjuryPossible = False
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If TeamRosters(i, j).Rating_Endurance = 0 And TeamRosters(i, j).InjuryID < 51 Then
                            ' A player whose endurance has reached 0 and whose InjuryID is below
                            ' 51 is injured at once, without the PostGameInjury check.
                            InflictInstantInjury(i, j)
                            'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        ElseIf PlayerList.Item(TeamRosters(i, j).PlayerID).TimeInjured = 0 Then
                            ' Only players with no TimeInjured get the chance roll; PostGameInjury
                            ' decides, and InflictPostGameInjury runs only when it returns True.
                            InjuryPossible = PostGameInjury(i, j)
                            If InjuryPossible Then InflictPostGameInjury(i, j)
                        End If
                    Next j
                Next i
                ' Runs after the injury pass and before the coach records are changed. Coach wins
                ' and losses go to the coach returned by GetCoachID(1) of each team, with the home
                ' coach credited only on a strict home lead.
                PostGameCoachingEffect()
                If Game.ScoreHome > Game.ScoreAway Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(1)).CoachWins = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(1)).CoachWins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(1)).CoachLosses = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(1)).CoachLosses + 1
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(1)).CoachWins = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(1)).CoachWins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(1)).CoachLosses = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(1)).CoachLosses + 1
                End If

                ' Record check runs last in the common block, after BoxScores, the schedule entry
                ' and the logs are final.
                CheckForGameRecords()
            End If

            ' GameType 1 or 4 adds to CurrentStatsList and to the full standings, including
            ' home/away splits, conference records and tournament rounds. Any positive GameType
            ' not listed in these branches gets only the common block above.
            If GameType = 1 Or GameType = 4 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame = PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame + 1
                ' LeagueID is filled the same way in every branch.
                LeagueID = League.SeasonID

                ' Ratings are updated before the season totals, so UpdatePlayerRatings sees the
                ' totals as they stood before this game.
                UpdatePlayerRatings()
                For i = 0 To 1
                    For j = 1 To Teams(i).NumPlayers
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        With CurrentStatsList.Item(TeamRosters(i, j).PlayerID)
                            ' TempID restarts at 0 for each player before the category count.
                            TempID = 0
                            ' GamesPlayedIn becomes 1 only for players who logged time, so .G
                            ' counts appearances. WeekG and MonthG move only in this branch, not
                            ' in the tournament branches.
                            If BoxScores(i, j).SecondsPlayed > 0 Then
                                BoxScores(i, j).GamesPlayedIn = 1
                                If BoxScores(i, j).SecondsPlayed > 60 Then
                                    ' The same truncation as the game log: 150 seconds adds 2
                                    ' minutes, 1 to 60 seconds adds 1.
                                    .Minutes = .Minutes + Int(BoxScores(i, j).SecondsPlayed / 60)
                                Else
                                    .Minutes = .Minutes + 1
                                End If
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).WeekG = PlayerList.Item(TeamRosters(i, j).PlayerID).WeekG + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).MonthG = PlayerList.Item(TeamRosters(i, j).PlayerID).MonthG + 1
                            End If
                            ' Games and starts are added from the box line; a player with no time
                            ' leaves .G unchanged unless GamesPlayedIn was already set elsewhere.
                            .G = .G + BoxScores(i, j).GamesPlayedIn
                            .GS = .GS + BoxScores(i, j).GamesStarted

                            .FGA = .FGA + BoxScores(i, j).FGA
                            .FGM = .FGM + BoxScores(i, j).FGM
                            ' Percentages are recomputed from the running totals, not averaged per
                            ' game; each is skipped while its attempts total is 0, which avoids a
                            ' divide by zero. Example: 45 made of 100 attempted gives 0.45.
                            If .FGA > 0 Then .FGPct = .FGM / .FGA
                            .FTA = .FTA + BoxScores(i, j).FTA
                            .FTM = .FTM + BoxScores(i, j).FTM
                            If .FTA > 0 Then .FTPct = .FTM / .FTA
                            .FG3PA = .FG3PA + BoxScores(i, j).FGA3
                            .FG3PM = .FG3PM + BoxScores(i, j).FGM3
                            If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA

                            .Points = .Points + BoxScores(i, j).Points
                            .Assists = .Assists + BoxScores(i, j).Assists
                            .ORebs = .ORebs + BoxScores(i, j).ORebs
                            .DRebs = .DRebs + BoxScores(i, j).DRebs
                            .Steals = .Steals + BoxScores(i, j).Steals
                            .Blocks = .Blocks + BoxScores(i, j).Blocks
                            .Turnovers = .Turnovers + BoxScores(i, j).Turnovers
                            .Fouls = .Fouls + BoxScores(i, j).Fouls
                            ' Per-game averages use the running totals over .G and are skipped
                            ' while .G is 0. Example: 300 points over 20 games gives PPG 15.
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
                            ' Exactly 5 fouls in this game counts one disqualification.
                            If BoxScores(i, j).Fouls = 5 Then .DQ = .DQ + 1
                            ' Counts how many of points, total rebounds, assists, steals and
                            ' blocks reached 10.
                            If BoxScores(i, j).Points >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).ORebs + BoxScores(i, j).DRebs >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Assists >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Steals >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Blocks >= 10 Then TempID = TempID + 1
                            ' Two categories count a double-double; three or more count both a
                            ' double-double and a triple-double. Example: 12 points, 10 rebounds
                            ' and 10 assists give TempID = 3, so both counters rise. PlayerList
                            ' keeps its own copies of both counters, raised alongside the stat
                            ' table.
                            If TempID = 2 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                            ElseIf TempID >= 3 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                .TripleDoubles = .TripleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles + 1
                            End If

                            ' Inside and jump shot splits, touches, floor counters and the
                            ' defensive tallies are plain running sums with no derived rates.
                            .FGIA = .FGIA + BoxScores(i, j).FGIA
                            .FGIM = .FGIM + BoxScores(i, j).FGIM
                            .FGJA = .FGJA + BoxScores(i, j).FGJA
                            .FGJM = .FGJM + BoxScores(i, j).FGJM
                            .Touches = .Touches + BoxScores(i, j).Touches
                            .OnFloor = .OnFloor + BoxScores(i, j).OnFloor
                            .OffFloor = .OffFloor + BoxScores(i, j).OffFloor
                            .DrivesFaced = .DrivesFaced + BoxScores(i, j).DrivesFaced
                            .DrivesStopped = .DrivesStopped + BoxScores(i, j).DrivesStopped
                            .ShotsFaced = .ShotsFaced + BoxScores(i, j).ShotsFaced
                            .PointsAllowed = .PointsAllowed + BoxScores(i, j).PointsAllowed
                            .TOForced = .TOForced + BoxScores(i, j).TOForced
                            .Charges = .Charges + BoxScores(i, j).Charges
                            .Techs = .Techs + BoxScores(i, j).Techs

                            'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            PlayerList.Item(TeamRosters(i, j).PlayerID).WeekScore = PlayerList.Item(TeamRosters(i, j).PlayerID).WeekScore + (BoxScores(i, j).Points * 2 + BoxScores(i, j).Assists + BoxScores(i, j).ORebs + BoxScores(i, j).DRebs + BoxScores(i, j).Steals * 2 + BoxScores(i, j).Blocks * 2)
                            'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                            PlayerList.Item(TeamRosters(i, j).PlayerID).MonthScore = PlayerList.Item(TeamRosters(i, j).PlayerID).MonthScore + (BoxScores(i, j).Points * 2 + BoxScores(i, j).Assists + BoxScores(i, j).ORebs + BoxScores(i, j).DRebs + BoxScores(i, j).Steals * 2 + BoxScores(i, j).Blocks * 2)
                        End With
                    Next j
                Next i

                ' A strict home lead gives the home team the win and the home-win split; anything
                ' else gives the visitor the win and away-win split. Head-to-head counts are
                ' stored per opponent through GetvsTeamW/L and SetvsTeamW/L. WinPct is then Wins /
                ' (Wins + Losses) * 1000 as a Short, e.g. 7-3 gives 700; one side was just
                ' incremented, so the divisor is at least 1.
                If Game.ScoreHome > Game.ScoreAway Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Wins = TeamList.Item(Teams(0).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Losses = TeamList.Item(Teams(1).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).HomeWins = TeamList.Item(Teams(0).TeamID).HomeWins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).AwayLosses = TeamList.Item(Teams(1).TeamID).AwayLosses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamW(TeamList.Item(Teams(0).TeamID).GetvsTeamW(Teams(1).TeamID) + 1, Teams(1).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamL(TeamList.Item(Teams(1).TeamID).GetvsTeamL(Teams(0).TeamID) + 1, Teams(0).TeamID)
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Wins = TeamList.Item(Teams(1).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Losses = TeamList.Item(Teams(0).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).AwayWins = TeamList.Item(Teams(1).TeamID).AwayWins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).HomeLosses = TeamList.Item(Teams(0).TeamID).HomeLosses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamW(TeamList.Item(Teams(1).TeamID).GetvsTeamW(Teams(0).TeamID) + 1, Teams(0).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamL(TeamList.Item(Teams(0).TeamID).GetvsTeamL(Teams(1).TeamID) + 1, Teams(1).TeamID)
                End If
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(0).TeamID).WinPct = CShort(TeamList.Item(Teams(0).TeamID).Wins / (TeamList.Item(Teams(0).TeamID).Wins + TeamList.Item(Teams(0).TeamID).Losses) * 1000)
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(1).TeamID).WinPct = CShort(TeamList.Item(Teams(1).TeamID).Wins / (TeamList.Item(Teams(1).TeamID).Wins + TeamList.Item(Teams(1).TeamID).Losses) * 1000)
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If TeamList.Item(Teams(0).TeamID).ConferenceID = TeamList.Item(Teams(1).TeamID).ConferenceID And (League.GameDate > 239 And League.GameDate < 305) _
                    And Not (ConferenceList.Item(TeamList.Item(Teams(0).TeamID).ConferenceID).GetConfAbbrev() = "Ind") Then
                    ' Conference records change only when both teams share a ConferenceID,
                    ' GameDate is strictly between 239 and 305 (240 to 304), and the conference
                    ' abbreviation is not "Ind". Example: GameDate 239 does not count.
                    If Game.ScoreHome > Game.ScoreAway Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        TeamList.Item(Teams(0).TeamID).ConfWins = TeamList.Item(Teams(0).TeamID).ConfWins + 1
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        TeamList.Item(Teams(1).TeamID).ConfLosses = TeamList.Item(Teams(1).TeamID).ConfLosses + 1
                    Else
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        TeamList.Item(Teams(1).TeamID).ConfWins = TeamList.Item(Teams(1).TeamID).ConfWins + 1
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        TeamList.Item(Teams(0).TeamID).ConfLosses = TeamList.Item(Teams(0).TeamID).ConfLosses + 1
                    End If
                End If
                ' Tournament rounds are reported only when TourneyGame was read from the schedule
                ' entry and the date matches the round: 1 on 203, 2 and 3 on 204, 4 on 207, 5 on
                ' 211, 6 on 225, 7 on 232, 8 on 239. A round number on any other date triggers no
                ' call.
                If Tournament Then
                    If TourneyGame = 1 And League.GameDate = 203 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            ' C2AA1 always receives the winner first and the loser second, then
                            ' the round number, then the winner's and loser's scores; the Else arm
                            ' swaps both IDs and scores.
                            C2AA1(tempHome, tempVis, 1, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 1, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 2 And League.GameDate = 204 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 2, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 2, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 3 And League.GameDate = 204 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 3, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 3, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 4 And League.GameDate = 207 Then
                        ' Rounds 4 to 8 follow the same winner-first pattern, each tied to its
                        ' single date.
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 4, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 4, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 5 And League.GameDate = 211 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 5, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 5, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 6 And League.GameDate = 225 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 6, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 6, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 7 And League.GameDate = 232 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 7, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 7, Game.ScoreAway, Game.ScoreHome)
                        End If
                    ElseIf TourneyGame = 8 And League.GameDate = 239 Then
                        If Game.ScoreHome > Game.ScoreAway Then
                            C2AA1(tempHome, tempVis, 8, Game.ScoreHome, Game.ScoreAway)
                        Else
                            C2AA1(tempVis, tempHome, 8, Game.ScoreAway, Game.ScoreHome)
                        End If
                    End If
                End If
            ElseIf GameType = 2 Or GameType = 5 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame = PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame + 1
                ' GameType 2 or 5 adds to Tourn1StatsList. Unlike the regular branch, it does not
                ' call UpdatePlayerRatings or touch WeekG, MonthG, WeekScore, MonthScore,
                ' home/away splits or conference records.
                LeagueID = League.SeasonID

                ' Stat accumulation is the same as the regular branch, but the target is the
                ' Tourn1StatsList entry for each player.
                For i = 0 To 1
                    For j = 1 To Teams(i).NumPlayers
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        With Tourn1StatsList.Item(TeamRosters(i, j).PlayerID)
                            TempID = 0
                            If BoxScores(i, j).SecondsPlayed > 0 Then
                                BoxScores(i, j).GamesPlayedIn = 1
                                If BoxScores(i, j).SecondsPlayed > 60 Then
                                    .Minutes = .Minutes + Int(BoxScores(i, j).SecondsPlayed / 60)
                                Else
                                    .Minutes = .Minutes + 1
                                End If
                            End If
                            ' Appearances and starts follow the same rule as the season table:
                            ' GamesPlayedIn is 1 only when seconds were logged.
                            .G = .G + BoxScores(i, j).GamesPlayedIn
                            .GS = .GS + BoxScores(i, j).GamesStarted
                            .FGA = .FGA + BoxScores(i, j).FGA
                            .FGM = .FGM + BoxScores(i, j).FGM
                            If .FGA > 0 Then .FGPct = .FGM / .FGA
                            .FTA = .FTA + BoxScores(i, j).FTA
                            .FTM = .FTM + BoxScores(i, j).FTM
                            If .FTA > 0 Then .FTPct = .FTM / .FTA
                            .FG3PA = .FG3PA + BoxScores(i, j).FGA3
                            .FG3PM = .FG3PM + BoxScores(i, j).FGM3
                            If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA

                            .Points = .Points + BoxScores(i, j).Points
                            .Assists = .Assists + BoxScores(i, j).Assists
                            .ORebs = .ORebs + BoxScores(i, j).ORebs
                            .DRebs = .DRebs + BoxScores(i, j).DRebs
                            .Steals = .Steals + BoxScores(i, j).Steals
                            .Blocks = .Blocks + BoxScores(i, j).Blocks
                            .Turnovers = .Turnovers + BoxScores(i, j).Turnovers
                            .Fouls = .Fouls + BoxScores(i, j).Fouls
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
                            ' Disqualification and double/triple-double counting match the season
                            ' table, and the PlayerList career counters rise here as well.
                            If BoxScores(i, j).Fouls = 5 Then .DQ = .DQ + 1
                            If BoxScores(i, j).Points >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).ORebs + BoxScores(i, j).DRebs >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Assists >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Steals >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Blocks >= 10 Then TempID = TempID + 1
                            If TempID = 2 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                            ElseIf TempID >= 3 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                .TripleDoubles = .TripleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles + 1
                            End If

                            ' The same running sums of shot splits and defensive tallies as the
                            ' season table, kept separately for this tournament.
                            .FGIA = .FGIA + BoxScores(i, j).FGIA
                            .FGIM = .FGIM + BoxScores(i, j).FGIM
                            .FGJA = .FGJA + BoxScores(i, j).FGJA
                            .FGJM = .FGJM + BoxScores(i, j).FGJM
                            .Touches = .Touches + BoxScores(i, j).Touches
                            .OnFloor = .OnFloor + BoxScores(i, j).OnFloor
                            .OffFloor = .OffFloor + BoxScores(i, j).OffFloor
                            .DrivesFaced = .DrivesFaced + BoxScores(i, j).DrivesFaced
                            .DrivesStopped = .DrivesStopped + BoxScores(i, j).DrivesStopped
                            .ShotsFaced = .ShotsFaced + BoxScores(i, j).ShotsFaced
                            .PointsAllowed = .PointsAllowed + BoxScores(i, j).PointsAllowed
                            .TOForced = .TOForced + BoxScores(i, j).TOForced
                            .Charges = .Charges + BoxScores(i, j).Charges
                            .Techs = .Techs + BoxScores(i, j).Techs
                        End With
                    Next j
                Next i

                ' Overall wins, losses and head-to-head counts change here; home/away splits do
                ' not. WinPct is recomputed in the same way as the regular branch.
                If Game.ScoreHome > Game.ScoreAway Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Wins = TeamList.Item(Teams(0).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Losses = TeamList.Item(Teams(1).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamW(TeamList.Item(Teams(0).TeamID).GetvsTeamW(Teams(1).TeamID) + 1, Teams(1).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamL(TeamList.Item(Teams(1).TeamID).GetvsTeamL(Teams(0).TeamID) + 1, Teams(0).TeamID)
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Wins = TeamList.Item(Teams(1).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Losses = TeamList.Item(Teams(0).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamW(TeamList.Item(Teams(1).TeamID).GetvsTeamW(Teams(0).TeamID) + 1, Teams(0).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamL(TeamList.Item(Teams(0).TeamID).GetvsTeamL(Teams(1).TeamID) + 1, Teams(1).TeamID)
                End If
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(0).TeamID).WinPct = CShort(TeamList.Item(Teams(0).TeamID).Wins / (TeamList.Item(Teams(0).TeamID).Wins + TeamList.Item(Teams(0).TeamID).Losses) * 1000)
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(1).TeamID).WinPct = CShort(TeamList.Item(Teams(1).TeamID).Wins / (TeamList.Item(Teams(1).TeamID).Wins + TeamList.Item(Teams(1).TeamID).Losses) * 1000)
                ' On GameDate 338 the winner of this game gets a team and a coach championship.
                ' The winner is decided by the same strict home-lead rule.
                If League.GameDate = 338 Then
                    If Game.ScoreHome > Game.ScoreAway Then
                        TeamList.Item(tempHome).TeamChampionships = TeamList.Item(tempHome).TeamChampionships + 1
                        CoachList.Item(TeamList.Item(tempHome).GetCoachID(1)).Championships = CoachList.Item(TeamList.Item(tempHome).GetCoachID(1)).Championships + 1
                        ' Reported to C2AA1 with round code 10 and the winner first.
                        C2AA1(tempHome, tempVis, 10, Game.ScoreHome, Game.ScoreAway)
                    Else
                        TeamList.Item(tempVis).TeamChampionships = TeamList.Item(tempVis).TeamChampionships + 1
                        CoachList.Item(TeamList.Item(tempVis).GetCoachID(1)).Championships = CoachList.Item(TeamList.Item(tempVis).GetCoachID(1)).Championships + 1
                        C2AA1(tempVis, tempHome, 10, Game.ScoreAway, Game.ScoreHome)
                    End If
                End If
            ElseIf GameType = 31 Or GameType = 61 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame = PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame + 1
                ' GameType 31 or 61 adds to Tourn2StatsList, with the same limits as the Tourn1
                ' branch.
                LeagueID = League.SeasonID

                ' Same per-player accumulation as the Tourn1 branch, now into Tourn2StatsList.
                For i = 0 To 1
                    For j = 1 To Teams(i).NumPlayers
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        With Tourn2StatsList.Item(TeamRosters(i, j).PlayerID)
                            TempID = 0
                            If BoxScores(i, j).SecondsPlayed > 0 Then
                                BoxScores(i, j).GamesPlayedIn = 1
                                If BoxScores(i, j).SecondsPlayed > 60 Then
                                    .Minutes = .Minutes + Int(BoxScores(i, j).SecondsPlayed / 60)
                                Else
                                    .Minutes = .Minutes + 1
                                End If
                            End If
                            ' Games and starts are added with the same GamesPlayedIn rule as the
                            ' other tables.
                            .G = .G + BoxScores(i, j).GamesPlayedIn
                            .GS = .GS + BoxScores(i, j).GamesStarted
                            .FGA = .FGA + BoxScores(i, j).FGA
                            .FGM = .FGM + BoxScores(i, j).FGM
                            If .FGA > 0 Then .FGPct = .FGM / .FGA
                            .FTA = .FTA + BoxScores(i, j).FTA
                            .FTM = .FTM + BoxScores(i, j).FTM
                            If .FTA > 0 Then .FTPct = .FTM / .FTA
                            .FG3PA = .FG3PA + BoxScores(i, j).FGA3
                            .FG3PM = .FG3PM + BoxScores(i, j).FGM3
                            If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA

                            .Points = .Points + BoxScores(i, j).Points
                            .Assists = .Assists + BoxScores(i, j).Assists
                            .ORebs = .ORebs + BoxScores(i, j).ORebs
                            .DRebs = .DRebs + BoxScores(i, j).DRebs
                            .Steals = .Steals + BoxScores(i, j).Steals
                            .Blocks = .Blocks + BoxScores(i, j).Blocks
                            .Turnovers = .Turnovers + BoxScores(i, j).Turnovers
                            .Fouls = .Fouls + BoxScores(i, j).Fouls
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
                            ' Disqualification and category counting match the other tables;
                            ' career double and triple counters in PlayerList rise here too.
                            If BoxScores(i, j).Fouls = 5 Then .DQ = .DQ + 1
                            If BoxScores(i, j).Points >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).ORebs + BoxScores(i, j).DRebs >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Assists >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Steals >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Blocks >= 10 Then TempID = TempID + 1
                            If TempID = 2 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                            ElseIf TempID >= 3 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                .TripleDoubles = .TripleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles + 1
                            End If

                            .FGIA = .FGIA + BoxScores(i, j).FGIA
                            .FGIM = .FGIM + BoxScores(i, j).FGIM
                            .FGJA = .FGJA + BoxScores(i, j).FGJA
                            .FGJM = .FGJM + BoxScores(i, j).FGJM
                            .Touches = .Touches + BoxScores(i, j).Touches
                            .OnFloor = .OnFloor + BoxScores(i, j).OnFloor
                            .OffFloor = .OffFloor + BoxScores(i, j).OffFloor
                            .DrivesFaced = .DrivesFaced + BoxScores(i, j).DrivesFaced
                            .DrivesStopped = .DrivesStopped + BoxScores(i, j).DrivesStopped
                            .ShotsFaced = .ShotsFaced + BoxScores(i, j).ShotsFaced
                            .PointsAllowed = .PointsAllowed + BoxScores(i, j).PointsAllowed
                            .TOForced = .TOForced + BoxScores(i, j).TOForced
                            .Charges = .Charges + BoxScores(i, j).Charges
                            .Techs = .Techs + BoxScores(i, j).Techs
                        End With
                    Next j
                Next i

                ' Overall and head-to-head standings only, followed by the same WinPct
                ' recalculation.
                If Game.ScoreHome > Game.ScoreAway Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Wins = TeamList.Item(Teams(0).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Losses = TeamList.Item(Teams(1).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamW(TeamList.Item(Teams(0).TeamID).GetvsTeamW(Teams(1).TeamID) + 1, Teams(1).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamL(TeamList.Item(Teams(1).TeamID).GetvsTeamL(Teams(0).TeamID) + 1, Teams(0).TeamID)
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Wins = TeamList.Item(Teams(1).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Losses = TeamList.Item(Teams(0).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamW(TeamList.Item(Teams(1).TeamID).GetvsTeamW(Teams(0).TeamID) + 1, Teams(0).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamL(TeamList.Item(Teams(0).TeamID).GetvsTeamL(Teams(1).TeamID) + 1, Teams(1).TeamID)
                End If
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(0).TeamID).WinPct = CShort(TeamList.Item(Teams(0).TeamID).Wins / (TeamList.Item(Teams(0).TeamID).Wins + TeamList.Item(Teams(0).TeamID).Losses) * 1000)
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(1).TeamID).WinPct = CShort(TeamList.Item(Teams(1).TeamID).Wins / (TeamList.Item(Teams(1).TeamID).Wins + TeamList.Item(Teams(1).TeamID).Losses) * 1000)
                ' On GameDate 334 the winner gets TeamSecondTournChamps and the coach's
                ' SecondTournChamps.
                If League.GameDate = 334 Then
                    If Game.ScoreHome > Game.ScoreAway Then
                        TeamList.Item(tempHome).TeamSecondTournChamps = TeamList.Item(tempHome).TeamSecondTournChamps + 1
                        CoachList.Item(TeamList.Item(tempHome).GetCoachID(1)).SecondTournChamps = CoachList.Item(TeamList.Item(tempHome).GetCoachID(1)).SecondTournChamps + 1
                        ' Reported to C2AA1 with round code 91 and the winner first.
                        C2AA1(tempHome, tempVis, 91, Game.ScoreHome, Game.ScoreAway)
                    Else
                        TeamList.Item(tempVis).TeamSecondTournChamps = TeamList.Item(tempVis).TeamSecondTournChamps + 1
                        CoachList.Item(TeamList.Item(tempVis).GetCoachID(1)).SecondTournChamps = CoachList.Item(TeamList.Item(tempVis).GetCoachID(1)).SecondTournChamps + 1
                        C2AA1(tempVis, tempHome, 91, Game.ScoreAway, Game.ScoreHome)
                    End If
                End If
            ElseIf GameType = 32 Or GameType = 62 Then
                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame = PlayerList.Item(TeamRosters(POTGArray(2), POTGArray(POTGArray(2))).PlayerID).PlayerOfGame + 1
                ' GameType 32 or 62 adds to Tourn3StatsList, with the same limits as the other
                ' tournament branches.
                LeagueID = League.SeasonID

                ' Same per-player accumulation as the other tournament branches, now into
                ' Tourn3StatsList.
                For i = 0 To 1
                    For j = 1 To Teams(i).NumPlayers
                        'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        With Tourn3StatsList.Item(TeamRosters(i, j).PlayerID)
                            TempID = 0
                            If BoxScores(i, j).SecondsPlayed > 0 Then
                                BoxScores(i, j).GamesPlayedIn = 1
                                If BoxScores(i, j).SecondsPlayed > 60 Then
                                    .Minutes = .Minutes + Int(BoxScores(i, j).SecondsPlayed / 60)
                                Else
                                    .Minutes = .Minutes + 1
                                End If
                            End If
                            ' Appearances and starts follow the rule used in every stat table.
                            .G = .G + BoxScores(i, j).GamesPlayedIn
                            .GS = .GS + BoxScores(i, j).GamesStarted
                            .FGA = .FGA + BoxScores(i, j).FGA
                            .FGM = .FGM + BoxScores(i, j).FGM
                            If .FGA > 0 Then .FGPct = .FGM / .FGA
                            .FTA = .FTA + BoxScores(i, j).FTA
                            .FTM = .FTM + BoxScores(i, j).FTM
                            If .FTA > 0 Then .FTPct = .FTM / .FTA
                            .FG3PA = .FG3PA + BoxScores(i, j).FGA3
                            .FG3PM = .FG3PM + BoxScores(i, j).FGM3
                            If .FG3PA > 0 Then .FG3PPct = .FG3PM / .FG3PA

                            .Points = .Points + BoxScores(i, j).Points
                            .Assists = .Assists + BoxScores(i, j).Assists
                            .ORebs = .ORebs + BoxScores(i, j).ORebs
                            .DRebs = .DRebs + BoxScores(i, j).DRebs
                            .Steals = .Steals + BoxScores(i, j).Steals
                            .Blocks = .Blocks + BoxScores(i, j).Blocks
                            .Turnovers = .Turnovers + BoxScores(i, j).Turnovers
                            .Fouls = .Fouls + BoxScores(i, j).Fouls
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
                            ' The disqualification and double/triple-double rules are unchanged
                            ' from the other tables.
                            If BoxScores(i, j).Fouls = 5 Then .DQ = .DQ + 1
                            If BoxScores(i, j).Points >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).ORebs + BoxScores(i, j).DRebs >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Assists >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Steals >= 10 Then TempID = TempID + 1
                            If BoxScores(i, j).Blocks >= 10 Then TempID = TempID + 1
                            If TempID = 2 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                            ElseIf TempID >= 3 Then
                                .DoubleDoubles = .DoubleDoubles + 1
                                .TripleDoubles = .TripleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).DoubleDoubles + 1
                                'UPGRADE_WARNING: Couldn't resolve default property of object CurPlayer(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                                PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles = PlayerList.Item(TeamRosters(i, j).PlayerID).TripleDoubles + 1
                            End If

                            .FGIA = .FGIA + BoxScores(i, j).FGIA
                            .FGIM = .FGIM + BoxScores(i, j).FGIM
                            .FGJA = .FGJA + BoxScores(i, j).FGJA
                            .FGJM = .FGJM + BoxScores(i, j).FGJM
                            .Touches = .Touches + BoxScores(i, j).Touches
                            .OnFloor = .OnFloor + BoxScores(i, j).OnFloor
                            .OffFloor = .OffFloor + BoxScores(i, j).OffFloor
                            .DrivesFaced = .DrivesFaced + BoxScores(i, j).DrivesFaced
                            .DrivesStopped = .DrivesStopped + BoxScores(i, j).DrivesStopped
                            .ShotsFaced = .ShotsFaced + BoxScores(i, j).ShotsFaced
                            .PointsAllowed = .PointsAllowed + BoxScores(i, j).PointsAllowed
                            .TOForced = .TOForced + BoxScores(i, j).TOForced
                            .Charges = .Charges + BoxScores(i, j).Charges
                            .Techs = .Techs + BoxScores(i, j).Techs
                        End With
                    Next j
                Next i

                ' Overall and head-to-head standings, then WinPct, exactly as in the other
                ' tournament branches.
                If Game.ScoreHome > Game.ScoreAway Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Wins = TeamList.Item(Teams(0).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Losses = TeamList.Item(Teams(1).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamW(TeamList.Item(Teams(0).TeamID).GetvsTeamW(Teams(1).TeamID) + 1, Teams(1).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamL(TeamList.Item(Teams(1).TeamID).GetvsTeamL(Teams(0).TeamID) + 1, Teams(0).TeamID)
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).Wins = TeamList.Item(Teams(1).TeamID).Wins + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).Losses = TeamList.Item(Teams(0).TeamID).Losses + 1
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(1).TeamID).SetvsTeamW(TeamList.Item(Teams(1).TeamID).GetvsTeamW(Teams(0).TeamID) + 1, Teams(0).TeamID)
                    'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    TeamList.Item(Teams(0).TeamID).SetvsTeamL(TeamList.Item(Teams(0).TeamID).GetvsTeamL(Teams(1).TeamID) + 1, Teams(1).TeamID)
                End If
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(0).TeamID).WinPct = CShort(TeamList.Item(Teams(0).TeamID).Wins / (TeamList.Item(Teams(0).TeamID).Wins + TeamList.Item(Teams(0).TeamID).Losses) * 1000)
                'UPGRADE_WARNING: Couldn't resolve default property of object CurTeam(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                TeamList.Item(Teams(1).TeamID).WinPct = CShort(TeamList.Item(Teams(1).TeamID).Wins / (TeamList.Item(Teams(1).TeamID).Wins + TeamList.Item(Teams(1).TeamID).Losses) * 1000)
                ' On GameDate 333 the winner gets TeamThirdTournChamps and the coach's
                ' ThirdTournChamps.
                If League.GameDate = 333 Then
                    If Game.ScoreHome > Game.ScoreAway Then
                        TeamList.Item(tempHome).TeamThirdTournChamps = TeamList.Item(tempHome).TeamThirdTournChamps + 1
                        CoachList.Item(TeamList.Item(tempHome).GetCoachID(1)).ThirdTournChamps = CoachList.Item(TeamList.Item(tempHome).GetCoachID(1)).ThirdTournChamps + 1
                        ' Reported to C2AA1 with round code 92 and the winner first.
                        C2AA1(tempHome, tempVis, 92, Game.ScoreHome, Game.ScoreAway)
                    Else
                        TeamList.Item(tempVis).TeamThirdTournChamps = TeamList.Item(tempVis).TeamThirdTournChamps + 1
                        CoachList.Item(TeamList.Item(tempVis).GetCoachID(1)).ThirdTournChamps = CoachList.Item(TeamList.Item(tempVis).GetCoachID(1)).ThirdTournChamps + 1
                        C2AA1(tempVis, tempHome, 92, Game.ScoreAway, Game.ScoreHome)
                    End If
                End If

            End If

            'UPGRADE_WARNING: Couldn't resolve default property of object GameDone.EndGameCalled. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Game.EndGameCalled = True
            ' The game story is built only after the flag is set and every table has been updated,
            ' so it reads final data; only scheduled games (GameType > 0) get one.
            If GameType > 0 Then MakeGameStory(League.GameDate, GamePlayedID)
            ' Set on every first call, whatever the GameType.
            g_iProgress = 1
        End If
    End Sub
	
End Class
