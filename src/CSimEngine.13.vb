' Closes out a simulated game. FinishGame first folds the final on-court lines back into the
' per-game roster arrays, picks each team's player of the game and stores the period scores. For
' GameType above zero it then writes the result into the day's schedule entry, each player's game
' log, career highs, injuries and coach records, and adds the box score to the season or
' tournament stat list that GameType selects. GameTeams(0) and its arrays are treated as home and
' GameTeams(1) as visitor throughout, and a tied score falls to the visitor side of every winner
' test. GameStatus.EndGameCalled is checked on entry and set once the work is done, so a second
' call returns at once before the story is built and the game log is closed or deleted.
Option Strict Off
Option Explicit On

Partial Public Class CSimEngine

	Private Sub FinishGame()

        Dim team As Short
        Dim p1 As Short
        Dim p2 As Short
        Dim pl As Short
        Dim player As Short
        Dim period As Short
        ' hpog(0) and hpog(1) hold each team's player-of-the-game roster slot and hpog(2) holds
        ' the winning team's index, 0 or 1. That makes GamePlayers(hpog(2), hpog(hpog(2))) the
        ' overall player of the game; for example, a visitor win gives hpog(2) = 1 and so
        ' GamePlayers(1, hpog(1)).
        Dim hpog(2) As Short
        Dim homeTeamID As Short
        Dim v As Short
        Dim playerpog As Short
        Dim bestpog As Short
        Dim pogplayer As Short
        Dim seasonnum As Short
        Dim mostpoints As Short
        ' Despite their names, j, hpwin and startpos are used below as the roster slots of the
        ' home team's points, assists and rebounds leaders.
        Dim j As Short
        Dim hpwin As Short
        Dim startpos As Short
        Dim visPointsLeader As Short
        Dim visAssistsLeader As Short
        Dim visReboundsLeader As Short
        ' Counts how many of points, total rebounds, assists, steals and blocks reached 10 or more
        ' for the current player; it is reset to 0 for each player in every stat branch.
        Dim tenPlusCategories As Short
        ' Only set inside the schedule loop when Tournament is true and the matching entry is
        ' found; while it is 0, none of the tournament champion branches below can match.
        Dim NumTournGame As Short

        ' homeTeamID and v hold HomeID and VisitorID for the tournament and championship calls. The rest
        ' of the method treats GameTeam(0) as home and GameTeam(1) as visitor.
        homeTeamID = HomeID
        v = VisitorID

        'if we pressed end game early, huge issues arrise
        If GameStatus.EndGameCalled = True Then Exit Sub

        ' The day-schedule form is only updated for scheduled game types; GameType 0 skips all UI
        ' work here and every record update below.
        If GameType > 0 Then
            frmDaySchedule.DisplayDaysGames()
            frmDaySchedule.labAwayScore.Text = CStr(GameStatus.ScoreAway)
            frmDaySchedule.labHomeScore.Text = CStr(GameStatus.ScoreHome)
            ' Strict comparison, so a tie paints the away score and team name yellow.
            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                frmDaySchedule.labHomeScore.ForeColor = Color.Yellow
                frmDaySchedule.labHomeTeam.ForeColor = Color.Yellow
            Else
                frmDaySchedule.labAwayScore.ForeColor = Color.Yellow
                frmDaySchedule.labAwayTeam.ForeColor = Color.Yellow
            End If
            PSDoevents()
        End If

        GameStatus.IsDeadball = True

        '- all players who were at time of final score have the final stats entered
        '- all players which are sitting on the bench currently, but have been subbed
        'in during the game and did not play (not in MinutesPlayed) will also have their
        'Game Stats in the PlayerGameStats array updated since one is blank.

        'go through both teams, the first 5 players, and update their game stats
        For team = 0 To 1
            ' Roster slots and court slots don't line up, so each roster player is matched to a
            ' court slot by PlayerID; bench players find no match and keep the records already
            ' stored in GamePlayers and GamePlayerStats.
            For p1 = 1 To GameTeams(team).NumPlayers
                For p2 = 1 To 5
                    If GamePlayers(team, p1).PlayerID = OnCourt(team, p2).PlayerID Then
                        ' Both the player record and the stat record are overwritten from the
                        ' court arrays, so any change made to a player while on the floor reaches
                        ' the per-game arrays that every later step reads.
                        GamePlayers(team, p1) = OnCourt(team, p2)
                        GamePlayerStats(team, p1) = OnCourtStats(team, p2)
                    End If
                Next p2
            Next p1
        Next team

        'determine Player of the Game
        For team = 0 To 1
            ' bestpog starts at 0 for each team and the test is strictly greater, so the first
            ' player to reach the top score keeps it on a tie and a player scoring 0 is never
            ' picked.
            bestpog = 0
            For p1 = 1 To GameTeams(team).NumPlayers
                playerpog = 0
                ' Player-of-the-game score: double points, steals and blocks, plus rebounds and
                ' assists. For example, 20 points, 3 offensive and 5 defensive rebounds, 4
                ' assists, 2 steals and 1 block give 40 + 3 + 5 + 4 + 4 + 2 = 58.
                playerpog = (GamePlayerStats(team, p1).Points * 2) + GamePlayerStats(team, p1).ORebs + GamePlayerStats(team, p1).DRebs + GamePlayerStats(team, p1).Assists + (GamePlayerStats(team, p1).Steals * 2) + (GamePlayerStats(team, p1).Blocks * 2)
                If playerpog > bestpog Then
                    pogplayer = p1
                    bestpog = playerpog
                End If
            Next p1
            'hpog(team) is the ordinal number - the 1-23 or whatever - of the team's POG
            hpog(team) = pogplayer
        Next team
        'hpog(2) is the winning team
        If GameStatus.ScoreHome > GameStatus.ScoreAway Then
            ' Home is the winner only when strictly ahead; a level score sets the visitor as
            ' winner.
            hpog(2) = 0
        Else
            hpog(2) = 1
        End If

        'this values are kept track of for frmGameOptions and Quick Lookup Screens
        'these can be different per game situation
        'updated MAY 32006
        If GameStatus.Half <= 2 Then
            ' Regulation halves land in slots 5 and 10, the same slots later read as the
            ' first-half and second-half scores; for example, Half = 2 writes the final into slot
            ' 10.
            GameStatus.HomeScore(GameStatus.Half * 5) = GameStatus.ScoreHome
            GameStatus.VisitorScore(GameStatus.Half * 5) = GameStatus.ScoreAway
        ElseIf GameStatus.Half <= 7 Then
            ' Half values 3 to 7 map to slots 11 to 15; for example, Half = 4 gives (4 - 2) + 10 =
            ' 12. These are the slots scanned later for the overtime total.
            GameStatus.HomeScore(((GameStatus.Half - 2) + 10)) = GameStatus.ScoreHome
            GameStatus.VisitorScore(((GameStatus.Half - 2) + 10)) = GameStatus.ScoreAway
        Else
            ' Any Half above 7 shares slot 15, so only the last such period's score is kept there.
            GameStatus.HomeScore(15) = GameStatus.ScoreHome
            GameStatus.VisitorScore(15) = GameStatus.ScoreAway
        End If

        'End Of Original Game Simulation

        If GameType > 0 Then
            'check for highs
            For team = 0 To 1
                For p1 = 1 To GameTeams(team).NumPlayers
                    ' Career highs are only replaced when this game's figure is strictly larger;
                    ' rebounds are compared as offensive plus defensive, and an equal game leaves
                    ' the stored high alone.
                    If GamePlayerStats(team, p1).Points > PlayerList.Item(GamePlayers(team, p1).PlayerID).HighPoints Then
                        PlayerList.Item(GamePlayers(team, p1).PlayerID).HighPoints = GamePlayerStats(team, p1).Points
                    End If
                    If GamePlayerStats(team, p1).ORebs + GamePlayerStats(team, p1).DRebs > PlayerList.Item(GamePlayers(team, p1).PlayerID).HighRebounds Then
                        PlayerList.Item(GamePlayers(team, p1).PlayerID).HighRebounds = GamePlayerStats(team, p1).ORebs + GamePlayerStats(team, p1).DRebs
                    End If
                    If GamePlayerStats(team, p1).Assists > PlayerList.Item(GamePlayers(team, p1).PlayerID).HighAssists Then
                        PlayerList.Item(GamePlayers(team, p1).PlayerID).HighAssists = GamePlayerStats(team, p1).Assists
                    End If
                    If GamePlayerStats(team, p1).Steals > PlayerList.Item(GamePlayers(team, p1).PlayerID).HighSteals Then
                        PlayerList.Item(GamePlayers(team, p1).PlayerID).HighSteals = GamePlayerStats(team, p1).Steals
                    End If
                    If GamePlayerStats(team, p1).Blocks > PlayerList.Item(GamePlayers(team, p1).PlayerID).HighBlocks Then
                        PlayerList.Item(GamePlayers(team, p1).PlayerID).HighBlocks = GamePlayerStats(team, p1).Blocks
                    End If
                Next p1
            Next team

            '-determine in-game game leaders (highest scorer, assist leader, and rebound)
            'for each team
            'MAY 2006

            'This is only used to update the schedule at the end of the game

            mostpoints = 0
            ' Home points leader. The strict greater-than keeps the earliest roster slot when two
            ' players tie for the most points.
            For p1 = 1 To GameTeams(0).NumPlayers
                If GamePlayerStats(0, p1).Points > mostpoints Then
                    mostpoints = GamePlayerStats(0, p1).Points
                    j = p1
                End If
            Next p1

            mostpoints = 0
            ' mostpoints is reused as the running best for assists; it must be reset to 0 before
            ' each pass or the previous category's total would carry over as the bar to beat.
            For p1 = 1 To GameTeams(0).NumPlayers
                If GamePlayerStats(0, p1).Assists > mostpoints Then
                    mostpoints = GamePlayerStats(0, p1).Assists
                    hpwin = p1
                End If
            Next p1
            mostpoints = 0
            For p1 = 1 To GameTeams(0).NumPlayers
                ' Rebound leader is judged on offensive plus defensive rebounds combined; for
                ' example, 4 + 7 = 11 beats a player with 10 defensive and 0 offensive.
                If GamePlayerStats(0, p1).ORebs + GamePlayerStats(0, p1).DRebs > mostpoints Then
                    mostpoints = GamePlayerStats(0, p1).ORebs + GamePlayerStats(0, p1).DRebs
                    startpos = p1
                End If
            Next p1

            'this is for stats on Scoreboard
            mostpoints = 0
            ' Visitor leaders go to visPointsLeader (points), visAssistsLeader (assists) and visReboundsLeader (rebounds), with the same
            ' tie and zero rules as the home loops.
            For p1 = 1 To GameTeams(1).NumPlayers
                If GamePlayerStats(1, p1).Points > mostpoints Then
                    mostpoints = GamePlayerStats(1, p1).Points
                    visPointsLeader = p1
                End If
            Next p1
            mostpoints = 0
            For p1 = 1 To GameTeams(1).NumPlayers
                If GamePlayerStats(1, p1).Assists > mostpoints Then
                    mostpoints = GamePlayerStats(1, p1).Assists
                    visAssistsLeader = p1
                End If
            Next p1
            mostpoints = 0
            For p1 = 1 To GameTeams(1).NumPlayers
                If GamePlayerStats(1, p1).ORebs + GamePlayerStats(1, p1).DRebs > mostpoints Then
                    mostpoints = GamePlayerStats(1, p1).ORebs + GamePlayerStats(1, p1).DRebs
                    visReboundsLeader = p1
                End If
            Next p1

            ' The schedule for the day is found with League.GameDate - 196 as the ScheduleList
            ' index, the same value later stored in each clsGameStat.GameDate. The entry must
            ' match both the home and visitor TeamID in that order, so a pairing stored the other
            ' way round is not updated.
            For pl = 1 To ScheduleList(League.GameDate - 196).Count
                If (ScheduleList(League.GameDate - 196).Item(pl).Home = GameTeams(0).TeamID) And _
                    (ScheduleList(League.GameDate - 196).Item(pl).Visitor = GameTeams(1).TeamID) Then

                    ' The tournament number is captured from the schedule entry so the champion
                    ' check near the end of the season branch can pair it with a game date.
                    If Tournament Then NumTournGame = ScheduleList(League.GameDate - 196).Item(pl).TournamentNumber
                    ScheduleList(League.GameDate - 196).Item(pl).HomeScore = GameStatus.ScoreHome
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorScore = GameStatus.ScoreAway

                    ' Ranks are copied as they stand at the end of this game, before any record
                    ' change made later in this method.
                    ScheduleList(League.GameDate - 196).Item(pl).HomeRank = GameTeams(0).Rank
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorRank = GameTeams(1).Rank

                    ' Uses the winning team's player of the game only; the losing team's pick in
                    ' hpog is not stored.
                    ScheduleList(League.GameDate - 196).Item(pl).POTG = GamePlayers(hpog(2), hpog(hpog(2))).PlayerID

                    'this is for stats on Scoreboard
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorHighPointsPlayer = GamePlayers(1, visPointsLeader).PlayerID
                    ' Visitor leaders' values are re-read from GamePlayerStats by the slots found
                    ' above, so the stored figure always belongs to the stored player.
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorHighPoints = GamePlayerStats(1, visPointsLeader).Points

                    ScheduleList(League.GameDate - 196).Item(pl).VisitorHighReboundsPlayer = GamePlayers(1, visReboundsLeader).PlayerID
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorHighRebounds = GamePlayerStats(1, visReboundsLeader).ORebs + GamePlayerStats(1, visReboundsLeader).DRebs

                    ScheduleList(League.GameDate - 196).Item(pl).VisitorHighAssistsPlayer = GamePlayers(1, visAssistsLeader).PlayerID
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorHighAssists = GamePlayerStats(1, visAssistsLeader).Assists

                    ScheduleList(League.GameDate - 196).Item(pl).HomeHighPointsPlayer = GamePlayers(0, j).PlayerID
                    ScheduleList(League.GameDate - 196).Item(pl).HomeHighPoints = GamePlayerStats(0, j).Points

                    ScheduleList(League.GameDate - 196).Item(pl).HomeHighReboundsPlayer = GamePlayers(0, startpos).PlayerID
                    ScheduleList(League.GameDate - 196).Item(pl).HomeHighRebounds = GamePlayerStats(0, startpos).ORebs + GamePlayerStats(0, startpos).DRebs

                    ScheduleList(League.GameDate - 196).Item(pl).HomeHighAssistsPlayer = GamePlayers(0, hpwin).PlayerID
                    ScheduleList(League.GameDate - 196).Item(pl).HomeHighAssists = GamePlayerStats(0, hpwin).Assists

                    ' First-half and second-half entries come from slots 5 and 10, which hold the
                    ' running score when each half was recorded, not the points scored within the
                    ' half.
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorH1 = GameStatus.VisitorScore(5)
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorH2 = GameStatus.VisitorScore(10)
                    ' Overtime is only looked at if slot 11 was written. The scan stops at the
                    ' first empty slot and stores the slot before it; for example, slots 11 = 80,
                    ' 12 = 88 and 13 = 0 give VisitorOT = 88. If slots 11 to 15 are all nonzero,
                    ' the loop ends without assigning VisitorOT.
                    If GameStatus.VisitorScore(11) <> 0 Then
                        For period = 11 To 15
                            If GameStatus.VisitorScore(period) = 0 Then
                                ScheduleList(League.GameDate - 196).Item(pl).VisitorOT = GameStatus.VisitorScore(period - 1)
                                Exit For
                            End If
                        Next period
                    End If

                    ' Same half and overtime rules as the visitor block above, applied to the home
                    ' score slots.
                    ScheduleList(League.GameDate - 196).Item(pl).HomeH1 = GameStatus.HomeScore(5)
                    ScheduleList(League.GameDate - 196).Item(pl).HomeH2 = GameStatus.HomeScore(10)
                    If GameStatus.HomeScore(11) <> 0 Then
                        For period = 11 To 15
                            If GameStatus.HomeScore(period) = 0 Then
                                ScheduleList(League.GameDate - 196).Item(pl).HomeOT = GameStatus.HomeScore(period - 1)
                                Exit For
                            End If
                        Next period
                    End If

                    ' Slots 1 to 9 of each score array are handed to the schedule entry under the
                    ' same index, one call per side per slot.
                    For period = 1 To 9
                        ScheduleList(League.GameDate - 196).Item(pl).SetHomeInc(GameStatus.HomeScore(period), period)
                        ScheduleList(League.GameDate - 196).Item(pl).SetVisitorInc(GameStatus.VisitorScore(period), period)
                    Next period

                    ' Entry 10 is given the final score rather than slot 10 of the arrays, so it
                    ' reflects the end of the game even when overtime was played.
                    ScheduleList(League.GameDate - 196).Item(pl).SetHomeInc(GameStatus.ScoreHome, 10)
                    ScheduleList(League.GameDate - 196).Item(pl).SetVisitorInc(GameStatus.ScoreAway, 10)

                    ScheduleList(League.GameDate - 196).Item(pl).LeadChanges = GameStatus.LeadChanges
                    ScheduleList(League.GameDate - 196).Item(pl).Ties = GameStatus.Ties

                    'gen game stats import
                    ScheduleList(League.GameDate - 196).Item(pl).HomePointsInPaint = GameTeams(0).PointsInPaint
                    ' Team totals gathered during the game are copied as-is from GameTeams into
                    ' the schedule entry, home first and then visitor.
                    ScheduleList(League.GameDate - 196).Item(pl).HomeSecondChancePoints = GameTeams(0).SecondChancePoints
                    ScheduleList(League.GameDate - 196).Item(pl).HomeFastBreakPoints = GameTeams(0).FastBreakPoints
                    ScheduleList(League.GameDate - 196).Item(pl).HomeBiggestLead = GameTeams(0).BiggestLead
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorPointsInPaint = GameTeams(1).PointsInPaint
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorSecondChancePoints = GameTeams(1).SecondChancePoints
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorFastBreakPoints = GameTeams(1).FastBreakPoints
                    ScheduleList(League.GameDate - 196).Item(pl).VisitorBiggestLead = GameTeams(1).BiggestLead

                    ' Setting the loop variable to Count makes the following Next step past the
                    ' end, so only the first matching schedule entry is updated.
                    pl = ScheduleList(League.GameDate - 196).Count

                End If
            Next pl

            ' A new clsGameStat is created for every player inside the loop below; reusing one
            ' instance would leave every player's list holding a reference to the same object,
            ' which would end up with the last player's figures.
            Dim gs As New clsGameStat

            '*************************************************************
            'this populates the gamestatlist per player
            '************************************************************
            For team = 0 To 1 'for each team
                For player = 1 To GameTeams(team).NumPlayers
                    gs = New clsGameStat

                    gs.PlayerID = GamePlayers(team, player).PlayerID
                    ' Stored with the same date index used to look up the schedule above, so game
                    ' logs and schedule entries line up.
                    gs.GameDate = League.GameDate - 196
                    gs.SetGameID(GamePlayedID)
                    gs.SetTeam(GameTeams(team).SchoolName)
                    gs.TeamID = GameTeams(team).TeamID
                    If team = 0 Then
                        gs.SetOpponent(GameTeams(1).SchoolName)
                        gs.OpponentID = GameTeams(1).TeamID
                    Else
                        gs.SetOpponent(GameTeams(0).SchoolName)
                        gs.OpponentID = GameTeams(0).TeamID
                    End If
                    'NOTE: this will work, but if a team is host every game, is always the home team
                    'NOTE: to determine 'home' et al (neutral sites), Visitor comes first
                    gs.HomeID = GameTeams(0).TeamID
                    gs.VisitorID = GameTeams(1).TeamID
                    ' Seconds are turned into whole minutes by truncation, with any playing time
                    ' of a minute or less counted as 1. For example, 150 seconds gives Int(2.5) =
                    ' 2, 45 seconds gives 1, and 0 gives 0.
                    If GamePlayerStats(team, player).SecondsPlayed > 60 Then
                        gs.Minutes = Int(GamePlayerStats(team, player).SecondsPlayed / 60)
                    ElseIf GamePlayerStats(team, player).SecondsPlayed > 0 Then
                        gs.Minutes = 1
                    Else
                        gs.Minutes = 0
                    End If
                    gs.FGA = GamePlayerStats(team, player).FGA
                    gs.FGM = GamePlayerStats(team, player).FGM
                    gs.FTA = GamePlayerStats(team, player).FTA
                    gs.FTM = GamePlayerStats(team, player).FTM
                    gs.FG3PA = GamePlayerStats(team, player).FGA3
                    gs.FG3PM = GamePlayerStats(team, player).FGM3
                    gs.Points = GamePlayerStats(team, player).Points
                    gs.ORebs = GamePlayerStats(team, player).ORebs
                    gs.DRebs = GamePlayerStats(team, player).DRebs
                    gs.Assists = GamePlayerStats(team, player).Assists
                    gs.Steals = GamePlayerStats(team, player).Steals
                    gs.Blocks = GamePlayerStats(team, player).Blocks
                    gs.Turnovers = GamePlayerStats(team, player).Turnovers
                    gs.Fouls = GamePlayerStats(team, player).Fouls
                    gs.Position = GamePlayers(team, player).Position
                    ' Starter and Rookie are only ever set to True here; a new clsGameStat
                    ' otherwise keeps whatever default the class gives them.
                    If GamePlayerStats(team, player).GamesStarted = 1 Then
                        gs.Starter = True
                    End If
                    If GamePlayers(team, player).Experience = 0 Then
                        gs.Rookie = True
                    End If
                    gs.StartingPosition = GamePlayerStats(team, player).StartingPosition

                    ' Each player's game line is appended to that player's own list in PlayerList,
                    ' keyed by PlayerID; this runs for every player in the per-game arrays,
                    ' whether or not they played.
                    PlayerList.Item(GamePlayers(team, player).PlayerID).clsGameStatsList.Add(gs)
                Next player
            Next team


            'Do injury check here
            'improved injury logic to exclude players from being possibly hurt more than once
            For team = 0 To 1
                ' Runs after every game line above has been added, so the injury routines see this
                ' game's entries already in each player's list.
                For pl = 1 To GameTeams(team).NumPlayers
                    Dim bInjured As Boolean = False
                    ' A player whose endurance rating is 0 and whose InjuryID is below 51 goes to
                    ' InGameInjury; everyone else is only considered for a post-game injury.
                    If GamePlayers(team, pl).Rating_Endurance = 0 And GamePlayers(team, pl).InjuryID < 51 Then
                        InGameInjury(team, pl)
                    Else
                        'first gets the injury status
                        If (PlayerList.Item(GamePlayers(team, pl).PlayerID).TimeInjured = 0) Then
                            ' PostGameInjury is only called for players whose TimeInjured is still
                            ' 0, and its True result is what triggers LongTermInjury for the same
                            ' team and slot.
                            bInjured = PostGameInjury(team, pl)

                            If bInjured = True Then
                                'call subroutine to set Player's details in gamestat list
                                LongTermInjury(team, pl)

                            End If

                        End If
                    End If
                Next pl
            Next team

            ' Called after the schedule entry, game lines, highs and injuries are all in place,
            ' and before coach records change.
            sim_FinishGameRecords()

            ' GetCoachID(1) selects the coach credited with the result; on a tie the visitor's
            ' coach gets the win and the home coach the loss.
            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                CoachList.Item(TeamList.Item(GameTeams(0).TeamID).GetCoachID(1)).CoachWins += 1
                CoachList.Item(TeamList.Item(GameTeams(1).TeamID).GetCoachID(1)).CoachLosses += 1
            Else
                CoachList.Item(TeamList.Item(GameTeams(1).TeamID).GetCoachID(1)).CoachWins += 1
                CoachList.Item(TeamList.Item(GameTeams(0).TeamID).GetCoachID(1)).CoachLosses += 1
            End If

            ' Runs after the coach win and loss counts have been updated for this game.
            PostGameCoachingEffect()

        End If  'if (gametype > 0) then

        '-------------------------------------------------
        'Big 12 Schedule Games Are Here
        If (GameType = 1) Or (GameType = 4) Then

            ' Credits the overall player of the game, the winning team's pick, with one more
            ' award.
            PlayerList.Item(GamePlayers(hpog(2), hpog(hpog(2))).PlayerID).PlayerOfGame += 1
            seasonnum = League.SeasonID
            ' Called before the win and loss counts below are changed for this game.
            PostGameTeamRecord()

            For team = 0 To 1
                For pl = 1 To GameTeams(team).NumPlayers
                    Dim oCS As clsStat
                    ' The clsStat object is taken from CurrentStatsList by PlayerID and changed in
                    ' place, so every += below updates the season totals held in that list.
                    oCS = CurrentStatsList.Item(GamePlayers(team, pl).PlayerID)
                    'peice of code that increments a players "games" category, only if the
                    'player played in that game and
                    'adds the current game stats to the CURRENT SEASON stats
                    'for that specific player
                    tenPlusCategories = 0
                    ' GamesPlayedIn is only set to 1 for players with playing time; its value,
                    ' whatever it is, is what gets added to the games count below, so a player
                    ' with no seconds adds only what GamesPlayedIn already held.
                    If GamePlayerStats(team, pl).SecondsPlayed > 0 Then
                        GamePlayerStats(team, pl).GamesPlayedIn = 1

                        ' Same minute rule as the game line: more than 60 seconds is truncated to
                        ' whole minutes, and 1 to 60 seconds counts as 1.
                        If GamePlayerStats(team, pl).SecondsPlayed > 60 Then
                            oCS.Minutes += Int(GamePlayerStats(team, pl).SecondsPlayed / 60)
                        Else : oCS.Minutes += 1
                        End If

                        'increments the matching player's week game total
                        'week count
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).WeekG += 1
                        'month count
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).MonthG += 1
                    End If

                    oCS.G += GamePlayerStats(team, pl).GamesPlayedIn
                    oCS.GS += GamePlayerStats(team, pl).GamesStarted
                    oCS.FGA += GamePlayerStats(team, pl).FGA
                    oCS.FGM += GamePlayerStats(team, pl).FGM
                    ' Percentages are recomputed from the running totals rather than from this
                    ' game, and only when attempts exist, which avoids a division by zero; for
                    ' example, 45 made of 100 attempted gives 0.45.
                    If oCS.FGA > 0 Then oCS.FGPct = CDbl(oCS.FGM) / CDbl(oCS.FGA)
                    oCS.FTA += GamePlayerStats(team, pl).FTA
                    oCS.FTM += GamePlayerStats(team, pl).FTM
                    If oCS.FTA > 0 Then oCS.FTPct = CDbl(oCS.FTM) / CDbl(oCS.FTA)
                    oCS.FG3PA += GamePlayerStats(team, pl).FGA3
                    oCS.FG3PM += GamePlayerStats(team, pl).FGM3
                    If oCS.FG3PA > 0 Then oCS.FG3PPct = CDbl(oCS.FG3PM) / CDbl(oCS.FG3PA)
                    oCS.Points += GamePlayerStats(team, pl).Points
                    oCS.Assists += GamePlayerStats(team, pl).Assists
                    oCS.ORebs += GamePlayerStats(team, pl).ORebs
                    oCS.DRebs += GamePlayerStats(team, pl).DRebs
                    oCS.Steals += GamePlayerStats(team, pl).Steals
                    oCS.Blocks += GamePlayerStats(team, pl).Blocks
                    oCS.Turnovers += GamePlayerStats(team, pl).Turnovers
                    oCS.Fouls += GamePlayerStats(team, pl).Fouls
                    ' Averages are season totals divided by games played; for example, 150 points
                    ' over 10 games gives a PPG of 15. Guarded so a player with no games yet is
                    ' left alone.
                    If oCS.G > 0 Then
                        oCS.MPG = CDbl(oCS.Minutes) / CDbl(oCS.G)
                        oCS.PPG = CDbl(oCS.Points) / CDbl(oCS.G)
                        oCS.APG = CDbl(oCS.Assists) / CDbl(oCS.G)
                        oCS.ORPG = CDbl(oCS.ORebs) / CDbl(oCS.G)
                        oCS.dRPG = CDbl(oCS.DRebs) / CDbl(oCS.G)
                        oCS.RPG = CDbl(oCS.ORebs + oCS.DRebs) / CDbl(oCS.G)
                        oCS.SPG = CDbl(oCS.Steals) / CDbl(oCS.G)
                        oCS.BPG = CDbl(oCS.Blocks) / CDbl(oCS.G)
                        oCS.TOPG = CDbl(oCS.Turnovers) / CDbl(oCS.G)
                    End If

                    ' Exactly five fouls counts as one disqualification; the test is equality, not
                    ' five or more.
                    If GamePlayerStats(team, pl).Fouls = 5 Then
                        oCS.DQ += 1
                    End If

                    '----------------------------------------------------
                    ' Triple Doubles.
                    If GamePlayerStats(team, pl).Points >= 10 Then
                        ' Rebounds below are judged on offensive plus defensive combined; the
                        ' other categories are single counts.
                        tenPlusCategories += 1
                    End If
                    If (GamePlayerStats(team, pl).ORebs + GamePlayerStats(team, pl).DRebs) >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Assists >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Steals >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Blocks >= 10 Then
                        tenPlusCategories += 1
                    End If

                    ' tenPlusCategories counts the categories at 10 or more among points, total rebounds,
                    ' assists, steals and blocks. Two counts as a double-double; three or more
                    ' counts as both a double-double and a triple-double. E.g. 12 pts, 11 reb and
                    ' 10 ast gives 3. The PlayerList counters rise in every branch, while the
                    ' clsStat counters rise only in that branch's list.
                    If tenPlusCategories = 2 Then
                        oCS.DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                    ElseIf tenPlusCategories >= 3 Then
                        oCS.DoubleDoubles += 1
                        oCS.TripleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).TripleDoubles += 1
                    End If

                    ' The remaining counters are straight sums of this game into the season
                    ' record, with no derived rate recomputed.
                    oCS.FGIA += GamePlayerStats(team, pl).FGIA
                    oCS.FGIM += GamePlayerStats(team, pl).FGIM

                    oCS.FGJA += GamePlayerStats(team, pl).FGJA
                    oCS.FGJM += GamePlayerStats(team, pl).FGJM

                    oCS.Touches += GamePlayerStats(team, pl).Touches
                    oCS.OnFloor += GamePlayerStats(team, pl).OnFloor
                    oCS.OffFloor += GamePlayerStats(team, pl).OffFloor

                    oCS.DrivesFaced += GamePlayerStats(team, pl).DrivesFaced
                    oCS.DrivesStopped += GamePlayerStats(team, pl).DrivesStopped
                    oCS.ShotsFaced += GamePlayerStats(team, pl).ShotsFaced
                    oCS.PointsAllowed += GamePlayerStats(team, pl).PointsAllowed

                    oCS.TOForced += GamePlayerStats(team, pl).TOForced

                    oCS.Charges += GamePlayerStats(team, pl).Charges
                    oCS.Techs += GamePlayerStats(team, pl).Techs

                    ' WeekScore and MonthScore grow by the same weighted total used for the
                    ' player-of-the-game pick, so a 58-point game line as in the earlier example
                    ' adds 58 to each.
                    PlayerList.Item(GamePlayers(team, pl).PlayerID).WeekScore += (GamePlayerStats(team, pl).Points * 2) + GamePlayerStats(team, pl).Assists + GamePlayerStats(team, pl).ORebs + GamePlayerStats(team, pl).DRebs + (GamePlayerStats(team, pl).Steals * 2) + (GamePlayerStats(team, pl).Blocks * 2)
                    PlayerList.Item(GamePlayers(team, pl).PlayerID).MonthScore += (GamePlayerStats(team, pl).Points * 2) + GamePlayerStats(team, pl).Assists + GamePlayerStats(team, pl).ORebs + GamePlayerStats(team, pl).DRebs + (GamePlayerStats(team, pl).Steals * 2) + (GamePlayerStats(team, pl).Blocks * 2)

                    ' Only clears the local reference; the clsStat object itself stays in
                    ' CurrentStatsList with the updated totals.
                    oCS = Nothing
                Next pl
            Next team

            ',,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,
            'THE REGULAR SEASON WIN - LOSS RECORD IS ENTERED HERE HERE

            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                ' Season record with home and away splits; a tie is booked as a visitor win and a
                ' home loss.
                TeamList.Item(GameTeams(0).TeamID).Wins += 1
                TeamList.Item(GameTeams(1).TeamID).Losses += 1
                TeamList.Item(GameTeams(0).TeamID).HomeWins += 1
                TeamList.Item(GameTeams(1).TeamID).AwayLosses += 1
                ' Head-to-head counts are read for the opponent, increased by 1 and written back;
                ' the setter takes the new count first and the opponent's TeamID second.
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamW(TeamList.Item(GameTeams(0).TeamID).GetvsTeamW(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamL(TeamList.Item(GameTeams(1).TeamID).GetvsTeamL(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
            Else
                TeamList.Item(GameTeams(1).TeamID).Wins += 1
                TeamList.Item(GameTeams(0).TeamID).Losses += 1
                TeamList.Item(GameTeams(1).TeamID).AwayWins += 1
                TeamList.Item(GameTeams(0).TeamID).HomeLosses += 1
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamW(TeamList.Item(GameTeams(1).TeamID).GetvsTeamW(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamL(TeamList.Item(GameTeams(0).TeamID).GetvsTeamL(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
            End If
            ' Win percentage is scaled to thousandths; for example, 7 wins and 3 losses give 7 /
            ' 10 × 1000 = 700. The record was just increased, so the divisor is at least 1.
            TeamList.Item(GameTeams(0).TeamID).WinPct = (TeamList.Item(GameTeams(0).TeamID).Wins / (TeamList.Item(GameTeams(0).TeamID).Wins + TeamList.Item(GameTeams(0).TeamID).Losses)) * 1000
            TeamList.Item(GameTeams(1).TeamID).WinPct = (TeamList.Item(GameTeams(1).TeamID).Wins / (TeamList.Item(GameTeams(1).TeamID).Wins + TeamList.Item(GameTeams(1).TeamID).Losses)) * 1000

            'this determines if CONFERENCE games are counted
            If (TeamList.Item(GameTeams(0).TeamID).ConferenceID = TeamList.Item(GameTeams(1).TeamID).ConferenceID) And ((League.GameDate > 239) And (League.GameDate < 305)) And (ConferenceList.Item(TeamList.Item(GameTeams(0).TeamID).ConferenceID).GetConfAbbrev) <> "Ind" Then 'jan 15 - mar 1, regular season
                ' Conference results count only when both teams share a ConferenceID, the date is
                ' strictly between 239 and 305 (so 240 to 304), and that conference's abbreviation
                ' is not "Ind".
                If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                    TeamList.Item(GameTeams(0).TeamID).ConfWins += 1
                    TeamList.Item(GameTeams(1).TeamID).ConfLosses += 1
                Else
                    TeamList.Item(GameTeams(1).TeamID).ConfWins += 1
                    TeamList.Item(GameTeams(0).TeamID).ConfLosses += 1
                End If
            End If

            ' Each tournament number is paired with exactly one game date; only when both match is
            ' UpdateChampions called, with the tournament number as its third argument.
            If Tournament Then
                If (NumTournGame = 1) And (League.GameDate = 203) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        ' UpdateChampions always receives the winner's ID and score first and the
                        ' loser's second, so the argument order flips with the result.
                        UpdateChampions(homeTeamID, v, 1, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 1, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 2) And (League.GameDate = 204) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 2, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 2, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 3) And (League.GameDate = 204) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 3, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 3, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 4) And (League.GameDate = 207) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 4, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 4, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 5) And (League.GameDate = 211) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 5, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 5, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 6) And (League.GameDate = 225) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 6, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 6, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 7) And (League.GameDate = 232) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 7, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 7, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                ElseIf (NumTournGame = 8) And (League.GameDate = 239) Then
                    If (GameStatus.ScoreHome > GameStatus.ScoreAway) Then
                        UpdateChampions(homeTeamID, v, 8, GameStatus.ScoreHome, GameStatus.ScoreAway)
                    Else
                        UpdateChampions(v, homeTeamID, 8, GameStatus.ScoreAway, GameStatus.ScoreHome)
                    End If
                End If
            End If

            '-------------------------------------------------
            'Conference Tournament Games Are Here

        ElseIf (GameType = 2) Or (GameType = 5) Then

            ' Conference tournament games repeat the season stat steps but write into
            ' Tourn1StatsList, and they skip the week and month game counts, WeekScore,
            ' MonthScore, home and away splits and conference records. Double-doubles and
            ' triple-doubles still reach PlayerList as well.
            PlayerList.Item(GamePlayers(hpog(2), hpog(hpog(2))).PlayerID).PlayerOfGame += 1
            seasonnum = League.SeasonID
            For team = 0 To 1
                For pl = 1 To GameTeams(team).NumPlayers
                    Dim oTS As clsStat
                    ' Changed in place by reference, as with the season list, so the tournament
                    ' totals live in Tourn1StatsList under the player's ID.
                    oTS = Tourn1StatsList.Item(GamePlayers(team, pl).PlayerID)

                    tenPlusCategories = 0

                    If GamePlayerStats(team, pl).SecondsPlayed > 0 Then
                        GamePlayerStats(team, pl).GamesPlayedIn = 1

                        If GamePlayerStats(team, pl).SecondsPlayed > 60 Then
                            oTS.Minutes += Int(GamePlayerStats(team, pl).SecondsPlayed / 60)
                        Else : oTS.Minutes += 1
                        End If

                    End If

                    oTS.G += GamePlayerStats(team, pl).GamesPlayedIn
                    oTS.GS += GamePlayerStats(team, pl).GamesStarted

                    oTS.FGA += GamePlayerStats(team, pl).FGA
                    oTS.FGM += GamePlayerStats(team, pl).FGM
                    If oTS.FGA > 0 Then oTS.FGPct = CDbl(oTS.FGM) / CDbl(oTS.FGA)

                    oTS.FTA += GamePlayerStats(team, pl).FTA
                    oTS.FTM += GamePlayerStats(team, pl).FTM
                    If oTS.FTA > 0 Then oTS.FTPct = CDbl(oTS.FTM) / CDbl(oTS.FTA)

                    oTS.FG3PA += GamePlayerStats(team, pl).FGA3
                    oTS.FG3PM += GamePlayerStats(team, pl).FGM3
                    If oTS.FG3PA > 0 Then oTS.FG3PPct = CDbl(oTS.FG3PM) / CDbl(oTS.FG3PA)

                    oTS.Points += GamePlayerStats(team, pl).Points
                    oTS.Assists += GamePlayerStats(team, pl).Assists
                    oTS.ORebs += GamePlayerStats(team, pl).ORebs
                    oTS.DRebs += GamePlayerStats(team, pl).DRebs
                    oTS.Steals += GamePlayerStats(team, pl).Steals
                    oTS.Blocks += GamePlayerStats(team, pl).Blocks
                    oTS.Turnovers += GamePlayerStats(team, pl).Turnovers
                    oTS.Fouls += GamePlayerStats(team, pl).Fouls

                    If oTS.G > 0 Then
                        oTS.MPG = CDbl(oTS.Minutes) / CDbl(oTS.G)
                        oTS.PPG = CDbl(oTS.Points) / CDbl(oTS.G)
                        oTS.APG = CDbl(oTS.Assists) / CDbl(oTS.G)
                        oTS.ORPG = CDbl(oTS.ORebs) / CDbl(oTS.G)
                        oTS.dRPG = CDbl(oTS.DRebs) / CDbl(oTS.G)
                        oTS.RPG = CDbl(oTS.ORebs + oTS.DRebs) / CDbl(oTS.G)
                        oTS.SPG = CDbl(oTS.Steals) / CDbl(oTS.G)
                        oTS.BPG = CDbl(oTS.Blocks) / CDbl(oTS.G)
                        oTS.TOPG = CDbl(oTS.Turnovers) / CDbl(oTS.G)
                    End If

                    If GamePlayerStats(team, pl).Fouls = 5 Then
                        oTS.DQ += 1
                    End If

                    '----------------------------------------------------
                    ' Triple Doubles.
                    If GamePlayerStats(team, pl).Points >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If (GamePlayerStats(team, pl).ORebs + GamePlayerStats(team, pl).DRebs) >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Assists >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Steals >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Blocks >= 10 Then
                        tenPlusCategories += 1
                    End If

                    If tenPlusCategories = 2 Then
                        oTS.DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                    ElseIf tenPlusCategories >= 3 Then
                        oTS.DoubleDoubles += 1
                        oTS.TripleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).TripleDoubles += 1
                    End If

                    oTS.FGIA += GamePlayerStats(team, pl).FGIA
                    oTS.FGIM += GamePlayerStats(team, pl).FGIM

                    oTS.FGJA += GamePlayerStats(team, pl).FGJA
                    oTS.FGJM += GamePlayerStats(team, pl).FGJM

                    oTS.Touches += GamePlayerStats(team, pl).Touches
                    oTS.OnFloor += GamePlayerStats(team, pl).OnFloor
                    oTS.OffFloor += GamePlayerStats(team, pl).OffFloor

                    oTS.DrivesFaced += GamePlayerStats(team, pl).DrivesFaced
                    oTS.DrivesStopped += GamePlayerStats(team, pl).DrivesStopped
                    oTS.ShotsFaced += GamePlayerStats(team, pl).ShotsFaced
                    oTS.PointsAllowed += GamePlayerStats(team, pl).PointsAllowed

                    oTS.TOForced += GamePlayerStats(team, pl).TOForced

                    oTS.Charges += GamePlayerStats(team, pl).Charges
                    oTS.Techs += GamePlayerStats(team, pl).Techs

                    oTS = Nothing
                Next pl
            Next team

            ',,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,
            'THE WIN - LOSS RECORD IS ENTERED HERE

            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                ' Tournament wins and losses go into the same Wins and Losses totals as the
                ' season, but without home and away splits.
                TeamList.Item(GameTeams(0).TeamID).Wins += 1
                TeamList.Item(GameTeams(1).TeamID).Losses += 1
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamW(TeamList.Item(GameTeams(0).TeamID).GetvsTeamW(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamL(TeamList.Item(GameTeams(1).TeamID).GetvsTeamL(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
            Else
                TeamList.Item(GameTeams(1).TeamID).Wins += 1
                TeamList.Item(GameTeams(0).TeamID).Losses += 1
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamW(TeamList.Item(GameTeams(1).TeamID).GetvsTeamW(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamL(TeamList.Item(GameTeams(0).TeamID).GetvsTeamL(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
            End If
            TeamList.Item(GameTeams(0).TeamID).WinPct = (TeamList.Item(GameTeams(0).TeamID).Wins / (TeamList.Item(GameTeams(0).TeamID).Wins + TeamList.Item(GameTeams(0).TeamID).Losses)) * 1000
            TeamList.Item(GameTeams(1).TeamID).WinPct = (TeamList.Item(GameTeams(1).TeamID).Wins / (TeamList.Item(GameTeams(1).TeamID).Wins + TeamList.Item(GameTeams(1).TeamID).Losses)) * 1000

            ' On date 338 the winner gets a team championship and its coach a championship, and
            ' UpdateChampions is called with 10 as the third argument. HomeID and VisitorID via
            ' homeTeamID and v are used here, not the GameTeams IDs.
            If League.GameDate = 338 Then
                If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                    TeamList.Item(homeTeamID).TeamChampionships += 1
                    CoachList.Item(TeamList.Item(homeTeamID).GetCoachID(1)).Championships += 1
                    UpdateChampions(homeTeamID, v, 10, GameStatus.ScoreHome, GameStatus.ScoreAway)
                Else
                    TeamList.Item(v).TeamChampionships += 1
                    CoachList.Item(TeamList.Item(v).GetCoachID(1)).Championships += 1
                    UpdateChampions(v, homeTeamID, 10, GameStatus.ScoreAway, GameStatus.ScoreHome)
                End If
            End If

            '--------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------

        ElseIf (GameType = 31) Or (GameType = 61) Then

            ' Same per-player steps as the conference tournament branch, but the totals go into
            ' Tourn2StatsList.
            PlayerList.Item(GamePlayers(hpog(2), hpog(hpog(2))).PlayerID).PlayerOfGame += 1
            seasonnum = League.SeasonID
            For team = 0 To 1
                For pl = 1 To GameTeams(team).NumPlayers
                    Dim oTS As clsStat
                    oTS = Tourn2StatsList.Item(GamePlayers(team, pl).PlayerID)

                    tenPlusCategories = 0

                    If GamePlayerStats(team, pl).SecondsPlayed > 0 Then
                        GamePlayerStats(team, pl).GamesPlayedIn = 1

                        If GamePlayerStats(team, pl).SecondsPlayed > 60 Then
                            oTS.Minutes += Int(GamePlayerStats(team, pl).SecondsPlayed / 60)
                        Else : oTS.Minutes += 1
                        End If

                    End If

                    oTS.G += GamePlayerStats(team, pl).GamesPlayedIn
                    oTS.GS += GamePlayerStats(team, pl).GamesStarted

                    oTS.FGA += GamePlayerStats(team, pl).FGA
                    oTS.FGM += GamePlayerStats(team, pl).FGM
                    If oTS.FGA > 0 Then oTS.FGPct = CDbl(oTS.FGM) / CDbl(oTS.FGA)

                    oTS.FTA += GamePlayerStats(team, pl).FTA
                    oTS.FTM += GamePlayerStats(team, pl).FTM
                    If oTS.FTA > 0 Then oTS.FTPct = CDbl(oTS.FTM) / CDbl(oTS.FTA)

                    oTS.FG3PA += GamePlayerStats(team, pl).FGA3
                    oTS.FG3PM += GamePlayerStats(team, pl).FGM3
                    If oTS.FG3PA > 0 Then oTS.FG3PPct = CDbl(oTS.FG3PM) / CDbl(oTS.FG3PA)

                    oTS.Points += GamePlayerStats(team, pl).Points
                    oTS.Assists += GamePlayerStats(team, pl).Assists
                    oTS.ORebs += GamePlayerStats(team, pl).ORebs
                    oTS.DRebs += GamePlayerStats(team, pl).DRebs
                    oTS.Steals += GamePlayerStats(team, pl).Steals
                    oTS.Blocks += GamePlayerStats(team, pl).Blocks
                    oTS.Turnovers += GamePlayerStats(team, pl).Turnovers
                    oTS.Fouls += GamePlayerStats(team, pl).Fouls

                    If oTS.G > 0 Then
                        oTS.MPG = CDbl(oTS.Minutes) / CDbl(oTS.G)
                        oTS.PPG = CDbl(oTS.Points) / CDbl(oTS.G)
                        oTS.APG = CDbl(oTS.Assists) / CDbl(oTS.G)
                        oTS.ORPG = CDbl(oTS.ORebs) / CDbl(oTS.G)
                        oTS.dRPG = CDbl(oTS.DRebs) / CDbl(oTS.G)
                        oTS.RPG = CDbl(oTS.ORebs + oTS.DRebs) / CDbl(oTS.G)
                        oTS.SPG = CDbl(oTS.Steals) / CDbl(oTS.G)
                        oTS.BPG = CDbl(oTS.Blocks) / CDbl(oTS.G)
                        oTS.TOPG = CDbl(oTS.Turnovers) / CDbl(oTS.G)
                    End If


                    If GamePlayerStats(team, pl).Fouls = 5 Then
                        oTS.DQ += 1
                    End If

                    '----------------------------------------------------
                    ' Triple Doubles.
                    If GamePlayerStats(team, pl).Points >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If (GamePlayerStats(team, pl).ORebs + GamePlayerStats(team, pl).DRebs) >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Assists >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Steals >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Blocks >= 10 Then
                        tenPlusCategories += 1
                    End If

                    If tenPlusCategories = 2 Then
                        oTS.DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                    ElseIf tenPlusCategories >= 3 Then
                        oTS.DoubleDoubles += 1
                        oTS.TripleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).TripleDoubles += 1
                    End If

                    oTS.FGIA += GamePlayerStats(team, pl).FGIA
                    oTS.FGIM += GamePlayerStats(team, pl).FGIM

                    oTS.FGJA += GamePlayerStats(team, pl).FGJA
                    oTS.FGJM += GamePlayerStats(team, pl).FGJM

                    oTS.Touches += GamePlayerStats(team, pl).Touches
                    oTS.OnFloor += GamePlayerStats(team, pl).OnFloor
                    oTS.OffFloor += GamePlayerStats(team, pl).OffFloor

                    oTS.DrivesFaced += GamePlayerStats(team, pl).DrivesFaced
                    oTS.DrivesStopped += GamePlayerStats(team, pl).DrivesStopped
                    oTS.ShotsFaced += GamePlayerStats(team, pl).ShotsFaced
                    oTS.PointsAllowed += GamePlayerStats(team, pl).PointsAllowed

                    oTS.TOForced += GamePlayerStats(team, pl).TOForced

                    oTS.Charges += GamePlayerStats(team, pl).Charges
                    oTS.Techs += GamePlayerStats(team, pl).Techs

                    oTS = Nothing
                Next pl
            Next team

            ',,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,
            'THE WIN - LOSS RECORD IS ENTERED HERE

            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                TeamList.Item(GameTeams(0).TeamID).Wins += 1
                TeamList.Item(GameTeams(1).TeamID).Losses += 1
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamW(TeamList.Item(GameTeams(0).TeamID).GetvsTeamW(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamL(TeamList.Item(GameTeams(1).TeamID).GetvsTeamL(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
            Else
                TeamList.Item(GameTeams(1).TeamID).Wins += 1
                TeamList.Item(GameTeams(0).TeamID).Losses += 1
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamW(TeamList.Item(GameTeams(1).TeamID).GetvsTeamW(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamL(TeamList.Item(GameTeams(0).TeamID).GetvsTeamL(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
            End If
            TeamList.Item(GameTeams(0).TeamID).WinPct = (TeamList.Item(GameTeams(0).TeamID).Wins / (TeamList.Item(GameTeams(0).TeamID).Wins + TeamList.Item(GameTeams(0).TeamID).Losses)) * 1000
            TeamList.Item(GameTeams(1).TeamID).WinPct = (TeamList.Item(GameTeams(1).TeamID).Wins / (TeamList.Item(GameTeams(1).TeamID).Wins + TeamList.Item(GameTeams(1).TeamID).Losses)) * 1000

            ' On date 334 the winner and its coach each get a TeamSecondTournChamps or
            ' SecondTournChamps credit, and UpdateChampions is called with 91 as the third
            ' argument.
            If League.GameDate = 334 Then
                If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                    TeamList.Item(homeTeamID).TeamSecondTournChamps += 1
                    CoachList.Item(TeamList.Item(homeTeamID).GetCoachID(1)).SecondTournChamps += 1
                    UpdateChampions(homeTeamID, v, 91, GameStatus.ScoreHome, GameStatus.ScoreAway)
                Else
                    TeamList.Item(v).TeamSecondTournChamps += 1
                    CoachList.Item(TeamList.Item(v).GetCoachID(1)).SecondTournChamps += 1
                    UpdateChampions(v, homeTeamID, 91, GameStatus.ScoreAway, GameStatus.ScoreHome)
                End If
            End If

            '--------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------

        ElseIf (GameType = 32) Or (GameType = 62) Then

            ' Same per-player steps again, with the totals going into Tourn3StatsList.
            PlayerList.Item(GamePlayers(hpog(2), hpog(hpog(2))).PlayerID).PlayerOfGame += 1
            seasonnum = League.SeasonID
            For team = 0 To 1
                For pl = 1 To GameTeams(team).NumPlayers
                    Dim oTS As clsStat
                    oTS = Tourn3StatsList.Item(GamePlayers(team, pl).PlayerID)

                    tenPlusCategories = 0

                    If GamePlayerStats(team, pl).SecondsPlayed > 0 Then
                        GamePlayerStats(team, pl).GamesPlayedIn = 1

                        If GamePlayerStats(team, pl).SecondsPlayed > 60 Then
                            oTS.Minutes += Int(GamePlayerStats(team, pl).SecondsPlayed / 60)
                        Else : oTS.Minutes += 1
                        End If

                    End If

                    oTS.G += GamePlayerStats(team, pl).GamesPlayedIn
                    oTS.GS += GamePlayerStats(team, pl).GamesStarted

                    oTS.FGA += GamePlayerStats(team, pl).FGA
                    oTS.FGM += GamePlayerStats(team, pl).FGM
                    If oTS.FGA > 0 Then oTS.FGPct = CDbl(oTS.FGM) / CDbl(oTS.FGA)

                    oTS.FTA += GamePlayerStats(team, pl).FTA
                    oTS.FTM += GamePlayerStats(team, pl).FTM
                    If oTS.FTA > 0 Then oTS.FTPct = CDbl(oTS.FTM) / CDbl(oTS.FTA)

                    oTS.FG3PA += GamePlayerStats(team, pl).FGA3
                    oTS.FG3PM += GamePlayerStats(team, pl).FGM3
                    If oTS.FG3PA > 0 Then oTS.FG3PPct = CDbl(oTS.FG3PM) / CDbl(oTS.FG3PA)

                    oTS.Points += GamePlayerStats(team, pl).Points
                    oTS.Assists += GamePlayerStats(team, pl).Assists
                    oTS.ORebs += GamePlayerStats(team, pl).ORebs
                    oTS.DRebs += GamePlayerStats(team, pl).DRebs
                    oTS.Steals += GamePlayerStats(team, pl).Steals
                    oTS.Blocks += GamePlayerStats(team, pl).Blocks
                    oTS.Turnovers += GamePlayerStats(team, pl).Turnovers
                    oTS.Fouls += GamePlayerStats(team, pl).Fouls

                    If oTS.G > 0 Then
                        oTS.MPG = CDbl(oTS.Minutes) / CDbl(oTS.G)
                        oTS.PPG = CDbl(oTS.Points) / CDbl(oTS.G)
                        oTS.APG = CDbl(oTS.Assists) / CDbl(oTS.G)
                        oTS.ORPG = CDbl(oTS.ORebs) / CDbl(oTS.G)
                        oTS.dRPG = CDbl(oTS.DRebs) / CDbl(oTS.G)
                        oTS.RPG = CDbl(oTS.ORebs + oTS.DRebs) / CDbl(oTS.G)
                        oTS.SPG = CDbl(oTS.Steals) / CDbl(oTS.G)
                        oTS.BPG = CDbl(oTS.Blocks) / CDbl(oTS.G)
                        oTS.TOPG = CDbl(oTS.Turnovers) / CDbl(oTS.G)
                    End If


                    If GamePlayerStats(team, pl).Fouls = 5 Then
                        oTS.DQ += 1
                    End If

                    '----------------------------------------------------
                    ' Triple Doubles.
                    If GamePlayerStats(team, pl).Points >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If (GamePlayerStats(team, pl).ORebs + GamePlayerStats(team, pl).DRebs) >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Assists >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Steals >= 10 Then
                        tenPlusCategories += 1
                    End If
                    If GamePlayerStats(team, pl).Blocks >= 10 Then
                        tenPlusCategories += 1
                    End If

                    If tenPlusCategories = 2 Then
                        oTS.DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                    ElseIf tenPlusCategories >= 3 Then
                        oTS.DoubleDoubles += 1
                        oTS.TripleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).DoubleDoubles += 1
                        PlayerList.Item(GamePlayers(team, pl).PlayerID).TripleDoubles += 1
                    End If

                    oTS.FGIA += GamePlayerStats(team, pl).FGIA
                    oTS.FGIM += GamePlayerStats(team, pl).FGIM

                    oTS.FGJA += GamePlayerStats(team, pl).FGJA
                    oTS.FGJM += GamePlayerStats(team, pl).FGJM

                    oTS.Touches += GamePlayerStats(team, pl).Touches
                    oTS.OnFloor += GamePlayerStats(team, pl).OnFloor
                    oTS.OffFloor += GamePlayerStats(team, pl).OffFloor

                    oTS.DrivesFaced += GamePlayerStats(team, pl).DrivesFaced
                    oTS.DrivesStopped += GamePlayerStats(team, pl).DrivesStopped
                    oTS.ShotsFaced += GamePlayerStats(team, pl).ShotsFaced
                    oTS.PointsAllowed += GamePlayerStats(team, pl).PointsAllowed

                    oTS.TOForced += GamePlayerStats(team, pl).TOForced

                    oTS.Charges += GamePlayerStats(team, pl).Charges
                    oTS.Techs += GamePlayerStats(team, pl).Techs

                    oTS = Nothing
                Next pl
            Next team

            ',,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,,
            'THE WIN - LOSS RECORD IS ENTERED HERE

            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                TeamList.Item(GameTeams(0).TeamID).Wins += 1
                TeamList.Item(GameTeams(1).TeamID).Losses += 1
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamW(TeamList.Item(GameTeams(0).TeamID).GetvsTeamW(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamL(TeamList.Item(GameTeams(1).TeamID).GetvsTeamL(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
            Else
                TeamList.Item(GameTeams(1).TeamID).Wins += 1
                TeamList.Item(GameTeams(0).TeamID).Losses += 1
                TeamList.Item(GameTeams(1).TeamID).SetvsTeamW(TeamList.Item(GameTeams(1).TeamID).GetvsTeamW(GameTeams(0).TeamID) + 1, GameTeams(0).TeamID)
                TeamList.Item(GameTeams(0).TeamID).SetvsTeamL(TeamList.Item(GameTeams(0).TeamID).GetvsTeamL(GameTeams(1).TeamID) + 1, GameTeams(1).TeamID)
            End If
            TeamList.Item(GameTeams(0).TeamID).WinPct = (TeamList.Item(GameTeams(0).TeamID).Wins / (TeamList.Item(GameTeams(0).TeamID).Wins + TeamList.Item(GameTeams(0).TeamID).Losses)) * 1000
            TeamList.Item(GameTeams(1).TeamID).WinPct = (TeamList.Item(GameTeams(1).TeamID).Wins / (TeamList.Item(GameTeams(1).TeamID).Wins + TeamList.Item(GameTeams(1).TeamID).Losses)) * 1000

            ' On date 333 the winner and its coach each get a third-tournament title credit, and
            ' UpdateChampions is called with 92 as the third argument.
            If League.GameDate = 333 Then
                If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                    TeamList.Item(homeTeamID).TeamThirdTournChamps += 1
                    CoachList.Item(TeamList.Item(homeTeamID).GetCoachID(1)).ThirdTournChamps += 1
                    UpdateChampions(homeTeamID, v, 92, GameStatus.ScoreHome, GameStatus.ScoreAway)
                Else
                    TeamList.Item(v).TeamThirdTournChamps += 1
                    CoachList.Item(TeamList.Item(v).GetCoachID(1)).ThirdTournChamps += 1
                    UpdateChampions(v, homeTeamID, 92, GameStatus.ScoreAway, GameStatus.ScoreHome)
                End If
            End If

            '--------------------------------------------------------------------------------
            '--------------------------------------------------------------------------------
        End If
        '==============================================================================================

        GameStatus.EndGameCalled = True

        'MakeGameStory creates the DAY story
        MakeGameStory(League.GameDate, GamePlayedID)

        g_iProgress = 1

        ' The game log is closed after the story is made and before the possible file delete
        ' below.
        GameLog.Close()

        ' And binds tighter than Or here, so the file is deleted when neither team is human-owned,
        ' or whenever OutputPBP is off regardless of ownership.
        If (TeamList.Item(homeTeamID).HumanOwned = False) And (TeamList.Item(v).HumanOwned = False) Or (League.OutputPBP = False) Then
            ' The path is the save's logs folder plus the schedule date index, the visitor
            ' abbreviation, "@", the home abbreviation and ".txt", taken from the VisitorID and
            ' HomeID fields.
            Kill(My.Application.Info.DirectoryPath & "\saves\" & League.GetSaveName & "\logs\" & (League.GameDate - 196) & TeamList.Item(VisitorID).GetTeamAbbrev & "@" & TeamList.Item(HomeID).GetTeamAbbrev & ".txt")
        End If

	End Sub
End Class
