' Simulates defensive fouls, offensive fouls, injuries and the game clock during play, all working
' on the shared Game, PlayCall, CourtPlayers, CourtStats, Referee and team tables. CheckForFoul
' and CheckForOffFoul each build a random roll, shift it by ratings, court position, referee bias
' and game situation, and then compare it to a threshold. When a foul is called, both reset the
' shot clock through ResetShotClock, mark a dead ball and a new possession, update personal and
' team foul counts and report the play through PBP_BallHandling. A defensive foul on normal
' offense also runs CheckForInjury on the ball handler. TakeTimeOff runs the clock down, adds
' playing time and flags media timeouts.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Math

Partial Public Class CGameEngine
    ''' <summary>
    ''' Defensive slot charged with the most recent called foul, set by CheckForFoul and
    ''' CheckForOffFoul.
    ''' </summary>
    Dim FoulPosition As Short
    ''' <summary>
    ''' Running total of seconds added on every TakeTimeOff call.
    ''' </summary>
    Dim intMediaTime As Short
    ''' <summary>
    ''' Running total of seconds added on every TakeTimeOff call, kept next to intMediaTime.
    ''' </summary>
    Dim intShotClockTime As Short
    ''' <summary>
    ''' Returns True when a defensive foul is called. On a pass it uses a small percentage chance;
    ''' on any other play it uses a roll where a higher value means a foul.
    ''' </summary>
    Public Function CheckForFoul() As Boolean
        Game.FoulOnPlay = False
        Dim FoulCalled As Boolean
        Dim booPlayerCount As Boolean
        Dim lngFoulRoll As Short
        Dim intShotClockFoul As Short
        Dim intDefenderFouls As Short
        Dim intOffenseFouls As Short
        Dim belOffDef As Short
        Dim intCounter45 As Short
        Dim intCounter89 As Short

        'Foul on Pass
        If PlayCall.PlayerDecision = "Pass" Then
            ' Pass fouls are a chance out of 100 compared to a 1..100 roll. For example,
            ' discipline 92 gives 5-3=2, and ball position 3 gives 2-1=1, so only a roll of 1 is a
            ' foul.
            intShotClockFoul = 5 'Base chance of foul
            ' belOffDef is the defender slot that covers the ball's court location; 0 means nobody
            ' covers it, and then no pass foul can be called.
            belOffDef = Game.DefenseLocation(Game.BallPosition)
            If Game.DefenseLocation(Game.BallPosition) = 0 Then belOffDef = 0

            If belOffDef > 0 Then
                'Modifies the odds of a foul based on discipline on pass
                If CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 90 Then
                    intShotClockFoul = intShotClockFoul - 3
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 80 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 90 Then
                    intShotClockFoul = intShotClockFoul - 2
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 70 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 80 Then
                    intShotClockFoul = intShotClockFoul - 1
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 60 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 70 Then
                    intShotClockFoul = intShotClockFoul - 0
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 50 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 60 Then
                    intShotClockFoul = intShotClockFoul + 1
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 40 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 50 Then
                    intShotClockFoul = intShotClockFoul + 2
                Else
                    intShotClockFoul = intShotClockFoul + 3
                End If
            Else
                intShotClockFoul = 0
            End If

            If belOffDef > 0 Then
                'Force a foul if intentional foul
                If Teams(Game.Defenders).IntFoul = 1 Then
                    ' The 100 is still adjusted below (foul trouble, position, last five seconds,
                    ' prestige), so an intentional foul can end up just under 100 and is not
                    ' certain.
                    intShotClockFoul = 100
                End If

                'Alter for fouls
                'If Guy has high discipline let him keep his fouls cool
                If CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 65 Then
                    ' A disciplined defender (65+) in foul trouble, meaning 2+ fouls in the first
                    ' half or 4+ from the second half on, loses 1 point of chance.
                    If Game.Half = 1 Then
                        If CourtStats(Game.Defenders, belOffDef).Fouls >= 2 Then
                            intShotClockFoul = intShotClockFoul - 1
                        End If
                    Else
                        If Game.Half >= 2 Then
                            If CourtStats(Game.Defenders, belOffDef).Fouls >= 4 Then
                                intShotClockFoul = intShotClockFoul - 1
                            End If
                        End If
                    End If
                End If

                ' Ball position bands: 5 or lower gives -1, 12 or higher except 14 gives +2, and
                ' every other spot (6-11 and 14) gives +1.
                If Game.BallPosition <= 5 Then
                    intShotClockFoul = intShotClockFoul - 1
                ElseIf Game.BallPosition >= 12 And Game.BallPosition <> 14 Then
                    intShotClockFoul = intShotClockFoul + 2
                Else
                    intShotClockFoul = intShotClockFoul + 1
                End If

                ' With under five seconds left in the period, no pass foul is called, even an
                ' intentional one, because this runs after the intentional-foul override.
                If Game.Minutes = 0 And Game.Seconds < 5 Then
                    intShotClockFoul = 0
                End If


                '--- Prestige factor gives a maximum of 10% foul shift ---
                '(if defense difference is at least 50)
                '--------------------------------------------
                If (TeamList.Item(Teams(Game.Defenders).TeamID).CurrentPrestige + TeamList.Item(Teams(Game.Defenders).TeamID).HistoricalPrestige) - TeamList.Item(Teams(Game.Possession).TeamID).CurrentPrestige - TeamList.Item(Teams(Game.Possession).TeamID).HistoricalPrestige >= 50 Then
                    ' Compares the defense's combined current plus historical prestige to the
                    ' offense's. A gap of 50 or more trims the chance by 10% with truncation, for
                    ' example 7 to 6.
                    intShotClockFoul = Int(intShotClockFoul * 0.9)
                End If

                'Number generator for shot clock foul
                lngFoulRoll = Int(Rnd() * 100) + 1

                ' A chance of zero or less can never match a roll of at least 1.
                If lngFoulRoll <= intShotClockFoul Then
                    FoulCalled = True
                    Game.FoulOnPlay = True
                    ' ResetShotClock must see the current clock, so it runs before the dead-ball
                    ' and possession flags are changed.
                    ResetShotClock()
                    Game.IsDeadball = True
                    Game.IsInbounds = False
                    Game.IsTimeout = False
                    Game.IsNewPossession = True
                    PlayCall.NewPlayStarted = True
                Else
                    FoulCalled = False
                    Game.FoulOnPlay = False
                End If
            Else
                FoulCalled = False
                Game.FoulOnPlay = False
            End If
        Else
            'Foul on Normal Offense
            lngFoulRoll = Int(100 * Rnd()) + 1
            ' Despite its name, this sums team 0's free-throw attempts. On-court players are
            ' counted from CourtStats and bench players from BoxScores.
            intDefenderFouls = 0
            ' Each roster player is matched by PlayerID against the five court slots, and
            ' booPlayerCount records whether a match was found.
            For intCounter45 = 1 To Teams(0).NumPlayers
                booPlayerCount = False
                intCounter89 = 1
                Do While intCounter89 <= 5
                    If CourtPlayers(0, intCounter89).PlayerID = TeamRosters(0, intCounter45).PlayerID Then
                        booPlayerCount = True
                        intDefenderFouls = intDefenderFouls + CourtStats(0, intCounter89).FTA
                    End If
                    intCounter89 = intCounter89 + 1
                Loop
                'Adds game FTA's if player is not on court
                If booPlayerCount = False Then
                    intDefenderFouls = intDefenderFouls + BoxScores(0, intCounter45).FTA
                End If

            Next intCounter45


            ' Same tally for team 1's free-throw attempts.
            intOffenseFouls = 0
            For intCounter45 = 1 To Teams(1).NumPlayers
                booPlayerCount = False
                intCounter89 = 1
                Do While intCounter89 <= 5
                    If CourtPlayers(1, intCounter89).PlayerID = TeamRosters(1, intCounter45).PlayerID Then
                        booPlayerCount = True
                        intOffenseFouls = intOffenseFouls + CourtStats(1, intCounter89).FTA
                    End If
                    intCounter89 = intCounter89 + 1
                Loop
                'Adds game FTA's if player is not on court
                If booPlayerCount = False Then
                    intOffenseFouls = intOffenseFouls + BoxScores(1, intCounter45).FTA
                End If
            Next intCounter45

            'Alter for fouls
            If intDefenderFouls + intOffenseFouls >= 10 Then
                'Team has a lot more fouls, then shoot more FTA
                If Game.Possession = 0 Then
                    ' Once both teams together have at least 10 attempts, a side with three times
                    ' the other's attempts gets fewer calls. For example, if team 0 has the ball
                    ' with 12 attempts against 3, 12 >= 9 and a roll of 60 becomes 6. In the
                    ' reverse case the roll grows by 25%.
                    If intDefenderFouls >= intOffenseFouls * 3 Then
                        lngFoulRoll = Int(lngFoulRoll * 0.1)
                    ElseIf intOffenseFouls >= intDefenderFouls * 3 Then
                        lngFoulRoll = Int(lngFoulRoll * 1.25)
                    End If
                Else
                    ' Mirror of the team 0 case: team 1's offense gets the reduced roll when team
                    ' 0 has three times its attempts.
                    If intDefenderFouls >= intOffenseFouls * 3 Then
                        lngFoulRoll = Int(lngFoulRoll * 1.25)
                    ElseIf intOffenseFouls >= intDefenderFouls * 3 Then
                        lngFoulRoll = Int(lngFoulRoll * 0.1)
                    End If
                End If
            End If

            ' The defender comes from the ball location. At position 0 only defense set 6 uses the
            ' ball handler's DefendedBy; otherwise belOffDef stays 0 and no foul is possible.
            If Game.BallPosition > 0 Then
                belOffDef = Game.DefenseLocation(Game.BallPosition)
                If Game.DefenseLocation(Game.BallPosition) = 0 Then belOffDef = 0
            Else
                If PlayCall.DefenseSet = 6 Then belOffDef = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
            End If

            'Modify foul report based on discipline of assigned defender
            If belOffDef > 0 Then
                ' Higher discipline shrinks the roll: 85+ by 5%, 70-84 by 2.5%, 60-69 unchanged,
                ' 45-59 grows 2.5%, and below 45 grows 5%.
                If CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 85 Then
                    lngFoulRoll = Int(lngFoulRoll * 0.95)
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 70 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 85 Then
                    lngFoulRoll = Int(lngFoulRoll * 0.975)
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 60 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 70 Then
                    lngFoulRoll = Int(lngFoulRoll * 1)
                ElseIf CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline >= 45 And CourtPlayers(Game.Defenders, belOffDef).Rating_Discipline < 60 Then
                    lngFoulRoll = Int(lngFoulRoll * 1.025)
                Else
                    lngFoulRoll = Int(lngFoulRoll * 1.05)
                End If
            Else
                lngFoulRoll = -1000
            End If

            If belOffDef > 0 Then
                ' Defensive pressure 5 adds 3 and 4 adds 1, 2 or lower subtracts 3, and 3 has no
                ' effect.
                If PlayCall.DefensePressure = 5 Then
                    lngFoulRoll = lngFoulRoll + 3
                ElseIf PlayCall.DefensePressure = 4 Then
                    lngFoulRoll = lngFoulRoll + 1
                ElseIf PlayCall.DefensePressure <= 2 Then
                    lngFoulRoll = lngFoulRoll - 3
                End If
                ' Defense sets 2 through 5 lower the roll by 15 when the ball is at position 12 or
                ' below; set 6 and above adds 2.
                If PlayCall.DefenseSet > 1 And PlayCall.DefenseSet < 6 And Game.BallPosition <= 12 Then
                    lngFoulRoll = lngFoulRoll - 15
                ElseIf PlayCall.DefenseSet >= 6 Then
                    lngFoulRoll = lngFoulRoll + 2
                End If
                ' Same position bands as the pass check, but as multipliers: 0.4 near positions
                ' 1-5, 1.15 at 12+ except 14, otherwise 1.05.
                If Game.BallPosition <= 5 Then
                    lngFoulRoll = Int(lngFoulRoll * 0.4)
                ElseIf Game.BallPosition >= 12 And Game.BallPosition <> 14 Then
                    lngFoulRoll = Int(lngFoulRoll * 1.15)
                Else
                    lngFoulRoll = Int(lngFoulRoll * 1.05)
                End If

                'Alter for Energy Levels
                Dim TempEnergy As Short
                ' Fatigue adds (100 - energy) * 5 / 50, which is one point per ten energy missing.
                ' For example, energy 70 gives 150 / 50 = 3.
                TempEnergy = Int(100 - CourtPlayers(Game.Defenders, belOffDef).Rating_CurrentEnergy) * 5
                TempEnergy = TempEnergy / 50
                lngFoulRoll = lngFoulRoll + TempEnergy

                '---------------------------------------------------
                '--- Modifies Foul Rate ---
                '---------------------------------------------------
                lngFoulRoll = Int(lngFoulRoll + ((Referee.FoulRate - 10) * 0.35))

                'Alter for homecourt fortune
                If Game.Possession = 0 Then
                    'Give big foul boost for home team
                    If Referee.HomeFavor - Referee.VisitorFavor > 5 Then
                        ' With team 0 on offense, referee favor above 5 is capped at +5. Otherwise
                        ' the raw difference is added, and it can be negative without any floor.
                        lngFoulRoll = lngFoulRoll + 5
                    Else
                        lngFoulRoll = lngFoulRoll + Referee.HomeFavor - Referee.VisitorFavor
                    End If
                Else
                    ' Same cap for team 1 on offense, using visitor favor minus home favor.
                    If Referee.VisitorFavor - Referee.HomeFavor > 5 Then
                        lngFoulRoll = lngFoulRoll + 5
                    Else
                        lngFoulRoll = lngFoulRoll + Referee.VisitorFavor - Referee.HomeFavor
                    End If
                End If

                'Alter for intentional foul
                If Teams(Game.Defenders).IntFoul = 1 Then
                    ' Intentional fouls set the roll to 100, but the foul-trouble, period-end,
                    ' overtime and blowout steps below can still change it.
                    lngFoulRoll = 100
                End If

                'Alter for personal foul count
                If CourtStats(Game.Defenders, belOffDef).Fouls >= 4 Then
                    ' For a defender with 4+ fouls, a roll of 100 or more, which includes an
                    ' intentional foul, drops to 10. Lower rolls shrink by 10%.
                    If lngFoulRoll >= 100 Then
                        lngFoulRoll = 10
                    Else
                        lngFoulRoll = Int(lngFoulRoll * 0.9)
                    End If
                End If

                'Alter for reputation and personal toughness
                If CourtPlayers(Game.Defenders, belOffDef).Rating_Scoring >= 45 Then
                    ' A defender with scoring 45+ gets 10% fewer calls, and a ball handler with
                    ' scoring 45+ gets 30% more.
                    lngFoulRoll = Int(lngFoulRoll * 0.9)
                End If
                If CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 45 Then
                    lngFoulRoll = Int(lngFoulRoll * 1.3)
                End If


                '--- Prestige factor gives a maximum of 15% foul shift ---
                'Note: for 15%, the prestige difference should be 50+ points
                '--------------------------------------------
                If TeamList.Item(Teams(Game.Possession).TeamID).HistoricalPrestige - TeamList.Item(Teams(Game.Defenders).TeamID).HistoricalPrestige >= 50 Then
                    ' Offense-minus-defense historical prestige: 50+ gives x1.15, 30-49 gives
                    ' x1.1, -50 or lower gives x0.95, -30 to -49 gives x1.02, and anything within
                    ' ±30 gives x1.07.
                    lngFoulRoll = Int(lngFoulRoll * 1.15)
                ElseIf TeamList.Item(Teams(Game.Possession).TeamID).HistoricalPrestige - TeamList.Item(Teams(Game.Defenders).TeamID).HistoricalPrestige >= 30 Then
                    lngFoulRoll = Int(lngFoulRoll * 1.1)
                ElseIf TeamList.Item(Teams(Game.Possession).TeamID).HistoricalPrestige - TeamList.Item(Teams(Game.Defenders).TeamID).HistoricalPrestige <= -50 Then
                    lngFoulRoll = Int(lngFoulRoll * 0.95)
                ElseIf TeamList.Item(Teams(Game.Possession).TeamID).HistoricalPrestige - TeamList.Item(Teams(Game.Defenders).TeamID).HistoricalPrestige <= -30 Then
                    lngFoulRoll = Int(lngFoulRoll * 1.02)
                Else
                    lngFoulRoll = Int(lngFoulRoll * 1.07)
                End If

                If Game.Minutes = 0 And Game.Seconds < 5 Then
                    ' A roll of zero fails the check below for any DrawFoul rating of 100 or
                    ' lower.
                    lngFoulRoll = 0
                End If

                'Reduce foulroll in OT
                If Game.Half > 2 And Teams(Game.Defenders).IntFoul <> 1 Then
                    ' Half above 2 is overtime, where non-intentional rolls are halved.
                    lngFoulRoll = Int(lngFoulRoll * 0.5)
                End If

                ' No foul is called for an offense already leading by 20 or more.
                If Game.Possession = 0 And Game.ScoreHome - Game.ScoreAway >= 20 Then
                    lngFoulRoll = 0
                ElseIf Game.Possession = 1 And Game.ScoreAway - Game.ScoreHome >= 20 Then
                    lngFoulRoll = 0
                End If

                ' The ball handler's DrawFoul sets the bar. For example, DrawFoul 30 needs a roll
                ' of at least 71.
                If lngFoulRoll >= (101 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_DrawFoul) Then
                    FoulCalled = True
                    'Adds code to see if offensive player is injured
                    CourtPlayers(Game.Possession, Game.PlayerWithBall).IsOutOfGame = CheckForInjury()
                    ' An injured ball handler has energy and endurance zeroed so the player is
                    ' clearly spent.
                    If CourtPlayers(Game.Possession, Game.PlayerWithBall).IsOutOfGame = True Then
                        CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy = 0
                        CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Endurance = 0
                    End If
                    Game.FoulOnPlay = True
                    ResetShotClock()
                    Game.IsDeadball = True
                    Game.IsInbounds = False
                    Game.IsTimeout = False
                    Game.IsNewPossession = True
                    PlayCall.NewPlayStarted = True
                Else
                    FoulCalled = False
                    Game.FoulOnPlay = False
                End If
            Else
                FoulCalled = False
                Game.FoulOnPlay = False
            End If
        End If

        'Update foul statistic
        If FoulCalled = True Then
            ' Charges the covering defender slot; this is reached only with belOffDef above 0.
            CourtStats(Game.Defenders, belOffDef).Fouls = CourtStats(Game.Defenders, belOffDef).Fouls + 1
            ' Team fouls are capped at 10. At 7 or more the other side enters the bonus, and the
            ' fouled ball handler and that team are stored as the shooter.
            If Game.Defenders = 0 Then
                Game.TeamFoulsHome = Game.TeamFoulsHome + 1
                If Game.TeamFoulsHome > 10 Then Game.TeamFoulsHome = 10
                If Game.TeamFoulsHome >= 7 Then
                    Game.BonusAway = True
                    ShootingPlayer = Game.PlayerWithBall
                    ShootingTeam = Game.Possession
                End If
            Else
                Game.TeamFoulsAway = Game.TeamFoulsAway + 1
                If Game.TeamFoulsAway > 10 Then Game.TeamFoulsAway = 10
                If Game.TeamFoulsAway >= 7 Then
                    Game.BonusHome = True
                    ShootingPlayer = Game.PlayerWithBall
                    ShootingTeam = Game.Possession
                End If
            End If
            ' Both hold the defender slot charged, and they are set before PBP_BallHandling
            ' reports the foul.
            FoulPosition = belOffDef
            DefSpot = belOffDef
            PBP_BallHandling("Foul")
        End If
        Return FoulCalled
    End Function
    ''' <summary>
    ''' Returns True when the ball handler commits an offensive foul, with the defender at the
    ''' ball's location as the drawing player.
    ''' </summary>
    Public Function CheckForOffFoul() As Boolean
        Game.FoulOnPlay = False

        Dim FoulCalled As Boolean
        Dim bytBelOffDef As Short
        Dim lngFoulRoll As Short
        Dim bytTempEnergy As Short
        'Offensive player foul
        lngFoulRoll = Int(Rnd() * 97) + 1
        bytBelOffDef = Game.DefenseLocation(Game.BallPosition)
        If bytBelOffDef > 0 Then
            'If Guy has high discipline let him keep his fouls cool
            If CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline >= 85 Then
                lngFoulRoll = Int(lngFoulRoll * 0.85)
            ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline >= 70 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline < 85 Then
                lngFoulRoll = Int(lngFoulRoll * 0.9)
            ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline >= 60 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline < 70 Then
                lngFoulRoll = Int(lngFoulRoll * 1)
            ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline >= 45 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Discipline < 60 Then
                lngFoulRoll = Int(lngFoulRoll * 1.025)
            Else
                lngFoulRoll = Int(lngFoulRoll * 1.05)
            End If
        Else
            ' With no defender at the ball, -1000 keeps the roll far below any threshold, so no
            ' foul is called.
            lngFoulRoll = -1000
        End If

        'Alter for Energy Levels
        bytTempEnergy = Int(100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy) * 5
        ' Same fatigue term as the defensive check, applied to the ball handler.
        bytTempEnergy = bytTempEnergy / 50
        lngFoulRoll = lngFoulRoll + bytTempEnergy

        '--- Modifies Foul Rate ---
        lngFoulRoll = lngFoulRoll + Int((Referee.FoulRate - 10) * 0.35)

        'Alter for homecourt fortune
        If Game.Defenders = 0 Then
            ' Unlike CheckForFoul, the referee favor difference here has no cap of 5.
            lngFoulRoll = lngFoulRoll + Referee.HomeFavor - Referee.VisitorFavor
        Else
            lngFoulRoll = lngFoulRoll + Referee.VisitorFavor - Referee.HomeFavor
        End If

        'Modify foul report based on personal fouls
        If CourtStats(Game.Possession, Game.PlayerWithBall).Fouls = 4 Then
            ' Only exactly 4 fouls reduces the roll, by 35%. A player with 5 or more fouls gets no
            ' reduction.
            lngFoulRoll = Int(lngFoulRoll * 0.65)
        End If
        ' A ball handler with scoring 85+ draws 15% fewer offensive fouls.
        If CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring >= 85 Then
            lngFoulRoll = Int(lngFoulRoll * 0.85)
        End If

        If Game.Minutes = 0 And Game.Seconds < 5 Then
            lngFoulRoll = 0
        End If


        ' Threshold is 100 minus a tenth of the defender's rating. For example, a rating of 80
        ' needs 92 or more.
        If lngFoulRoll >= 100 - (CourtPlayers(Game.Defenders, bytBelOffDef).Rating_Defender / 10) Then
            FoulCalled = True
            Game.FoulOnPlay = True
            ResetShotClock()
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            Game.IsNewPossession = True
            PlayCall.NewPlayStarted = True
        Else
            FoulCalled = False
            Game.FoulOnPlay = False
        End If

        'Update foul statistic
        If FoulCalled = True Then
            ' The foul counts against the offense's team total with the same cap of 10, but no
            ' bonus is set here.
            CourtStats(Game.Possession, Game.PlayerWithBall).Fouls = CourtStats(Game.Possession, Game.PlayerWithBall).Fouls + 1
            If Game.Possession = 0 Then
                Game.TeamFoulsHome = Game.TeamFoulsHome + 1
                If Game.TeamFoulsHome > 10 Then Game.TeamFoulsHome = 10
            Else
                Game.TeamFoulsAway = Game.TeamFoulsAway + 1
                If Game.TeamFoulsAway > 10 Then Game.TeamFoulsAway = 10
            End If
            FoulPosition = bytBelOffDef
            PBP_BallHandling("OffFoul")
        End If
        Return FoulCalled
    End Function
    ''' <summary>
    ''' The ball handler is hurt on a roll of 1 from 1..N. N falls with durability: 80+ gives 650,
    ''' 60-79 gives 450, 40-59 gives 300, 20-39 gives 180, and below 20 gives 80. For example,
    ''' durability 50 gives a 1 in 300 chance.
    ''' </summary>
    Public Function CheckForInjury() As Boolean
        Dim lngFoulRoll As Short
        Dim lngMaxNumber As Short
        If CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability >= 80 Then
            lngMaxNumber = 650
        ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability >= 60 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability < 80 Then
            lngMaxNumber = 450
        ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability >= 40 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability < 60 Then
            lngMaxNumber = 300
        ElseIf CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability >= 20 And CourtPlayers(Game.Possession, Game.PlayerWithBall).Durability < 40 Then
            lngMaxNumber = 180
        Else
            lngMaxNumber = 80
        End If

        lngFoulRoll = Int(Rnd() * lngMaxNumber) + 1
        If lngFoulRoll = 1 Then
            CheckForInjury = True
            PBP_BallHandling("Injury")
        Else
            CheckForInjury = False
        End If
    End Function
    ''' <summary>
    ''' Runs intSecs off the period clock and the shot clock, then spreads the actual elapsed time
    ''' to the foul clock, player minutes and both running totals.
    ''' </summary>
    Public Sub TakeTimeOff(ByVal intSecs As Short)
        Dim bytTempMinutes As Short
        Dim intCounter As Short
        Dim intCounter45 As Short
        'intsecs variable for every game is the time used at that point
        'Remember seconds remaining counter goes down, seconds played counter goes up

        bytTempMinutes = Game.Minutes

        Game.HSeconds = Game.HSeconds - intSecs
        ' The shot clock drops by the full amount and is not clamped here.
        Game.ShotClock = Game.ShotClock - intSecs
        ' For example, with 10 seconds left and intSecs 25, HSeconds becomes -15 and intSecs is
        ' cut to 10, so only real time is credited below.
        If Game.HSeconds < 0 Then
            'this means we went negative(intsecs was longer than what we had left
            'readjust intsecs to only cover the time that remained)
            intSecs = intSecs + Game.HSeconds
            Game.HSeconds = 0
        End If

        Game.Seconds = Game.HSeconds Mod 60
        ' Minutes and seconds are rebuilt from the remaining total; for example, 125 gives 2:05.
        Game.Minutes = Int(Game.HSeconds / 60)
        If Game.Seconds <= 0 And Game.Minutes <= 0 Then
            Game.Seconds = 0
            Game.Minutes = 0
        End If

        ' Uses the adjusted intSecs, so overrun time is not counted.
        Game.TimeOffClock = Game.TimeOffClock + intSecs

        'Adds time played in each half for each player
        For intCounter = 0 To 1
            ' Credits every one of the five court slots on both teams, whoever occupies them.
            For intCounter45 = 1 To 5
                CourtStats(intCounter, intCounter45).SecondsPlayed = CourtStats(intCounter, intCounter45).SecondsPlayed + intSecs
            Next intCounter45
        Next intCounter
        'Code for MediaTimeOut
        If (bytTempMinutes = 16 And Game.Minutes = 15) Or _
        (bytTempMinutes = 12 And Game.Minutes = 11) Or _
        (bytTempMinutes = 8 And Game.Minutes = 7) Or _
        (bytTempMinutes = 4 And Game.Minutes = 3) Then
            ' Fires only when one call crosses from 16, 12, 8 or 4 minutes into the next lower
            ' minute. A call that jumps two minutes, such as 16 to 14, raises no flag.
            Game.MediaTimeOut = True
        End If
        intMediaTime = intMediaTime + intSecs
        intShotClockTime = intShotClockTime + intSecs
    End Sub
    ''' <summary>
    ''' Sets the shot clock to 35, or to the time left when fewer than 35 seconds remain in the
    ''' period; for example, 0:20 gives 20.
    ''' </summary>
    Private Sub ResetShotClock()
        If Game.Minutes > 0 Then
            Game.ShotClock = 35
        ElseIf Game.Seconds >= 35 Then
            Game.ShotClock = 35
        Else
            Game.ShotClock = Game.Seconds
        End If
    End Sub
End Class
