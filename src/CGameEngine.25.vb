' Resolves single contested moments of a simulated basketball possession: steal attempts,
' defensive fouls, one-on-one drives, offensive mistakes, ten-second calls and double-team shifts.
' Each routine reads the shared Game state (Possession, Defenders, PlayerWithBall, BallPosition,
' DefenseLocation), the current PlayCall and player ratings in CourtPlayers. Most then roll Rnd()
' and compare a defense score against an offense score or a threshold. Outcomes are recorded in
' CourtStats, Game flags and play-by-play text through PBP_BallHandling. CheckForSteal and
' CheckForOffenseMistake also write the class field DefSpot, which records the defender tied to
' the event.
Partial Public Class CGameEngine

#Region "Play"
    ''' <summary>
    ''' Returns True only for an unfouled steal. The defender's halved steal rating, shifted by
    ''' pressure and energy and given a 1-60 roll, is set against the ball handler's handling,
    ''' reduced for energy and given a 1-180 roll.
    ''' </summary>
    Private Function CheckForSteal() As Boolean
        Dim DefenseSkill As Short
        Dim OffenseSkill As Short
        Dim DefensiveEnergy As Short
        ' At BallPosition 0 the ball handler's assigned defender (DefendedBy) contests the ball.
        ' Elsewhere it is whoever holds that DefenseLocation slot.
        If Game.BallPosition = 0 Then
            DefenseSkill = CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Steal
            DefSpot = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
        ElseIf Game.DefenseLocation(Game.BallPosition) > 0 Then
            DefenseSkill = CourtPlayers(Game.Defenders, Game.DefenseLocation(Game.BallPosition)).Rating_Steal
            DefSpot = Game.DefenseLocation(Game.BallPosition)
        Else
            ' With no defender at the ball's slot, -1000 leaves the defense far below any normal
            ' offense total, so a steal is effectively ruled out.
            DefenseSkill = -1000
            DefSpot = 0
        End If

        Dim OffenseBHSkill As Short = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Handling
        ' Example: steal rating 80 halves to 40, pressure 4 makes 45, and a defender at 70 energy
        ' loses 3, leaving 42 before the roll. The total is then 43-102 against a handler at 70
        ' handling and 90 energy who reaches 70-249.
        DefenseSkill = Int(DefenseSkill * 0.5)
        If PlayCall.DefensePressure <= 2 Then
            DefenseSkill -= 5
        ElseIf PlayCall.DefensePressure >= 4 Then
            DefenseSkill += 5
        End If

        ' The energy penalty always reads the ball handler's assigned defender, even when the
        ' steal rating came from the DefenseLocation slot.
        Dim EnergyFactor As Short = Int((100 - CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_CurrentEnergy) / 10)
        DefenseSkill -= EnergyFactor
        EnergyFactor = Int((100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy) / 10)
        OffenseBHSkill -= EnergyFactor

        Dim Randomize1 As Short = Int(60 * Rnd()) + 1
        Dim Randomize2 As Short = Int(180 * Rnd()) + 1
        DefenseSkill += Randomize1
        OffenseBHSkill += Randomize2
        ' Only defense sets 1 and 6 can produce a steal. For any other set the defense score is
        ' zeroed, so it wins only if the offense total is negative.
        If PlayCall.DefenseSet <> 1 And PlayCall.DefenseSet <> 6 Then DefenseSkill = 0
        If DefenseSkill > OffenseBHSkill Then
            CheckForSteal = True
        Else
            CheckForSteal = False
        End If
        ' The foul check runs only for sets 1 and 6. Game.FoulOnPlay is reset to False otherwise
        ' so a stale value does not carry over.
        If PlayCall.DefenseSet <> 1 And PlayCall.DefenseSet <> 6 Then
            Game.FoulOnPlay = False
        Else
            Game.FoulOnPlay = CheckForFoul()
        End If

        ' A foul overrides a won steal. Only an unfouled steal credits DefSpot, clears
        ' BasketScored and emits the stolen-dribble text.
        If Game.FoulOnPlay = True Then
            CheckForSteal = False
        ElseIf CheckForSteal = True And Game.FoulOnPlay = False Then
            CourtStats(Game.Defenders, DefSpot).Steals += 1
            Game.BasketScored = False
            PBP_BallHandling("DribbleStolen")
        End If

    End Function


    ''' <summary>
    ''' Decides in two stages whether the defense commits a foul. First it decides whether fouling
    ''' is allowed for this defense/offense set pairing. Then it makes a percentage roll from
    ''' average team awareness. Any DefenseSet outside 1-5 leaves OKToFoul False, so the result is
    ''' False.
    ''' </summary>
    Private Function CheckForDefensiveFoul() As Boolean
        Dim DefenseFoulSkill As Short
        Dim OffenseFoulSkill As Short
        Dim OKToFoul As Boolean
        Dim IsFoul As Boolean = False
        'OK to foul?
        If PlayCall.DefenseSet = 1 Then
            ' Set 1 allows a foul against offense sets up to 7 and never against 8 and above.
            If PlayCall.OffenseSet > 7 Then
                OKToFoul = False
            Else
                OKToFoul = True
            End If
        ElseIf PlayCall.DefenseSet = 2 Then
            ' Against offense sets below 8, fouling is allowed only when the five defenders'
            ' average awareness for this set is under 50. A well-drilled defense avoids fouling
            ' there.
            If PlayCall.OffenseSet < 8 Then
                Dim oawareness As Short = 0
                For j As Short = 1 To 5
                    oawareness += CourtPlayers(Game.Defenders, j).Rating_DefenseAware(PlayCall.DefenseSet)
                Next
                If Int(oawareness / 5) >= 50 Then
                    OKToFoul = False
                Else
                    OKToFoul = True
                End If
            ElseIf PlayCall.OffenseSet = 8 Or PlayCall.OffenseSet = 10 Then
                Dim Block As Short = Int(100 * Rnd()) + 1
                If Block <= 25 Then
                    OKToFoul = True
                Else
                    OKToFoul = False
                End If
            Else
                OKToFoul = True
            End If
        ElseIf PlayCall.DefenseSet = 3 Then
            If PlayCall.OffenseSet < 8 Then
                Dim oawareness As Short = 0
                For j As Short = 1 To 5
                    oawareness += CourtPlayers(Game.Defenders, j).Rating_DefenseAware(PlayCall.DefenseSet)
                Next
                If Int(oawareness / 5) >= 50 Then
                    OKToFoul = False
                Else
                    OKToFoul = True
                End If
            ElseIf PlayCall.OffenseSet = 9 Or PlayCall.OffenseSet = 10 Then
                Dim Block As Short = Int(100 * Rnd()) + 1
                If Block <= 25 Then
                    OKToFoul = True
                Else
                    OKToFoul = False
                End If
            Else
                OKToFoul = True
            End If
        ElseIf PlayCall.DefenseSet = 4 Or PlayCall.DefenseSet = 5 Then
            If PlayCall.OffenseSet < 8 Then
                Dim oawareness As Short = 0
                For j As Short = 1 To 5
                    oawareness += CourtPlayers(Game.Defenders, j).Rating_DefenseAware(PlayCall.DefenseSet)
                Next
                If Int(oawareness / 5) >= 50 Then
                    OKToFoul = False
                Else
                    OKToFoul = True
                End If
            ElseIf PlayCall.OffenseSet = 8 Or PlayCall.OffenseSet = 9 Then
                Dim Block As Short = Int(100 * Rnd()) + 1
                If Block <= 25 Then
                    OKToFoul = True
                Else
                    OKToFoul = False
                End If
            Else
                OKToFoul = True
            End If
        End If
        'Check Individually
        If OKToFoul = True And PlayCall.OffenseSet <= 10 Then
            Dim oawareness As Short = 0
            Dim daware As Short = 0
            For j As Short = 1 To 5
                oawareness += CourtPlayers(Game.Possession, j).Rating_OffenseAware(PlayCall.OffenseSet)
                daware += CourtPlayers(Game.Defenders, j).Rating_DefenseAware(PlayCall.DefenseSet)
            Next
            oawareness = Int(oawareness / 5)
            ' Example: average offense awareness 60 and defense sum 400 give daware
            ' Int(80*0.95)=76. Then oawareness becomes Int(60*0.24)=14, so a roll of 1-14 out of
            ' 100 is a foul, a 14% chance.
            daware = Int(daware / 5 * 0.95)
            oawareness = Int(oawareness * (1 - (daware / 100)))
            Dim Block As Short = Int(100 * Rnd()) + 1
            If Block <= oawareness Then
                IsFoul = True
            Else
                IsFoul = False
            End If

        End If
        CheckForDefensiveFoul = IsFoul
    End Function

    ''' <summary>
    ''' Returns "Offense" when the ball handler beats the assigned defender on a drive and "Defense"
    ''' otherwise. Ties go to the offense. DrivesFaced is counted on every call, DrivesStopped only
    ''' on a defense win.
    ''' </summary>
    Private Function CheckForOneOnOne() As String
        Dim OffenseSkill As Short
        Dim DefenseSkill As Short

        ' Away from position 0 the attack averages handling and scoring. At position 0 it uses
        ' handling alone. Both add a 1-10 roll.
        If Game.BallPosition > 0 Then
            Dim RandBoost As Short = Int(10 * Rnd()) + 1
            OffenseSkill = Int(CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Handling / 2 + (CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring / 2)) + RandBoost
        Else
            Dim RandBoost As Short = Int(10 * Rnd()) + 1
            OffenseSkill = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Handling + RandBoost
        End If
        Dim BoostRandomTwo As Short = Int(45 * Rnd()) + 1
        ' The defense averages steal and defender ratings and adds a much wider 1-45 roll.
        ' Example: 60 and 70 give 65, so 66-110 before pressure.
        DefenseSkill = Int(CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Steal / 2) + Int(CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender / 2) + BoostRandomTwo
        ' Sets above 5 always gain 10, or 15 at pressure 4 or more. Sets 1-5 range from -15 at
        ' pressure 1 to +15 at pressure 5, and pressure 3 leaves the score unchanged.
        If PlayCall.DefenseSet > 5 Then
            If PlayCall.DefensePressure >= 4 Then
                DefenseSkill += 15
            Else
                DefenseSkill += 10
            End If
        Else
            If PlayCall.DefensePressure = 5 Then
                DefenseSkill += 15
            ElseIf PlayCall.DefensePressure = 4 Then
                DefenseSkill += 5
            ElseIf PlayCall.DefensePressure = 2 Then
                DefenseSkill -= 5
            ElseIf PlayCall.DefensePressure = 1 Then
                DefenseSkill -= 15
            End If
        End If
        'Weight
        Dim WeightFactor As Short = CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Weight - CourtPlayers(Game.Possession, Game.PlayerWithBall).Weight
        ' Only a defender more than 40 heavier than the ball handler is penalized, by a flat 60.
        ' For example, a 260 against a 215 loses 60, while a 250 against a 215 does not.
        If WeightFactor > 40 Then DefenseSkill -= 60
        CourtStats(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).DrivesFaced += 1
        If OffenseSkill >= DefenseSkill Then
            CheckForOneOnOne = "Offense"
        Else
            CheckForOneOnOne = "Defense"
            CourtStats(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).DrivesStopped += 1
        End If

    End Function

    ''' <summary>
    ''' Rolls 1-800 and reports a turnover when the mistake factor reaches the roll. On a mistake it
    ''' also ends the live play and writes the matching play-by-play text.
    ''' </summary>
    Public Function CheckForOffenseMistake() As Boolean
        Dim MistakeFactor As Short = 0
        Dim FinalMistake As Short = Int(800 * Rnd()) + 1

        If PlayCall.PlayerDecision = "Shot" Then
            ' Each decision uses 100 minus a handling rating, scaled 0.5 for shots, 0.55 for
            ' passes and 0.45 otherwise. A pass is scored from the PotentialAssistBy player, not
            ' the ball holder.
            MistakeFactor = Int((100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Handling) * 0.5)
        ElseIf PlayCall.PlayerDecision = "Pass" Then
            MistakeFactor = Int((100 - CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Handling) * 0.55)
        Else
            MistakeFactor = Int((100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Handling) * 0.45)
        End If
        If PlayCall.DefenseSet >= 6 Then
            MistakeFactor += 2
        End If
        ' This compares the two teams' TeamOffense values. At 1.25 times the opponent or more,
        ' mistakes drop 10%. Below 0.55 times, they rise 15%.
        If Teams(Game.Possession).TeamOffense / Teams(Game.Defenders).TeamOffense >= 1.25 Then
            MistakeFactor = Int(MistakeFactor * 0.9)
        ElseIf Teams(Game.Possession).TeamOffense / Teams(Game.Defenders).TeamOffense < 0.55 Then
            MistakeFactor = Int(MistakeFactor * 1.15)
        End If


        ' The energy bonus always reads PlayerWithBall, including on passes. Example: handling 70
        ' on a shot gives 15, set 6 adds 2, and 80 energy adds 2, for 19. A roll of 1-19 out of
        ' 800 is about a 2.4% chance.
        Dim Ebonus As Short = Int((100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy) / 10)
        MistakeFactor += Ebonus

        If MistakeFactor >= FinalMistake Then
            CheckForOffenseMistake = True
            ' A turnover makes the ball dead with no inbound or timeout pending. The defense is
            ' cleared before the play-by-play text is written.
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            MC_ClearDefense()
            If PlayCall.PlayerDecision = "Shot" Then
                PBP_BallHandling("BadShotDribble")
            ElseIf PlayCall.PlayerDecision = "Pass" Then
                PBP_BallHandling("BadPass")
            Else
                PBP_BallHandling("BadDribble")
            End If

            ' DefSpot is set after MC_ClearDefense, from the ball handler's DefendedBy.
            DefSpot = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy

        Else
            CheckForOffenseMistake = False
        End If

    End Function


    ''' <summary>
    ''' Rolls 1-100 and calls a ten-second violation above 99, a 1% chance (roll 100 only).
    ''' </summary>
    Public Function CheckForTenSeconds() As Boolean
        Dim tmpProp As Short = 0
        tmpProp = Int(100 * Rnd()) + 1

        ' A defender rated 90 or more shifts the roll up 10, so rolls 90-100 succeed, an 11%
        ' chance.
        If CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Defender >= 90 Then tmpProp += 10

        If tmpProp > 99 Then
            CheckForTenSeconds = True
            PBP_BallHandling("TenSeconds")
        Else
            CheckForTenSeconds = False
        End If
    End Function

    ''' <summary>
    ''' When the ball handler is doubled and the ball is at positions 2-15, one defender moves from
    ''' a nearby DefenseLocation slot into DefenseLocation2 at the ball's position. The source slot
    ''' is zeroed so that defender is counted once. Positions 0, 1 and 16 or higher are left alone.
    ''' </summary>
    Private Sub Play_CheckForDoubleTeam()
        If CourtPlayers(Game.Possession, Game.PlayerWithBall).Doubled = 1 Then
            If Game.BallPosition > 1 And Game.BallPosition < 16 Then


                ' Each position lists its candidate slots in priority order, and only the first
                ' occupied one moves. If none is occupied, nothing changes.
                If Game.BallPosition = 2 Then
                    If Game.DefenseLocation(1) > 0 Then
                        Game.DefenseLocation2(2) = Game.DefenseLocation(1)
                        Game.DefenseLocation(1) = 0
                    End If


                ElseIf Game.BallPosition = 3 Then
                    If Game.DefenseLocation(1) > 0 Then
                        Game.DefenseLocation2(3) = Game.DefenseLocation(1)
                        Game.DefenseLocation(1) = 0
                    End If


                ElseIf Game.BallPosition = 4 Then
                    If Game.DefenseLocation(2) > 0 Then
                        Game.DefenseLocation2(4) = Game.DefenseLocation(2)
                        Game.DefenseLocation(2) = 0
                    End If


                ElseIf Game.BallPosition = 5 Then
                    If Game.DefenseLocation(3) > 0 Then
                        Game.DefenseLocation2(5) = Game.DefenseLocation(3)
                        Game.DefenseLocation(3) = 0
                    End If


                ElseIf Game.BallPosition = 6 Then
                    ' Position 6 prefers slot 10 and falls back to slot 2, so slot 2 is untouched
                    ' when slot 10 is filled.
                    If Game.DefenseLocation(10) > 0 Then
                        Game.DefenseLocation2(6) = Game.DefenseLocation(10)
                        Game.DefenseLocation(10) = 0
                    ElseIf Game.DefenseLocation(2) > 0 Then
                        Game.DefenseLocation2(6) = Game.DefenseLocation(2)
                        Game.DefenseLocation(2) = 0
                    End If


                ElseIf Game.BallPosition = 7 Then
                    If Game.DefenseLocation(11) > 0 Then
                        Game.DefenseLocation2(7) = Game.DefenseLocation(11)
                        Game.DefenseLocation(11) = 0
                    ElseIf Game.DefenseLocation(3) > 0 Then
                        Game.DefenseLocation2(7) = Game.DefenseLocation(3)
                        Game.DefenseLocation(3) = 0
                    End If

                ElseIf Game.BallPosition = 8 Then
                    If Game.DefenseLocation(4) > 0 Then
                        Game.DefenseLocation2(8) = Game.DefenseLocation(4)
                        Game.DefenseLocation(4) = 0
                    ElseIf Game.DefenseLocation(6) > 0 Then
                        Game.DefenseLocation2(8) = Game.DefenseLocation(6)
                        Game.DefenseLocation(6) = 0
                    End If
                ElseIf Game.BallPosition = 9 Then
                    If Game.DefenseLocation(5) > 0 Then
                        Game.DefenseLocation2(9) = Game.DefenseLocation(5)
                        Game.DefenseLocation(5) = 0
                    ElseIf Game.DefenseLocation(7) > 0 Then
                        Game.DefenseLocation2(9) = Game.DefenseLocation(7)
                        Game.DefenseLocation(7) = 0
                    End If


                ElseIf Game.BallPosition = 10 Then
                    If Game.DefenseLocation(14) > 0 Then
                        Game.DefenseLocation2(10) = Game.DefenseLocation(14)
                        Game.DefenseLocation(14) = 0
                    ElseIf Game.DefenseLocation(6) > 0 Then
                        Game.DefenseLocation2(10) = Game.DefenseLocation(6)
                        Game.DefenseLocation(6) = 0
                    End If


                ElseIf Game.BallPosition = 11 Then
                    If Game.DefenseLocation(14) > 0 Then
                        Game.DefenseLocation2(11) = Game.DefenseLocation(14)
                        Game.DefenseLocation(14) = 0
                    ElseIf Game.DefenseLocation(7) > 0 Then
                        Game.DefenseLocation2(11) = Game.DefenseLocation(7)
                        Game.DefenseLocation(7) = 0
                    End If


                ElseIf Game.BallPosition = 12 Then
                    ' Example: ball at 12 with slot 6 empty and defender 4 in slot 8 gives
                    ' DefenseLocation2(12)=4 and DefenseLocation(8)=0. Slot 15 is tried only if 6
                    ' and 8 are both empty.
                    If Game.DefenseLocation(6) > 0 Then
                        Game.DefenseLocation2(12) = Game.DefenseLocation(6)
                        Game.DefenseLocation(6) = 0
                    ElseIf Game.DefenseLocation(8) > 0 Then
                        Game.DefenseLocation2(12) = Game.DefenseLocation(8)
                        Game.DefenseLocation(8) = 0
                    ElseIf Game.DefenseLocation(15) > 0 Then
                        Game.DefenseLocation2(12) = Game.DefenseLocation(15)
                        Game.DefenseLocation(15) = 0
                    End If


                ElseIf Game.BallPosition = 13 Then
                    If Game.DefenseLocation(7) > 0 Then
                        Game.DefenseLocation2(13) = Game.DefenseLocation(7)
                        Game.DefenseLocation(7) = 0
                    ElseIf Game.DefenseLocation(9) > 0 Then
                        Game.DefenseLocation2(13) = Game.DefenseLocation(9)
                        Game.DefenseLocation(9) = 0
                    ElseIf Game.DefenseLocation(15) > 0 Then
                        Game.DefenseLocation2(13) = Game.DefenseLocation(15)
                        Game.DefenseLocation(15) = 0
                    End If


                ElseIf Game.BallPosition = 14 Then
                    If Game.DefenseLocation(11) > 0 Then
                        Game.DefenseLocation2(14) = Game.DefenseLocation(11)
                        Game.DefenseLocation(11) = 0
                    ElseIf Game.DefenseLocation(10) > 0 Then
                        Game.DefenseLocation2(14) = Game.DefenseLocation(10)
                        Game.DefenseLocation(10) = 0
                    ElseIf Game.DefenseLocation(1) > 0 Then
                        Game.DefenseLocation2(14) = Game.DefenseLocation(1)
                        Game.DefenseLocation(1) = 0
                    End If


                ElseIf Game.BallPosition = 15 Then
                    ' Position 15 is the last handled. Slot 14 serves as its third choice after
                    ' slots 11 and 10.
                    If Game.DefenseLocation(11) > 0 Then
                        Game.DefenseLocation2(15) = Game.DefenseLocation(11)
                        Game.DefenseLocation(11) = 0
                    ElseIf Game.DefenseLocation(10) > 0 Then
                        Game.DefenseLocation2(15) = Game.DefenseLocation(10)
                        Game.DefenseLocation(10) = 0
                    ElseIf Game.DefenseLocation(14) > 0 Then
                        Game.DefenseLocation2(15) = Game.DefenseLocation(14)
                        Game.DefenseLocation(14) = 0
                    End If

                End If
            End If
        End If
    End Sub
#End Region


End Class
