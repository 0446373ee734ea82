' Decides with weighted random rolls whether the current play brings a defensive foul, an
' offensive foul or an injury, and it advances the game clock. Each foul check builds a score from
' ratings, game state, referee settings and team prestige, then compares it with a roll or a
' threshold. On a foul, both checks do the same follow-up: they reset the shot clock through
' ResetShotClock, mark a dead ball and a new possession, charge personal and team fouls, and pass
' the play to doPlayText. CheckForFoul calls CheckForInjury for a fouled ball handler. TakeTimeOff
' keeps the half clock, shot clock, minutes played and media timeouts in step, and ResetShotClock
' reads the clock it leaves.
Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Returns True when the defense fouls on the current play. A pass uses a small percentage
    ''' checked against a roll of 1 to 100. Any other decision starts from a random score that must
    ''' reach a threshold set by the ball handler's foul-drawing rating. In both cases a foul needs
    ''' a defender found for the play, and that defender's index stays in DefReceiver for the
    ''' bookkeeping at the end.
    ''' </summary>
    Public Function CheckForFoul() As Boolean
        ' Cleared first so that every exit path leaves the flag matching the value returned.
        GameClock.FoulOnPlay = False

        Dim Foul As Boolean
        Dim ToSteal As Short
        Dim Minus As Short
        Dim DefReceiver As Short
        Dim FullFoulsHome, FullFoulsAway As Short
        Dim SkipPlayer As Boolean
        Dim Player, Hold As Short

        If CurrentPlay.PlayerDecision = "Pass" Then

            ' Base percentage for a pass; the defender's discipline moves it from 2 (rating 90 or
            ' more) up to 8 (below 40).
            ToSteal = 5
            DefReceiver = GameClock.DefenseLocation(GameClock.BallPosition)
            If GameClock.DefenseLocation(GameClock.BallPosition) = 0 Then DefReceiver = 0

            If DefReceiver > 0 Then
                If courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 90 Then
                    ToSteal = ToSteal - 3
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 80 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 90 Then
                    ToSteal = ToSteal - 2
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 70 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 80 Then
                    ToSteal = ToSteal - 1
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 60 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 70 Then
                    ToSteal = ToSteal - 0
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 50 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 60 Then
                    ToSteal = ToSteal + 1
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 40 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 50 Then
                    ToSteal = ToSteal + 2
                Else
                    ToSteal = ToSteal + 3
                End If
            Else
                ' With no defender at the ball's spot, no foul can be called on the pass.
                ToSteal = 0
            End If

            If DefReceiver > 0 Then

                ' When the defending team's IntFoul is 1 the chance jumps to 100, though the small
                ' adjustments below can still trim it under certainty.
                If teams(GameClock.Defenders).IntFoul = 1 Then
                    ToSteal = 100
                End If

                ' A disciplined defender already in foul trouble (two fouls in the first half,
                ' four later) lowers the chance by one.
                If courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 65 Then
                    If GameClock.Half = 1 Then
                        If courtPlayerStats(GameClock.Defenders, DefReceiver).Fouls >= 2 Then
                            ToSteal = ToSteal - 1
                        End If
                    ElseIf GameClock.Half >= 2 Then
                        If courtPlayerStats(GameClock.Defenders, DefReceiver).Fouls >= 4 Then
                            ToSteal = ToSteal - 1
                        End If
                    End If
                End If

                ' Ball positions of 5 or less lower the chance by one; 12 and above, except 14,
                ' raise it by two; the rest raise it by one.
                If GameClock.BallPosition <= 5 Then
                    ToSteal = ToSteal - 1
                ElseIf GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
                    ToSteal = ToSteal + 2
                Else
                    ToSteal = ToSteal + 1
                End If

                ' With under five seconds left on the clock no pass foul is called, and this runs
                ' after the IntFoul override, so it zeroes that too.
                If GameClock.Minutes = 0 And GameClock.Seconds < 5 Then
                    ToSteal = 0
                End If

                ' If the defenders' current plus historical prestige beats the offense's combined
                ' total by 50 or more, the chance loses a tenth, truncated by Int.
                If (TeamList.Item(teams(GameClock.Defenders).TeamID).CurrentPrestige + TeamList.Item(teams(GameClock.Defenders).TeamID).HistoricalPrestige) - (TeamList.Item(teams(GameClock.Possession).TeamID).CurrentPrestige) - TeamList.Item(teams(GameClock.Possession).TeamID).HistoricalPrestige >= 50 Then
                    ToSteal = Int(ToSteal * 0.9)
                End If

                ' Example: discipline 75 takes 5 to 4; a first-half defender with two fouls drops
                ' it to 3; ball position 8 adds 1 for 4, so a roll of 1 to 4 fouls.
                Dim test As Short = Int(Rnd() * 100) + 1
                If test <= ToSteal Then
                    Foul = True
                    GameClock.FoulOnPlay = True

                    ' A foul stops play: the shot clock is reset against the time left and the
                    ' next play starts as a new possession from a dead ball.
                    Call ResetShotClock()
                    GameClock.IsDeadball = True
                    GameClock.IsInbounds = False
                    GameClock.IsTimeout = False
                    GameClock.IsNewPossession = True
                    CurrentPlay.NewPlayStarted = True
                Else
                    Foul = False
                    GameClock.FoulOnPlay = False
                End If
            Else
                Foul = False
                GameClock.FoulOnPlay = False
            End If
        Else
            ' On the non-pass path ToSteal is a score, not a percentage: it starts as a roll of 1
            ' to 100 and is compared at the end with 101 minus the ball handler's Rating_DrawFoul.
            ToSteal = Int(100 * Rnd()) + 1
            FullFoulsHome = 0
            FullFoulsAway = 0
            ' Free throw attempts are summed over each whole roster; players matched by PlayerID
            ' to the floor are read from courtPlayerStats, everyone else from rosterPlayerStats.
            For Player = 1 To teams(0).NumPlayers
                SkipPlayer = False

                For Hold = 1 To 5
                    If rosterPlayers(0, Player).PlayerID = courtPlayers(0, Hold).PlayerID Then
                        SkipPlayer = True
                        FullFoulsHome += courtPlayerStats(0, Hold).FTA
                    End If
                Next

                If Not SkipPlayer Then FullFoulsHome += rosterPlayerStats(0, Player).FTA
            Next

            For Player = 1 To teams(1).NumPlayers
                SkipPlayer = False

                For Hold = 1 To 5
                    If rosterPlayers(1, Player).PlayerID = courtPlayers(1, Hold).PlayerID Then
                        SkipPlayer = True
                        FullFoulsAway += courtPlayerStats(1, Hold).FTA
                    End If
                Next

                If Not SkipPlayer Then FullFoulsAway += rosterPlayerStats(1, Player).FTA
            Next

            ' From ten total attempts, a lopsided count pulls things back: an offense with three
            ' times the opponent's attempts keeps a tenth of its score, one with a third or less
            ' gets 25 percent more. Example: home on offense with 15 to 4 has 15 ≥ 12, so a roll
            ' of 80 becomes 8.
            If (FullFoulsHome + FullFoulsAway) >= 10 Then
                If GameClock.Possession = 0 Then
                    If FullFoulsHome >= (FullFoulsAway * 3) Then
                        ToSteal = Int(ToSteal * 0.1)
                    ElseIf FullFoulsAway >= (FullFoulsHome * 3) Then
                        ToSteal = Int(ToSteal * 1.25)
                    End If
                Else
                    If FullFoulsHome >= FullFoulsAway * 3 Then
                        ToSteal = Int(ToSteal * 1.25)
                    ElseIf FullFoulsAway >= FullFoulsHome * 3 Then
                        ToSteal = Int(ToSteal * 0.1)
                    End If
                End If
            End If

            ' The defender comes from the ball's position; with no position only DefenseSet 6
            ' supplies one, through the ball handler's DefendedBy. Otherwise DefReceiver stays 0
            ' and no foul can follow.
            If GameClock.BallPosition > 0 Then
                DefReceiver = GameClock.DefenseLocation(GameClock.BallPosition)
                If GameClock.DefenseLocation(GameClock.BallPosition) = 0 Then DefReceiver = 0
            ElseIf CurrentPlay.DefenseSet = 6 Then
                DefReceiver = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
            End If

            ' The defender's discipline scales the score between 0.95 and 1.05, each step
            ' truncated by Int.
            If DefReceiver > 0 Then
                If courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 85 Then
                    ToSteal = Int(ToSteal * 0.95)
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 70 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 85 Then
                    ToSteal = Int(ToSteal * 0.975)
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 60 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 70 Then
                    ToSteal = Int(ToSteal * 1)
                ElseIf courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline >= 45 And courtPlayers(GameClock.Defenders, DefReceiver).Rating_Discipline < 60 Then
                    ToSteal = Int(ToSteal * 1.025)
                Else
                    ToSteal = Int(ToSteal * 1.05)
                End If
            Else
                ToSteal = -1000
            End If

            If DefReceiver > 0 Then
                ' Pressure 5 adds 3, 4 adds 1, 2 or less takes off 3, and 3 leaves the score
                ' alone.
                If CurrentPlay.DefensePressure = 5 Then
                    ToSteal += 3
                ElseIf CurrentPlay.DefensePressure = 4 Then
                    ToSteal += 1
                ElseIf CurrentPlay.DefensePressure <= 2 Then
                    ToSteal -= 3
                End If

                ' DefenseSet 2 to 5 takes off 15 while the ball is at position 12 or below; sets
                ' of 6 and above add 2.
                If CurrentPlay.DefenseSet > 1 And CurrentPlay.DefenseSet < 6 And GameClock.BallPosition <= 12 Then
                    ToSteal -= 15
                ElseIf CurrentPlay.DefenseSet >= 6 Then
                    ToSteal += 2
                End If

                ' Position factors: 0.4 up to position 5, 1.15 from 12 except 14, and 1.05
                ' elsewhere.
                If GameClock.BallPosition <= 5 Then
                    ToSteal = Int(ToSteal * 0.4)
                ElseIf GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
                    ToSteal = Int(ToSteal * 1.15)
                Else
                    ToSteal = Int(ToSteal * 1.05)
                End If

                ' A tired defender fouls more: the energy shortfall times 5, divided by 50, is
                ' added. Example: energy 80 gives 20 × 5 = 100 and 100 / 50 = 2; the quotient is
                ' stored in a Short, so fractions are rounded.
                Minus = Int(100 - courtPlayers(GameClock.Defenders, DefReceiver).Rating_CurrentEnergy) * 5
                Minus = Minus / 50
                ToSteal = ToSteal + Minus

                ' A FoulRate of 10 is neutral; each point above adds 0.35, so 20 adds 3.5 before
                ' Int truncates the sum.
                ToSteal = Int(ToSteal + ((Referee.FoulRate - 10) * 0.35))

                ' The offense gains the net referee favor toward its side, capped at 5, while a
                ' net favor toward the defense is subtracted in full.
                If GameClock.Possession = 0 Then
                    If Referee.HomeFavor - Referee.VisitorFavor > 5 Then
                        ToSteal = ToSteal + 5
                    Else
                        ToSteal = ToSteal + Referee.HomeFavor
                        ToSteal = ToSteal - Referee.VisitorFavor
                    End If
                Else
                    If Referee.VisitorFavor - Referee.HomeFavor > 5 Then
                        ToSteal = ToSteal + 5
                    Else
                        ToSteal = ToSteal + Referee.VisitorFavor
                        ToSteal = ToSteal - Referee.HomeFavor
                    End If
                End If

                ' IntFoul forces 100 again after the adjustments above, so only the foul-trouble,
                ' scoring, prestige, clock and score checks below can change it.
                If teams(GameClock.Defenders).IntFoul = 1 Then
                    ToSteal = 100
                End If

                ' A defender with four or more fouls becomes careful: a score of 100 or more drops
                ' to 10, anything lower loses a tenth.
                If courtPlayerStats(GameClock.Defenders, DefReceiver).Fouls >= 4 Then
                    If ToSteal >= 100 Then
                        ToSteal = 10
                    Else
                        ToSteal = Int(ToSteal * 0.9)
                    End If
                End If

                ' A defender with scoring of 45 or more trims the score by 10 percent, and a ball
                ' handler at 45 or more then raises it by 30 percent.
                If courtPlayers(GameClock.Defenders, DefReceiver).Rating_Scoring >= 45 Then
                    ToSteal = Int(ToSteal * 0.9)
                End If

                If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 45 Then
                    ToSteal = Int(ToSteal * 1.3)
                End If

                ' The historical prestige gap, offense minus defense, picks one factor: 50 or more
                ' gives 1.15, 30 to 49 gives 1.1, -50 or less gives 0.95, -49 to -30 gives 1.02,
                ' and anything strictly between -30 and 30 gives 1.07.
                If TeamList.Item(teams(GameClock.Possession).TeamID).HistoricalPrestige - TeamList.Item(teams(GameClock.Defenders).TeamID).HistoricalPrestige >= 50 Then
                    ToSteal = Int(ToSteal * 1.15)
                ElseIf TeamList.Item(teams(GameClock.Possession).TeamID).HistoricalPrestige - TeamList.Item(teams(GameClock.Defenders).TeamID).HistoricalPrestige >= 30 Then
                    ToSteal = Int(ToSteal * 1.1)
                ElseIf TeamList.Item(teams(GameClock.Possession).TeamID).HistoricalPrestige - TeamList.Item(teams(GameClock.Defenders).TeamID).HistoricalPrestige <= -50 Then
                    ToSteal = Int(ToSteal * 0.95)
                ElseIf TeamList.Item(teams(GameClock.Possession).TeamID).HistoricalPrestige - TeamList.Item(teams(GameClock.Defenders).TeamID).HistoricalPrestige <= -30 Then
                    ToSteal = Int(ToSteal * 1.02)
                Else
                    ToSteal = Int(ToSteal * 1.07)
                End If

                If GameClock.Minutes = 0 And GameClock.Seconds < 5 Then
                    ToSteal = 0
                End If

                ' Once Half is above 2 the score is halved unless the defense has IntFoul set.
                If GameClock.Half > 2 And teams(GameClock.Defenders).IntFoul <> 1 Then
                    ToSteal = Int(ToSteal * 0.5)
                End If

                'END GAME LOGIC
                If GameClock.Possession = 0 And GameClock.ScoreHome - GameClock.ScoreAway >= 20 Then
                    ' An offense leading by 20 or more gets no foul here, even under IntFoul.
                    ToSteal = 0
                ElseIf GameClock.Possession = 1 And GameClock.ScoreAway - GameClock.ScoreHome >= 20 Then
                    ToSteal = 0
                End If

                ' Example: DrawFoul 60 needs a score of 41 or more, and a score of 100 fouls
                ' against any DrawFoul of 1 or more.
                If ToSteal >= (101 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_DrawFoul) Then
                    Foul = True
                    ' The fouled ball handler may be hurt; an injured player is flagged out of the
                    ' game and has energy and endurance set to zero.
                    courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).IsOutOfGame = CheckForInjury()
                    If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).IsOutOfGame Then
                        courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy = 0
                        courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Endurance = 0
                    End If

                    GameClock.FoulOnPlay = True

                    Call ResetShotClock()
                    GameClock.IsDeadball = True
                    GameClock.IsInbounds = False
                    GameClock.IsTimeout = False
                    GameClock.IsNewPossession = True
                    CurrentPlay.NewPlayStarted = True
                Else
                    Foul = False
                    GameClock.FoulOnPlay = False
                End If
            Else
                Foul = False
                GameClock.FoulOnPlay = False
            End If
        End If

        ' Foul is only True when DefReceiver is above 0, so the defender index used here always
        ' points at a real defender.
        If Foul = True Then
            courtPlayerStats(GameClock.Defenders, DefReceiver).Fouls += 1

            If GameClock.Defenders = 0 Then
                GameClock.TeamFoulsHome += 1
                ' Team fouls stop at 10; from the seventh the offense is in the bonus, and the
                ' ball handler and offense are stored as shooter and shooting team.
                If GameClock.TeamFoulsHome > 10 Then GameClock.TeamFoulsHome = 10

                If GameClock.TeamFoulsHome >= 7 Then
                    GameClock.BonusAway = True
                    ShootingPlayer = GameClock.PlayerWithBall
                    ShootingTeam = GameClock.Possession
                End If
            Else
                GameClock.TeamFoulsAway += 1
                If GameClock.TeamFoulsAway > 10 Then GameClock.TeamFoulsAway = 10

                If GameClock.TeamFoulsAway >= 7 Then
                    GameClock.BonusHome = True
                    ShootingPlayer = GameClock.PlayerWithBall
                    ShootingTeam = GameClock.Possession
                End If
            End If

            ' ShotBlocker1 is set to the fouling defender before doPlayText runs.
            ShotBlocker1 = DefReceiver
            Call doPlayText("Foul")
        End If

        Return Foul
    End Function
    ''' <summary>
    ''' Returns True when the ball handler commits an offensive foul. A roll of 1 to 97 is scaled by
    ''' the handler's own discipline, energy, foul count and scoring, and by the referee settings.
    ''' It is then compared with 100 minus a tenth of the defender's Rating_Defender.
    ''' </summary>
    Public Function CheckForOffFoul() As Boolean
        GameClock.FoulOnPlay = False

        Dim Foul As Boolean
        Dim ToSteal As Short
        Dim Minus As Short
        Dim DefReceiver As Short

        ToSteal = Int(97 * Rnd()) + 1
        ' With no defender at the ball's position the score becomes -1000, far below any threshold
        ' that the later additions can reach.
        DefReceiver = GameClock.DefenseLocation(GameClock.BallPosition)

        If DefReceiver > 0 Then
            If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline >= 85 Then
                ToSteal = Int(ToSteal * 0.85)
            ElseIf courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline >= 70 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline < 85 Then
                ToSteal = Int(ToSteal * 0.9)
            ElseIf courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline >= 60 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline < 70 Then
                ToSteal = Int(ToSteal * 1)
            ElseIf courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline >= 45 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Discipline < 60 Then
                ToSteal = Int(ToSteal * 1.025)
            Else
                ToSteal = Int(ToSteal * 1.05)
            End If
        Else
            ToSteal = -1000
        End If

        ' Same fatigue formula as the defensive check, but it uses the ball handler's energy.
        Minus = Int(100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy) * 5
        Minus = Minus / 50
        ToSteal = ToSteal + Minus

        ' Unlike the defensive check, Int truncates only the referee term here.
        ToSteal = ToSteal + Int((Referee.FoulRate - 10) * 0.35)

        ' A referee who favors the defending side raises the chance of an offensive call, and
        ' unlike the defensive check the net favor is not capped.
        If GameClock.Defenders = 0 Then
            ToSteal = ToSteal + Referee.HomeFavor
            ToSteal = ToSteal - Referee.VisitorFavor
        Else
            ToSteal = ToSteal + Referee.VisitorFavor
            ToSteal = ToSteal - Referee.HomeFavor
        End If

        ' Exactly four fouls, not more, cuts the score to 0.65 of its value.
        If courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls = 4 Then
            ToSteal = Int(ToSteal * 0.65)
        End If

        If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring >= 85 Then
            ToSteal = Int(ToSteal * 0.85)
        End If

        If GameClock.Minutes = 0 And GameClock.Seconds < 5 Then
            ToSteal = 0
        End If

        ' Example: roll 95 with discipline 50 gives Int(97.375) = 97, energy 80 adds 2 for 99, and
        ' FoulRate 10 with equal favors leaves 99; against Rating_Defender 70 the threshold is 93,
        ' so it is a foul.
        If ToSteal >= 100 - (courtPlayers(GameClock.Defenders, DefReceiver).Rating_Defender / 10) Then
            Foul = True
            GameClock.FoulOnPlay = True
            Call ResetShotClock()
            GameClock.IsDeadball = True
            GameClock.IsInbounds = False
            GameClock.IsTimeout = False
            GameClock.IsNewPossession = True
            CurrentPlay.NewPlayStarted = True
        Else
            Foul = False
            GameClock.FoulOnPlay = False
        End If

        If Foul Then
            ' The foul is charged to the ball handler and to the offense's team count, capped at
            ' 10; no bonus or shooter is set for the other side.
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Fouls += 1

            If GameClock.Possession = 0 Then
                GameClock.TeamFoulsHome = GameClock.TeamFoulsHome + 1
                If GameClock.TeamFoulsHome > 10 Then GameClock.TeamFoulsHome = 10
            Else
                GameClock.TeamFoulsAway = GameClock.TeamFoulsAway + 1
                If GameClock.TeamFoulsAway > 10 Then GameClock.TeamFoulsAway = 10
            End If

            ShotBlocker1 = DefReceiver
            Call doPlayText("OffFoul")
        End If

        Return Foul
    End Function
    ''' <summary>
    ''' Rolls 1 to ToInjure and injures only on a 1, so the odds run from 1 in 650 at durability 80
    ''' or more down to 1 in 80 below 20.
    ''' </summary>
    Public Function CheckForInjury() As Boolean
        Dim Injured As Boolean
        Dim ToInjure As Short

        If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability >= 80 Then
            ToInjure = 650
        ElseIf courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability >= 60 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability < 80 Then
            ToInjure = 450
        ElseIf courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability >= 40 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability < 60 Then
            ToInjure = 300
        ElseIf courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability >= 20 And courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Durability < 40 Then
            ToInjure = 180
        Else
            ToInjure = 80
        End If

        Dim TestInjure As Short = Int(ToInjure * Rnd()) + 1
        If TestInjure = 1 Then
            Injured = True
            Call doPlayText("Injury")
        Else
            Injured = False
        End If

        Return Injured
    End Function
    ''' <summary>
    ''' Runs intSecs off the clock. HSeconds is stopped at zero, and intSecs is cut by any overrun
    ''' so that only time actually played is credited. Example: HSeconds 10 and intSecs 15 give -5,
    ''' so intSecs becomes 10 and HSeconds 0.
    ''' </summary>
    Public Sub TakeTimeOff(ByVal intSecs As Short)
        Dim CurMinutes As Short
        Dim Loop1, Loop2 As Short

        CurMinutes = GameClock.Minutes
        GameClock.HSeconds = GameClock.HSeconds - intSecs
        ' The shot clock loses the full requested time, before the overrun is trimmed.
        GameClock.ShotClock = GameClock.ShotClock - intSecs

        If GameClock.HSeconds < 0 Then
            intSecs = intSecs + GameClock.HSeconds
            GameClock.HSeconds = 0
        End If

        ' Minutes and Seconds are rebuilt from HSeconds; for example 905 gives 15:05.
        GameClock.Seconds = GameClock.HSeconds Mod 60
        GameClock.Minutes = Int(GameClock.HSeconds / 60)

        If GameClock.Seconds <= 0 And GameClock.Minutes <= 0 Then
            GameClock.Seconds = 0
            GameClock.Minutes = 0
        End If

        GameClock.TimeOffClock = GameClock.TimeOffClock + intSecs

        ' Each team's five players on the floor are credited with the time played.
        For Loop1 = 0 To 1
            For Loop2 = 1 To 5
                courtPlayerStats(Loop1, Loop2).SecondsPlayed += intSecs
            Next
        Next

        ' A media timeout is flagged when this call moves the minute count from 16 to 15, 12 to
        ' 11, 8 to 7 or 4 to 3; CurMinutes holds the value from before the update for this check.
        If (CurMinutes = 16 And GameClock.Minutes = 15) Or (CurMinutes = 12 And GameClock.Minutes = 11) Or (CurMinutes = 8 And GameClock.Minutes = 7) Or (CurMinutes = 4 And GameClock.Minutes = 3) Then
            GameClock.MediaTimeOut = True
        End If

        ' Both coach timeout length counters grow by the same played time.
        HomeCoachTimeoutLength += intSecs
        VisitorCoachTimeoutLength += intSecs
    End Sub
    ''' <summary>
    ''' From one minute up the shot clock is 35; in the last minute it cannot exceed the seconds
    ''' left, so at 0:20 it becomes 20.
    ''' </summary>
    Private Sub ResetShotClock()
        If GameClock.Minutes > 0 Then
            GameClock.ShotClock = 35
        Else
            If GameClock.Seconds >= 35 Then
                GameClock.ShotClock = 35
            Else
                GameClock.ShotClock = GameClock.Seconds
            End If
        End If
    End Sub
End Class
