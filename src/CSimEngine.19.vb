' Decides on each play of a simulated basketball game whether the defense or the ball handler
' commits a foul, rolls for injury to a fouled player, and runs the game and shot clocks. The foul
' checks read the current play, the shared game state, the on-court ratings and stats of both
' teams and the referee's tendencies. On a foul they reset the shot clock through SetShotClock,
' mark the ball dead for a new possession, charge player and team fouls and write a log phrase.
' CheckForFoul calls CheckForInjury only after a foul on a non-pass play, and TakeTimeOff advances
' the clock and credits playing time. Option Strict Off lets the many floating-point Int and
' multiplication results be stored straight into Short variables.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CSimEngine

#Region " Variable Declares "

#End Region


    ''' <summary>
    ''' Returns True when the defense fouls on the current play. Passes and other decisions use
    ''' separate models: a pass starts from a small fixed chance that is tested against a 1–100
    ''' roll, while any other play starts from a random 1–100 value, adjusts it and tests it against
    ''' the ball handler's draw-foul rating.
    ''' </summary>
    Public Function CheckForFoul() As Boolean
        Dim boolFoul As Boolean
        Dim intNumHomeFTAs As Short
        Dim intNumVisitorFTAs As Short


        Dim intFoulProb As Short
        Dim intRanNum As Short
        Dim intLoopNum As Short
        Dim bytPlayerOnFloor As Short

        Dim bytDefBallPosition As Short
        Dim intRanNum2 As Short

        Dim boolFound As Boolean

        ' Cleared up front so a flag left from an earlier play never survives when no foul is
        ' called.
        GameStatus.FoulOnPlay = False

        If CurrentPlay.PlayerDecision = "Pass" Then
            ' A pass starts at 5 percent, shifted by the ball-side defender's discipline: 90 or
            ' more gives 2, 40–49 gives 7 and below 40 gives 8.
            intFoulProb = 5
            bytDefBallPosition = GameStatus.DefenseLocation(GameStatus.BallPosition)
            If GameStatus.DefenseLocation(GameStatus.BallPosition) = 0 Then bytDefBallPosition = 0
            If bytDefBallPosition > 0 Then
                If OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 90 Then
                    intFoulProb = intFoulProb - 3
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 80 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 90 Then
                    intFoulProb = intFoulProb - 2
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 70 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 80 Then
                    intFoulProb = intFoulProb - 1
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 60 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 70 Then
                    intFoulProb = intFoulProb - 0
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 50 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 60 Then
                    intFoulProb = intFoulProb + 1
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 40 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 50 Then
                    intFoulProb = intFoulProb + 2
                Else
                    intFoulProb = intFoulProb + 3
                End If
            Else : intFoulProb = 0
            End If
            If bytDefBallPosition > 0 Then
                ' The intentional-foul setting forces 100, but later steps still change it. At
                ' ball position 13 it becomes 102, so any roll fouls unless the late-clock rule
                ' then zeroes it.
                If GameTeams(GameStatus.Defenders).IntFoul = 1 Then intFoulProb = 100
                ' A disciplined defender (65 or more) who is already in foul trouble plays a point
                ' more carefully: 2 or more fouls in half 1, or 4 or more in later halves.
                If OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 65 Then
                    If GameStatus.Half = 1 Then
                        If OnCourtStats(GameStatus.Defenders, bytDefBallPosition).Fouls >= 2 Then intFoulProb = intFoulProb - 1
                    ElseIf GameStatus.Half >= 2 Then
                        If OnCourtStats(GameStatus.Defenders, bytDefBallPosition).Fouls >= 4 Then intFoulProb = intFoulProb - 1
                    End If
                End If
                ' Ball position 5 or less lowers the chance by one, 12 and above except 14 raises
                ' it by two, and anything else raises it by one. With discipline 75 and position
                ' 13 the chance is 4 + 2 = 6, so rolls 1–6 foul.
                If GameStatus.BallPosition <= 5 Then
                    intFoulProb = intFoulProb - 1
                ElseIf GameStatus.BallPosition >= 12 And GameStatus.BallPosition <> 14 Then
                    intFoulProb = intFoulProb + 2
                Else
                    intFoulProb = intFoulProb + 1
                End If
                ' No pass foul can happen when the clock shows zero minutes and under five
                ' seconds.
                If GameStatus.Minutes = 0 And GameStatus.Seconds < 5 Then intFoulProb = 0
                ' If the defending team's current plus historical prestige beats the offense's by
                ' 50 or more, the chance drops 10 percent and is truncated, so 6 becomes 5.
                If TeamList.Item(GameTeams(GameStatus.Defenders).TeamID).CurrentPrestige + TeamList.Item(GameTeams(GameStatus.Defenders).TeamID).HistoricalPrestige - TeamList.Item(GameTeams(GameStatus.Possession).TeamID).CurrentPrestige - TeamList.Item(GameTeams(GameStatus.Possession).TeamID).HistoricalPrestige >= 50 Then
                    intFoulProb = Int(intFoulProb * 0.9)
                End If
                ' The roll runs 1–100 and fouls when it is at or below the chance, so a chance of
                ' 0 or less never fouls.
                intRanNum = CShort(Int(Rnd() * 100) + 1)
                If intRanNum <= intFoulProb Then
                    boolFoul = True
                    GameStatus.FoulOnPlay = True
                    SetShotClock()
                    GameStatus.IsDeadball = True
                    GameStatus.IsInbounds = False
                    GameStatus.IsTimeout = False
                    GameStatus.IsNewPossession = True
                    CurrentPlay.NewPlayStarted = True
                Else
                    boolFoul = False
                    GameStatus.FoulOnPlay = False
                End If
            Else
                boolFoul = False
                GameStatus.FoulOnPlay = False
            End If
        Else
            ' For every decision other than a pass, the starting value is itself random from 1 to
            ' 100. Each later step scales or shifts that value before the final draw-foul test.
            intFoulProb = CShort(Int(100 * Rnd()) + 1)

            ' Totals this game's free-throw attempts for each team. Players on the floor are read
            ' from their OnCourtStats slot, and everyone else from GamePlayerStats.
            intNumHomeFTAs = 0
            intNumVisitorFTAs = 0
            For intLoopNum = 1 To GameTeams(PlayerLocation.HomeTeam).NumPlayers
                boolFound = False
                For bytPlayerOnFloor = 1 To 5
                    If GamePlayers(PlayerLocation.HomeTeam, intLoopNum).PlayerID = OnCourt(PlayerLocation.HomeTeam, bytPlayerOnFloor).PlayerID Then
                        boolFound = True
                        intNumHomeFTAs = intNumHomeFTAs + OnCourtStats(PlayerLocation.HomeTeam, bytPlayerOnFloor).FTA
                    End If
                Next bytPlayerOnFloor
                If boolFound = False Then
                    intNumHomeFTAs = intNumHomeFTAs + GamePlayerStats(PlayerLocation.HomeTeam, intLoopNum).FTA
                End If
            Next intLoopNum
            For intLoopNum = 1 To GameTeams(PlayerLocation.VisitingTeam).NumPlayers
                boolFound = False
                For bytPlayerOnFloor = 1 To 5
                    If GamePlayers(PlayerLocation.VisitingTeam, intLoopNum).PlayerID = OnCourt(PlayerLocation.VisitingTeam, bytPlayerOnFloor).PlayerID Then
                        boolFound = True
                        intNumVisitorFTAs = intNumVisitorFTAs + OnCourtStats(PlayerLocation.VisitingTeam, bytPlayerOnFloor).FTA
                    End If
                Next bytPlayerOnFloor
                If boolFound = False Then
                    intNumVisitorFTAs = intNumVisitorFTAs + GamePlayerStats(PlayerLocation.VisitingTeam, intLoopNum).FTA
                End If
            Next intLoopNum

            ' Free-throw balance applies only once the teams have 10 attempts between them. A team
            ' with the ball that already has three times the other's attempts is cut to a tenth,
            ' and one trailing by that ratio is raised by a quarter. For example, home with the
            ' ball at 12 attempts to 3 turns 80 into 8. Against a team with zero attempts, any
            ' count meets the ratio.
            If (intNumHomeFTAs + intNumVisitorFTAs) >= 10 Then
                If GameStatus.Possession = PlayerLocation.HomeTeam Then
                    If intNumHomeFTAs >= (intNumVisitorFTAs * 3) Then
                        intFoulProb = Int(intFoulProb * 0.1)
                    ElseIf intNumVisitorFTAs >= (intNumHomeFTAs * 3) Then
                        'Deny Penalty
                        intFoulProb = Int(intFoulProb * 1.25)
                    End If
                Else
                    If intNumHomeFTAs >= (intNumVisitorFTAs * 3) Then
                        intFoulProb = Int(intFoulProb * 1.25)
                    ElseIf intNumVisitorFTAs >= (intNumHomeFTAs * 3) Then
                        intFoulProb = Int(intFoulProb * 0.1)
                    End If
                End If
            End If

            ' Finds the defender who is responsible for the ball. This uses the floor position
            ' when the ball has one; otherwise it uses the handler's DefendedBy, and only in
            ' defense set 6. In any other case the slot stays 0 and no foul is called.
            If GameStatus.BallPosition > 0 Then
                bytDefBallPosition = GameStatus.DefenseLocation(GameStatus.BallPosition)
                If GameStatus.DefenseLocation(GameStatus.BallPosition) = 0 Then bytDefBallPosition = 0
            Else
                If CurrentPlay.DefenseSet = 6 Then
                    bytDefBallPosition = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                End If
            End If
            ' Defender discipline scales the value from 0.95 at 85 or more up to 1.05 below 45,
            ' truncating each time. For example, 80 with discipline 50 becomes Int(82) = 82.
            If bytDefBallPosition > 0 Then
                If OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 85 Then
                    intFoulProb = Int(intFoulProb * 0.95)
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 70 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 85 Then
                    intFoulProb = Int(intFoulProb * 0.975)
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 60 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 70 Then
                    intFoulProb = Int(intFoulProb * 1)
                ElseIf OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline >= 45 And OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Discipline < 60 Then
                    intFoulProb = Int(intFoulProb * 1.025)
                Else
                    intFoulProb = Int(intFoulProb * 1.05)
                End If
            Else
                ' With no defender found, the value is pushed far below any threshold, and the
                ' block below is skipped as well.
                intFoulProb = -1000
            End If

            If bytDefBallPosition > 0 Then
                ' Pressure 5 adds 3, pressure 4 adds 1, pressure 3 leaves the value alone, and
                ' pressure 2 or lower takes 3 away.
                If CurrentPlay.DefensePressure = 5 Then
                    intFoulProb = intFoulProb + 3
                ElseIf CurrentPlay.DefensePressure = 4 Then
                    intFoulProb = intFoulProb + 1
                ElseIf CurrentPlay.DefensePressure <= 2 Then
                    intFoulProb = intFoulProb - 3
                End If
                ' Defense sets 2 to 5 subtract 15 while the ball position is 12 or less, and sets
                ' 6 and above add 2.
                If CurrentPlay.DefenseSet > 1 And CurrentPlay.DefenseSet < 6 And GameStatus.BallPosition <= 12 Then
                    intFoulProb = intFoulProb - 15
                ElseIf CurrentPlay.DefenseSet >= 6 Then
                    intFoulProb = intFoulProb + 2
                End If
                ' These bands match the pass model's ball-position bands, here as multipliers: 0.4
                ' at 5 or less, 1.15 at 12 and above except 14, and 1.05 otherwise.
                If GameStatus.BallPosition <= 5 Then
                    intFoulProb = Int(intFoulProb * 0.4)
                ElseIf GameStatus.BallPosition >= 12 And GameStatus.BallPosition <> 14 Then
                    intFoulProb = Int(intFoulProb * 1.15)
                Else
                    intFoulProb = Int(intFoulProb * 1.05)
                End If
                ' Adds defender fatigue as (100 − energy) × 5 / 50, about one point per 10 energy
                ' lost. Energy 70 gives 150 / 50 = 3. Energy 75 gives 2.5, which CShort rounds to
                ' the even value 2.
                intRanNum2 = CShort(Int(100 - OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_CurrentEnergy) * 5)
                intRanNum2 = CShort(intRanNum2 / 50)
                intFoulProb = intFoulProb + intRanNum2
                ' A referee foul rate of 10 is neutral, and each point away from 10 shifts the
                ' value by 0.35 before Int floors the sum. A rate of 20 adds 3.5, so 40 becomes
                ' 43.
                intFoulProb = CShort(Int(intFoulProb + ((GameReferee.FoulRate - 10) * 0.35)))
                ' Adds the referee's lean toward the team with the ball. The boost is capped at
                ' +5, but there is no floor, so a referee who favors the defense by 8 takes 8
                ' away.
                If GameStatus.Possession = PlayerLocation.HomeTeam Then
                    If GameReferee.HomeFavor - GameReferee.VisitorFavor > 5 Then
                        intFoulProb = intFoulProb + 5
                    Else
                        intFoulProb = intFoulProb + GameReferee.HomeFavor - GameReferee.VisitorFavor
                    End If
                Else
                    If GameReferee.VisitorFavor - GameReferee.HomeFavor > 5 Then
                        intFoulProb = intFoulProb + 5
                    Else
                        intFoulProb = intFoulProb + GameReferee.VisitorFavor - GameReferee.HomeFavor
                    End If
                End If

                ' Intentional fouling overrides the earlier steps with 100. If the defender then
                ' has four or more fouls, a value of 100 or more drops to 10, and any other value
                ' loses 10 percent.
                If GameTeams(GameStatus.Defenders).IntFoul = 1 Then intFoulProb = 100
                If OnCourtStats(GameStatus.Defenders, bytDefBallPosition).Fouls >= 4 Then
                    If intFoulProb >= 100 Then
                        intFoulProb = 10
                    Else
                        intFoulProb = Int(intFoulProb * 0.9)
                    End If
                End If
                ' A scoring rating of 45 or more matters on both sides: a scoring defender cuts
                ' the value by 10 percent, and a scoring ball handler raises it by 30 percent.
                If OnCourt(GameStatus.Defenders, bytDefBallPosition).Rating_Scoring >= 45 Then intFoulProb = Int(intFoulProb * 0.9)
                If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 45 Then intFoulProb = Int(intFoulProb * 1.3)
                ' The offense's historical prestige minus the defense's picks one multiplier. 50
                ' or more gives 1.15, 30–49 gives 1.1, −50 or lower gives 0.95, −49 to −30 gives
                ' 1.02, and anything between gives 1.07.
                If TeamList.Item(GameTeams(GameStatus.Possession).TeamID).HistoricalPrestige - TeamList.Item(GameTeams(GameStatus.Defenders).TeamID).HistoricalPrestige >= 50 Then
                    intFoulProb = Int(intFoulProb * 1.15)
                ElseIf TeamList.Item(GameTeams(GameStatus.Possession).TeamID).HistoricalPrestige - TeamList.Item(GameTeams(GameStatus.Defenders).TeamID).HistoricalPrestige >= 30 Then
                    intFoulProb = Int(intFoulProb * 1.1)
                ElseIf TeamList.Item(GameTeams(GameStatus.Possession).TeamID).HistoricalPrestige - TeamList.Item(GameTeams(GameStatus.Defenders).TeamID).HistoricalPrestige <= -50 Then
                    intFoulProb = Int(intFoulProb * 0.95)
                ElseIf TeamList.Item(GameTeams(GameStatus.Possession).TeamID).HistoricalPrestige - TeamList.Item(GameTeams(GameStatus.Defenders).TeamID).HistoricalPrestige <= -30 Then
                    intFoulProb = Int(intFoulProb * 1.02)
                Else
                    intFoulProb = Int(intFoulProb * 1.07)
                End If
                ' Late-clock, overtime and blowout overrides come last. Under five seconds gives
                ' 0, and halves beyond 2 halve the value unless the foul is intentional. A team
                ' with the ball that leads by 20 or more gives 0.
                If GameStatus.Minutes = 0 And GameStatus.Seconds < 5 Then intFoulProb = 0
                If GameStatus.Half > 2 And GameTeams(GameStatus.Defenders).IntFoul <> 1 Then intFoulProb = Int(intFoulProb * 0.5)
                If GameStatus.Possession = PlayerLocation.HomeTeam And GameStatus.ScoreHome - GameStatus.ScoreAway >= 20 Then
                    intFoulProb = 0
                ElseIf GameStatus.Possession = PlayerLocation.VisitingTeam And GameStatus.ScoreAway - GameStatus.ScoreHome >= 20 Then
                    intFoulProb = 0
                End If


                ' The value must reach 101 minus the ball handler's draw-foul rating, so a rating
                ' of 60 sets the bar at 41. A value of 0 never passes while the rating is 100 or
                ' less.
                If intFoulProb >= (101 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_DrawFoul) Then
                    boolFoul = True
                    ' Only a called foul makes the fouled ball handler roll for injury. An injured
                    ' player is flagged out of the game, and his energy and endurance are set to
                    ' zero.
                    OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).IsOutOfGame = CheckForInjury()
                    If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).IsOutOfGame Then
                        OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy = 0
                        OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Endurance = 0
                    End If
                    ' Sets the same dead-ball state as the pass branch. The shot clock is reset
                    ' from the game clock, no inbound or timeout is pending, and a new possession
                    ' and play begin.
                    GameStatus.FoulOnPlay = True
                    SetShotClock()
                    GameStatus.IsDeadball = True
                    GameStatus.IsInbounds = False
                    GameStatus.IsTimeout = False
                    GameStatus.IsNewPossession = True
                    CurrentPlay.NewPlayStarted = True
                Else
                    boolFoul = False
                    GameStatus.FoulOnPlay = False
                End If
            Else
                boolFoul = False
                GameStatus.FoulOnPlay = False
            End If
        End If
        ' Bookkeeping shared by both branches. The foul goes to the defender slot found above, and
        ' every path that sets the flag has a nonzero slot.
        If boolFoul = True Then
            OnCourtStats(GameStatus.Defenders, bytDefBallPosition).Fouls = OnCourtStats(GameStatus.Defenders, bytDefBallPosition).Fouls + 1
            If GameStatus.Defenders = PlayerLocation.HomeTeam Then
                ' Team fouls are capped at 10. From the seventh foul on, the team with the ball is
                ' in the bonus, and its ball handler is recorded as the shooting player.
                GameStatus.TeamFoulsHome = GameStatus.TeamFoulsHome + 1
                If GameStatus.TeamFoulsHome > 10 Then GameStatus.TeamFoulsHome = 10
                If GameStatus.TeamFoulsHome >= 7 Then
                    GameStatus.BonusAway = True
                    ShootingPlayer = GameStatus.PlayerWithBall
                    ShootingTeam = GameStatus.Possession
                End If
            Else
                GameStatus.TeamFoulsAway = GameStatus.TeamFoulsAway + 1
                If GameStatus.TeamFoulsAway > 10 Then GameStatus.TeamFoulsAway = 10
                If GameStatus.TeamFoulsAway >= 7 Then
                    GameStatus.BonusHome = True
                    ShootingPlayer = GameStatus.PlayerWithBall
                    ShootingTeam = GameStatus.Possession
                End If
            End If
            ' HelpNeeded gets the fouling defender's slot before the log phrase is written.
            HelpNeeded = bytDefBallPosition
            WriteGameLogPhrase("Foul")
        End If
        Return boolFoul
    End Function
    ''' <summary>
    ''' Returns True when the ball handler commits an offensive foul. A 1–97 roll is adjusted for
    ''' the handler's discipline, fatigue, referee tendencies, foul count and scoring rating. It is
    ''' then compared against a bar set by the ball-side defender's defender rating.
    ''' </summary>
    Public Function CheckForOffFoul() As Boolean
        Dim boolFoul As Boolean
        Dim intRanNum2 As Short
        Dim intRanNum As Short
        Dim bytDefPos As Short

        GameStatus.FoulOnPlay = False

        ' Starts from 1–97, and the largest discipline multiplier alone takes it only to 101. The
        ' additive terms below therefore decide how close it gets to the bar.
        intRanNum = CShort(Int(97 * Rnd()) + 1)

        ' Looks up the ball-side defender by floor position. With none, the value is pushed to
        ' −1000 so the comparison fails.
        bytDefPos = GameStatus.DefenseLocation(GameStatus.BallPosition)
        If bytDefPos > 0 Then
            ' Handler discipline scales the roll: 0.85 at 85 or more, 0.9 at 70–84, no change at
            ' 60–69, 1.025 at 45–59 and 1.05 below 45.
            If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline >= 85 Then
                intRanNum = Int(intRanNum * 0.85)
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline >= 70 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline < 85 Then
                intRanNum = Int(intRanNum * 0.9)
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline >= 60 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline < 70 Then
                intRanNum = Int(intRanNum * 1)
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline >= 45 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Discipline < 60 Then
                intRanNum = Int(intRanNum * 1.025)
            Else
                intRanNum = Int(intRanNum * 1.05)
            End If
        Else : intRanNum = -1000
        End If

        ' Uses the same fatigue term as defensive fouls, applied to the ball handler. Energy 60
        ' adds 40 × 5 / 50 = 4.
        intRanNum2 = CShort(Int(100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy) * 5)
        intRanNum2 = CShort(intRanNum2 / 50)
        intRanNum = intRanNum + intRanNum2
        ' Here only the referee term is floored before it is added, so a foul rate of 14 adds
        ' Int(1.4) = 1.
        intRanNum = intRanNum + Int((GameReferee.FoulRate - 10) * 0.35)
        ' Adds the referee's favor toward the defending team, with no cap of 5 here.
        If GameStatus.Defenders = PlayerLocation.HomeTeam Then
            intRanNum = intRanNum + GameReferee.HomeFavor - GameReferee.VisitorFavor
        Else
            intRanNum = intRanNum + GameReferee.VisitorFavor - GameReferee.HomeFavor
        End If

        ' A handler with exactly four fouls is cut to 65 percent.
        If OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Fouls = 4 Then intRanNum = Int(intRanNum * 0.65)
        ' Scorers rated 85 or more are called for 15 percent fewer offensive fouls.
        If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring >= 85 Then intRanNum = Int(intRanNum * 0.85)
        If GameStatus.Minutes = 0 And GameStatus.Seconds < 5 Then intRanNum = 0

        ' The bar is 100 minus a tenth of the defender's defender rating, so a rating of 80 needs
        ' 92 or more.
        If intRanNum >= (100 - (OnCourt(GameStatus.Defenders, bytDefPos).Rating_Defender / 10)) Then
            boolFoul = True
            GameStatus.FoulOnPlay = True
            SetShotClock()
            GameStatus.IsDeadball = True
            GameStatus.IsInbounds = False
            GameStatus.IsTimeout = False
            GameStatus.IsNewPossession = True
            CurrentPlay.NewPlayStarted = True
        Else
            boolFoul = False
            GameStatus.FoulOnPlay = False
        End If
        ' Charges the foul to the ball handler and his team, with team fouls capped at 10. No
        ' bonus flag is set for an offensive foul.
        If boolFoul = True Then
            OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Fouls = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Fouls + 1
            If GameStatus.Possession = PlayerLocation.HomeTeam Then
                GameStatus.TeamFoulsHome = GameStatus.TeamFoulsHome + 1
                If GameStatus.TeamFoulsHome > 10 Then GameStatus.TeamFoulsHome = 10
            Else
                GameStatus.TeamFoulsAway = GameStatus.TeamFoulsAway + 1
                If GameStatus.TeamFoulsAway > 10 Then GameStatus.TeamFoulsAway = 10
            End If
            ' As with defensive fouls, HelpNeeded gets the ball-side defender's slot.
            HelpNeeded = bytDefPos
            WriteGameLogPhrase("OffFoul")
        End If
        Return boolFoul
    End Function
    Public Function CheckForInjury() As Boolean
        ' **************************************************
        ' NAME: CheckForInjury
        ' INPUT: None
        ' RETURN: Boolean - If true an injury has occured
        ' CALLS: BoxScoreEvent
        ' CALLED BY: CheckForFoul
        ' NOTES: Checks to see if a player has gotten
        ' injured during a play, returns boolean.
        ' **************************************************
        Dim Inj As Boolean
        Dim intMaxInjRoll As Short
        Dim intInjRoll As Short

        ' The ball handler's durability sets the size of the roll: 80 or more rolls 1–650, 60–79
        ' rolls 1–450, 40–59 rolls 1–300, 20–39 rolls 1–180, and below 20 rolls 1–80.
        If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability >= 80 Then
            intMaxInjRoll = 650
        ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability >= 60 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability < 80 Then
            intMaxInjRoll = 450
        ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability >= 40 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability < 60 Then
            intMaxInjRoll = 300
        ElseIf OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability >= 20 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Durability < 40 Then
            intMaxInjRoll = 180
        Else : intMaxInjRoll = 80
        End If

        'Get RandNum for Injury resolution
        intInjRoll = CShort(Int(intMaxInjRoll * Rnd()) + 1)
        ' Only a roll of exactly 1 is an injury, so the odds run from 1 in 650 for durable players
        ' to 1 in 80 for fragile ones. The injury is logged here, before the caller zeroes the
        ' player's energy.
        If intInjRoll = 1 Then
            Inj = True
            WriteGameLogPhrase("Injury")
        Else
            Inj = False
        End If
        CheckForInjury = Inj


    End Function
    Public Sub TakeTimeOff(ByVal intSecs As Short)
        ' **************************************************
        ' NAME: TakeTimeOff
        ' INPUT: Short - # of seconds to "take off" the clock
        ' OUTPUT: None
        ' CALLS: None
        '        
        ' NOTES: This Sub will run the clock for the 
        ' appropriate number of seconds. 
        ' **************************************************
        Dim PrevMinutes As Short
        Dim intLoopNum As Short
        Dim intLoopNum2 As Short

        'Run clock down by passed seconds
        PrevMinutes = GameStatus.Minutes
        ' Runs down both clocks. The game clock is kept as total seconds in HSeconds, and only the
        ' game clock is floored at zero below.
        GameStatus.HSeconds = GameStatus.HSeconds - intSecs
        GameStatus.ShotClock = GameStatus.ShotClock - intSecs

        'Fix tenths overruns
        If GameStatus.HSeconds < 0 Then
            'Put negative number in time of possession
            intSecs = intSecs + GameStatus.HSeconds
            ' When the period runs out mid-play, intSecs is cut to the time that was actually
            ' left, so playing time and the other clocks get only real seconds. With 3 seconds
            ' left and 5 requested, HSeconds is −2, intSecs becomes 3 and HSeconds becomes 0.
            GameStatus.HSeconds = 0
        End If

        'Calculate resulting Minutes and Seconds values
        GameStatus.Seconds = GameStatus.HSeconds Mod 60
        ' Minutes and Seconds are rebuilt from HSeconds on every call, so 125 gives 2:05.
        GameStatus.Minutes = Int(GameStatus.HSeconds / 60)

        'Fix no time left showing (0 instead of -0 seconds values)
        If GameStatus.Seconds <= 0 And GameStatus.Minutes <= 0 Then
            GameStatus.Seconds = 0
            GameStatus.Minutes = 0
        End If

        'Set time left on time of possession clock for this possession.
        GameStatus.TimeOffClock = GameStatus.TimeOffClock + intSecs

        ' Credits the elapsed seconds to every on-court slot of both teams (indexes 0 and 1, slots
        ' 1–5).
        For intLoopNum = 0 To 1
            For intLoopNum2 = 1 To 5
                OnCourtStats(intLoopNum, intLoopNum2).SecondsPlayed = OnCourtStats(intLoopNum, intLoopNum2).SecondsPlayed + intSecs
            Next intLoopNum2
        Next intLoopNum

        ' Check for media time out
        If (PrevMinutes = 16 And GameStatus.Minutes = 15) Or (PrevMinutes = 12 And GameStatus.Minutes = 11) _
          Or (PrevMinutes = 8 And GameStatus.Minutes = 7) Or (PrevMinutes = 4 And GameStatus.Minutes = 3) Then
            ' A media timeout is flagged when one call moves the minute from 16 to 15, 12 to 11, 8
            ' to 7 or 4 to 3. This method only sets the flag and never clears it.
            GameStatus.MediaTimeOut = True
        End If

        ' MediaTOClock and AdvancedClock add up the seconds actually credited, after any overrun
        ' cut.
        MediaTOClock = CShort(MediaTOClock + intSecs)

        'Add time played to Advanced clock
        AdvancedClock = CShort(AdvancedClock + intSecs)

    End Sub
    ''' <summary>
    ''' Resets the shot clock to 35, but in the final minute it takes the seconds left when fewer
    ''' than 35 remain, so 0:20 gives 20. Both foul checks call it on every called foul.
    ''' </summary>
    Private Sub SetShotClock()
        If GameStatus.Minutes > 0 Then
            GameStatus.ShotClock = 35
        Else
            If GameStatus.Seconds >= 35 Then
                GameStatus.ShotClock = 35
            Else : GameStatus.ShotClock = GameStatus.Seconds
            End If
        End If
    End Sub


End Class
