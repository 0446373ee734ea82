' Simulates one step of a full-court press, carrying the press across calls in
' CurrentPlay.PressStage and reporting the next step in CurrentPlay.PlayFlag. Each call first
' decides whether a foul happens. It then branches on CurrentPlay.DefenseSet (6 to 10) and the
' current stage, rolling 1-to-100 dice against defender awareness to choose a pass, trap, steal,
' breakdown or ball-up. Clock time comes off through GetTimeOffClock and TakeTimeOff, narration
' goes through doPlayText, and the ball moves by rewriting GameClock.PlayerWithBall and
' GameClock.PotentialAssistBy. Each call handles one stage and stores the next, so a press unfolds
' over several calls, and a ball-up makes the method pick the defensive and offensive sets anew.
Partial Public Class CGameCastEngine
    ''' <summary>
    ''' Takes no parameters and returns nothing; all input and output goes through GameClock,
    ''' CurrentPlay, courtPlayers, IntFoulBoxes and gblFNBPlayerSelection. ShotMade is only a local
    ''' marker meaning the ball was brought up, and it triggers the set re-selection at the end.
    ''' PotentialSteal, PotentialDefensiveTeamMistake and PossibleTenSeconds carry helper results
    ''' within this call only.
    ''' </summary>
    Private Sub RunPress()

        '*****THIS SUBROUTINE DETERMINES STEAL OPPORTUNITIES AND EXPLAINS THEM********
        Dim PotentialSteal As Boolean = False
        Dim ShotMade As Boolean = False
        Dim PotentialDefensiveTeamMistake As Boolean = False
        Dim PossibleTenSeconds As Boolean = False


        ' Fouls are possible only when the defending team's foul checkbox is checked. Otherwise
        ' FoulOnPlay is forced to False, so the press logic below always runs and the dead-ball
        ' foul path at the bottom is skipped.
        If IntFoulBoxes(GameClock.Defenders).CheckState = CheckState.Checked Then

            GameClock.FoulOnPlay = CheckForFoul()

        Else

            GameClock.FoulOnPlay = False

        End If


        ' Everything down to the matching Else is the no-foul path. The foul path at the bottom
        ' stops play, takes one short clock slice, and awards free throws or a continued
        ' possession from the team foul count.
        If GameClock.FoulOnPlay = False Then

            ' The two-man press uses only stages 1 and 2. Stage 2 settles the press in a single
            ' call, and none of its outcomes sets "RunPress" again.
            If CurrentPlay.DefenseSet = 6 Then 'TWO MAN PRESS

                ' Picking up this press spends no clock and shows no text; it only stores stage 2
                ' together with the "RunPress" flag.
                If CurrentPlay.PressStage = 1 Then

                    'PICK UP FULL COURT PRESS
                    GameClock.FoulOnPlay = False
                    PotentialSteal = False
                    PotentialDefensiveTeamMistake = False
                    CurrentPlay.PlayFlag = "RunPress"
                    CurrentPlay.PressStage = 2

                Else

                    ' The threshold is the defense-set awareness of the defender guarding the ball
                    ' handler, plus 10. A rating of 55 gives 65, so rolls 1 to 65 keep the press
                    ' working. No cap applies here, unlike the 90 cap on the team average in sets
                    ' 7 to 10.
                    Dim CurrentAdjustment As Short = courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_DefenseAware(CurrentPlay.DefenseSet) + 10

                    ' Int(Rnd() * 100) + 1 yields a whole number from 1 to 100, the die used
                    ' throughout this method.
                    Dim DieRoll As Short = Int(Rnd() * 100) + 1

                    If DieRoll <= CurrentAdjustment Then

                        'THE PRESS IS ACTIVE AND WORKING
                        Dim lngTempClockAdj As Short
                        ' A working two-man press passes bounds 5 and 7 to GetTimeOffClock, a
                        ' longer slice than the 1 and 2 used for single passes in the other
                        ' presses. This time comes off before CheckDriveResult is consulted.
                        lngTempClockAdj = GetTimeOffClock(5, 7)
                        TakeTimeOff((lngTempClockAdj))
                        ' A result of "Offense" means the ball handler beats the press and the
                        ' ball is brought up. Any other value lets the press go on to the steal,
                        ' mistake and ten-second checks.
                        Dim ResetRoll As String = CheckDriveResult()

                        If ResetRoll = "Offense" Then

                            ' Ball-up sequence, repeated wherever a press ends: ball to the
                            ' offensive team, flag "DetermineAction", "BallUp" text, ShotMade set
                            ' so the sets are re-chosen at the end of the method, and
                            ' gblFNBPlayerSelection cleared.
                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                            CurrentPlay.PlayFlag = "DetermineAction"
                            doPlayText("BallUp")
                            ShotMade = True
                            gblFNBPlayerSelection = False


                        Else

                            'OTHERWISE THE PRESS PLAY CONTINUES
                            PotentialSteal = CheckForDribbleSteal()

                            ' The decision is recorded as "Drive" whether or not the dribble steal
                            ' came off.
                            CurrentPlay.PlayerDecision = "Drive"

                            'THIS WILL RUN IF THERE IS NO OBVIOUS STEAL
                            If PotentialSteal = False And GameClock.FoulOnPlay = False Then

                                ' The checks are chained by priority. A mistake is looked for only
                                ' when there is no steal, and a ten-second call only when there is
                                ' neither, matching the order of the ElseIf branches below.
                                PotentialDefensiveTeamMistake = CheckForOffenseMistake()


                                If PotentialDefensiveTeamMistake = False Then

                                    ' Runs only when both the steal and the mistake checks came
                                    ' back False, so a True here is the only reason left for a
                                    ' turnover.
                                    PossibleTenSeconds = CheckForTenSeconds()

                                End If

                            End If

                            '****************************************************************************************
                            '*This mini-section of code runs if the Potential Steal is created by an offensive in the
                            '*the open court who is attempting a steal of the ball from the Primary Ball Handler in the
                            '*second screen clip in the play (the Ball Side Secondary guy).  The play chooses one of the defenders (Left or Right)
                            '*and calculates the difference in their Offensive Awareness to determine the difficulty of the steal for the

                            If PotentialSteal = True And GameClock.FoulOnPlay = False Then

                                ' In every turnover branch of this method, SetupInteriorPass is
                                ' called before NewPossession.
                                SetupInteriorPass()

                                ' Rolls 11 to 100 (90 of 100) turn the steal into a fast break.
                                ' Rolls 1 to 10 give the new offense the ball with
                                ' "ContinuePossession". In this branch the flag is written before
                                ' NewPossession, whereas the other turnover branches write it
                                ' after.
                                Dim StealChance As Short = Int(100 * Rnd()) + 1

                                If StealChance > 10 Then

                                    CurrentPlay.PlayFlag = "FastBreak"

                                Else

                                    GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                    CurrentPlay.PlayFlag = "ContinuePossession"

                                End If

                                NewPossession()

                            ElseIf PotentialSteal = False And PotentialDefensiveTeamMistake = True And _
                                GameClock.FoulOnPlay = False Then

                                ' An offensive mistake and a ten-second call are handled the same
                                ' way: a turnover, then "ContinuePossession" with the ball at the
                                ' offensive team, never a fast break.
                                SetupInteriorPass()

                                NewPossession()
                                GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                CurrentPlay.PlayFlag = "ContinuePossession"

                                'OR THIS WILL PLACE PRESSURE ON THE PLAYER WITHOUT THE BALL
                            ElseIf PotentialSteal = False And _
                                PossibleTenSeconds = True And GameClock.FoulOnPlay = False Then

                                SetupInteriorPass()

                                NewPossession()
                                GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                CurrentPlay.PlayFlag = "ContinuePossession"

                            ElseIf PotentialSteal = False And PotentialDefensiveTeamMistake = False _
                                And PossibleTenSeconds = False And GameClock.FoulOnPlay = False Then


                                ' With no steal, mistake or call, the press is beaten and the ball
                                ' comes up exactly as in the CheckDriveResult case above.
                                GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                CurrentPlay.PlayFlag = "DetermineAction"
                                doPlayText("BallUp")
                                ShotMade = True
                                gblFNBPlayerSelection = False

                            ElseIf GameClock.FoulOnPlay = True Then

                                'THIS SECTION WILL HANDLE A FOUL ON THE PASS 

                                '*******THESE TWO SECTIONS IF HOME TEAM IS DEFENDING*********
                                If GameClock.Defenders = PossessionArrow.Home And GameClock.TeamFoulsHome >= 7 Then

                                    ' This foul ElseIf is entered only if FoulOnPlay became True
                                    ' after the check at the top, that is, through one of the
                                    ' helpers called since then. Its bonus rule matches the
                                    ' dead-ball path at the bottom, but it takes no clock, sets no
                                    ' dead ball and makes no substitutions.
                                    CurrentPlay.IsShootingFoul = True

                                    ' With 7 to 9 team fouls, FoulShotsLeft becomes 11; from 10
                                    ' fouls on, it becomes 2. For example, TeamFoulsHome of 8
                                    ' gives 11 and 12 gives 2.
                                    If GameClock.TeamFoulsHome < 10 Then
                                        CurrentPlay.FoulShotsLeft = 11
                                    Else
                                        CurrentPlay.FoulShotsLeft = 2
                                    End If

                                    CurrentPlay.PlayFlag = "ShootFreeThrow"

                                ElseIf GameClock.Defenders = PossessionArrow.Home And GameClock.TeamFoulsHome < 7 Then

                                    ' Below 7 team fouls no shots are awarded; the offense keeps
                                    ' the ball.
                                    CurrentPlay.PlayFlag = "ContinuePossession"

                                End If

                                '*********THESE TWO SECTIONS IF THE AWAY TEAM IS DEFENDING********
                                If GameClock.Defenders = PossessionArrow.Away And GameClock.TeamFoulsAway >= 7 Then

                                    ' The same rule applies to the away team. Only the pair
                                    ' matching GameClock.Defenders can fire, so if Defenders holds
                                    ' neither value the flag keeps whatever it had.
                                    CurrentPlay.IsShootingFoul = True

                                    If GameClock.TeamFoulsAway < 10 Then
                                        CurrentPlay.FoulShotsLeft = 11
                                    Else
                                        CurrentPlay.FoulShotsLeft = 2
                                    End If

                                    CurrentPlay.PlayFlag = "ShootFreeThrow"

                                ElseIf GameClock.Defenders = PossessionArrow.Away And GameClock.TeamFoulsAway < 7 Then

                                    CurrentPlay.PlayFlag = "ContinuePossession"

                                End If

                            End If

                        End If

                    Else

                        Dim lngTempClockAdj As Short
                        ' A failed press roll costs a shorter slice (bounds 3 and 5) and goes
                        ' straight to the ball-up sequence, with no steal or mistake checks.
                        lngTempClockAdj = GetTimeOffClock(3, 5)
                        TakeTimeOff((lngTempClockAdj))
                        GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                        CurrentPlay.PlayFlag = "DetermineAction"
                        doPlayText("BallUp")
                        ShotMade = True
                        gblFNBPlayerSelection = False

                    End If

                End If

            ElseIf CurrentPlay.DefenseSet = 7 Then 'FULL COURT 1-2-1-1 PRESS

                ' Stage flow for sets 7 to 9: 1 goes to 2; 2 or 4 goes to 3 (trap), to 5, or to a
                ' turnover; 3 goes to 7; 7 goes to 4; and 5 brings the ball up. A trap can only be
                ' set in stage 2, so a press begun at stage 1 traps at most once.
                If CurrentPlay.PressStage = 1 Or CurrentPlay.PressStage = 7 Then

                    'PICK UP FULL COURT PRESS
                    GameClock.FoulOnPlay = False
                    PotentialSteal = False
                    PotentialDefensiveTeamMistake = False
                    CurrentPlay.PlayFlag = "RunPress"

                    If CurrentPlay.PressStage = 1 Then

                        CurrentPlay.PressStage = 2

                    Else

                        ' Stage 7 is the re-pickup after a trap. Sending it to stage 4 rather than
                        ' 2 is what blocks a second trap.
                        CurrentPlay.PressStage = 4

                    End If

                ElseIf CurrentPlay.PressStage = 2 Or CurrentPlay.PressStage = 4 Then 'REAR GUARDS

                    ' Press strength here is team-wide: defense-set awareness is summed over
                    ' defender slots 1 to 5 and then averaged.
                    Dim CurrentAdjustment As Short = 0
                    Dim CurrentLoop As Short = 1

                    Do

                        ' The sum is held in a Short and indexed by CurrentLoop, which runs 1 to 5
                        ' inclusive because the test sits at the loop bottom.
                        CurrentAdjustment = CurrentAdjustment + courtPlayers(GameClock.Defenders, CurrentLoop).Rating_DefenseAware(CurrentPlay.DefenseSet)
                        CurrentLoop = CurrentLoop + 1

                    Loop Until CurrentLoop > 5

                    'CREATE AVERAGE FOR PRESS AWARENESS
                    CurrentAdjustment = Int(CurrentAdjustment / 5) + 10

                    ' Worked example: ratings 60, 70, 50, 80 and 65 sum to 325; Int(325 / 5) = 65,
                    ' plus 10 gives 75. Any average of 80 or more is capped at 90, so at least
                    ' rolls 91 to 100 always fail.
                    If CurrentAdjustment > 90 Then CurrentAdjustment = 90

                    Dim DieRoll As Short = Int(Rnd() * 100) + 1
                    Dim DieRoll2 As Short
                    Dim StealChance As Short

                    ' The first roll decides whether the press holds (1 to CurrentAdjustment). A
                    ' second roll against half of that decides whether a pass steal is attempted.
                    If DieRoll <= CurrentAdjustment Then

                        ' With CurrentAdjustment 75, DieRoll2 is Int(37.5) = 37. A steal attempt
                        ' then needs a first roll of 75 or less and a second of 37 or less, about
                        ' 28 of every 100 calls.
                        DieRoll2 = Int(CurrentAdjustment / 2)
                        DieRoll = Int(Rnd() * 100) + 1

                        If DieRoll <= DieRoll2 Then

                            ' A third, fresh roll picks the pass target. In this set, 1 to 20 goes
                            ' to the corner and 21 to 100 to the other option.
                            DieRoll = Int(Rnd() * 100) + 1

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            ' Each single pass in the press takes a short slice with bounds 1 and
                            ' 2, and it is taken before the steal is resolved.
                            TakeTimeOff((lngTempClockAdj))

                            ' Only slot 1 counts as the rear-guard case. Any other holder,
                            ' including slot 3 after a trap, takes the forwards branch.
                            If GameClock.PlayerWithBall = 1 Then

                                'REAR GUARDS IS INVOLVED WITH THE BALL
                                If DieRoll <= 20 Then

                                    'PLAYER PASSES TO FORWARD WHO COVERS THE CORNER
                                    GameClock.PotentialAssistBy = 1
                                    ' The passer is stored in PotentialAssistBy before the ball
                                    ' moves, so the receiver is already the holder when
                                    ' StealAttemptDrive runs.
                                    GameClock.PlayerWithBall = 4

                                    ' The argument pair passed to StealAttemptDrive differs per
                                    ' branch. A True result is recorded as "PassStolen" after the
                                    ' turnover.
                                    PotentialSteal = StealAttemptDrive(1, 1)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        ' Rolls 30 to 100 (71 of 100) give a fast break; 1 to 29
                                        ' hand the new offense a normal possession.
                                        StealChance = Int(100 * Rnd()) + 1

                                        'NOTE: SINCE THIS PLAYER HAS TO GET DOWNCOURT TO STOP THE ACTION
                                        'DON'T SHOW A FAST BREAK IF HE COMES FROM THE POINT OF ATTACK DEFENSIVELY
                                        If StealChance >= 30 Then
                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        ' An unstolen pass always ends this press at stage 5,
                                        ' which on the next call only spends clock and brings the
                                        ' ball up.
                                        CurrentPlay.PressStage = 5

                                    End If

                                Else

                                    'PLAYER PASSES TO FORWARD WHO COVERS THE OPPOSITE POST
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                    ' The same flow as the corner pass, using the argument pair 1,
                                    ' 2.
                                    PotentialSteal = StealAttemptDrive(1, 2)


                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        If StealChance >= 30 Then

                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If

                            Else

                                'FORWARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 20 Then

                                    'BALL IS PASSED FROM FORWARD ON BALL SIDE TO GUARD WHO INITIALLY PASSED TO HIM
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 5

                                    ' In the forwards branch, the short pass (roll 1 to 20) goes
                                    ' to slot 5 with the argument pair 2, 1.
                                    PotentialSteal = StealAttemptDrive(2, 1)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1

                                        'NOTE: SINCE THIS PLAYER HAS TO GET DOWNCOURT TO STOP THE ACTION
                                        'DON'T SHOW A FAST BREAK IF HE COMES FROM THE POINT OF ATTACK DEFENSIVELY
                                        If StealChance >= 30 Then

                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                Else

                                    'BALL IS PASSED TO THE FORWARD ON THE OPPOSITE SIDE
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                    ' The longer pass goes to slot 1 with the argument pair 2, 3.
                                    PotentialSteal = StealAttemptDrive(2, 3)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1

                                        If StealChance >= 30 Then

                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If

                            End If


                        Else

                            ' When no steal is attempted, a fresh roll of 1 to 40 sets a trap, but
                            ' only in stage 2. In stage 4 every roll falls through to the reset
                            ' below.
                            DieRoll = Int(Rnd() * 100) + 1

                            If DieRoll <= 40 And CurrentPlay.PressStage = 2 Then

                                'INITIAL PRESSERS HAVE SET A TRAP

                                Dim lngTempClockAdj As Short
                                lngTempClockAdj = GetTimeOffClock(1, 2)
                                TakeTimeOff((lngTempClockAdj))
                                ' The trap records the current holder as passer and moves the ball
                                ' to slot 3. Stage 3 then reads that passer to pick the guard who
                                ' receives the next pass.
                                GameClock.PotentialAssistBy = GameClock.PlayerWithBall
                                GameClock.PlayerWithBall = 3
                                doPlayText("PressPass")
                                CurrentPlay.PlayFlag = "RunPress"
                                CurrentPlay.PressStage = 3

                            Else

                                'INITIAL PRESSERS ARE SCRAMBLING TO GET BACK ON THEIR MAN (AFTER BALL IS
                                'PASSED AND FAILS TO ALLOW GOOD ATTACK)

                                Dim lngTempClockAdj As Short
                                lngTempClockAdj = GetTimeOffClock(1, 2)
                                TakeTimeOff((lngTempClockAdj))

                                ' The ball swaps between slots 1 and 2: slot 1 goes to 2, and any
                                ' other holder (2, or 3 after a trap) goes to 1. PotentialAssistBy
                                ' is set to 1 or 2 by the same test, not copied from the holder.
                                If GameClock.PlayerWithBall = 1 Then

                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                Else

                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                End If

                                doPlayText("PressPass")
                                CurrentPlay.PlayFlag = "RunPress"
                                CurrentPlay.PressStage = 5

                            End If

                        End If

                    Else

                        Dim BreakdownChance As Short
                        ' After a failed press roll, the breakdown chance is half the shortfall
                        ' from 100. With CurrentAdjustment 75, Int(25 / 2) = 12, so rolls 1 to 12
                        ' are a breakdown. A stronger press therefore both holds more often and
                        ' breaks down less.
                        BreakdownChance = Int((100 - CurrentAdjustment) / 2)
                        DieRoll = Int(Rnd() * 100) + 1


                        If DieRoll <= BreakdownChance Then

                            'FAILED TRAP DETECTED...MIDDLE ONE-OUTS TRICK...IMMEDIATELY PRESS THE POINT GUARD

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            ' A breakdown performs the same ball swap but sets
                            ' "PassStealFastBreak" and leaves PressStage as it was.
                            CurrentPlay.PlayFlag = "PassStealFastBreak"

                        Else

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "RunPress"
                            ' Without a breakdown, the swap simply ends the press at stage 5.
                            CurrentPlay.PressStage = 5

                        End If

                    End If

                ElseIf CurrentPlay.PressStage = 3 Then

                    'CALL THE GUARD WHO DOESN'T HAVE THE BALL TO RUN AN ONE-OUT TRAP
                    Dim lngTempClockAdj As Short
                    ' Stage 3 completes the trap. The ball goes to whichever of slots 1 and 2 did
                    ' not make the trap pass (a passer of 1 sends it to 2, any other to 1), and
                    ' slot 3 becomes the passer. For example, a trap from slot 1 left the ball at
                    ' 3 with PotentialAssistBy 1; now the ball goes to 2 with PotentialAssistBy 3.
                    lngTempClockAdj = GetTimeOffClock(1, 2)
                    TakeTimeOff((lngTempClockAdj))

                    If GameClock.PotentialAssistBy = 1 Then

                        GameClock.PlayerWithBall = 2

                    Else

                        GameClock.PlayerWithBall = 1

                    End If

                    GameClock.PotentialAssistBy = 3

                    doPlayText("PressPass")
                    CurrentPlay.PlayFlag = "RunPress"
                    ' Stage 7 sends the next call back through the pickup branch, which moves the
                    ' press on to stage 4.
                    CurrentPlay.PressStage = 7

                ElseIf CurrentPlay.PressStage = 5 Then

                    'OTHERWISE IF CONDITIONS ARE NOT MET AT ALL TURN INTO A NORMAL OFFENSIVE SET
                    Dim lngTempClockAdj As Short
                    ' Stage 5 ends the press with a slice of bounds 2 and 4, followed by the
                    ' ball-up sequence.
                    lngTempClockAdj = GetTimeOffClock(2, 4)
                    TakeTimeOff((lngTempClockAdj))

                    GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                    CurrentPlay.PlayFlag = "DetermineAction"
                    doPlayText("BallUp")
                    ShotMade = True
                    gblFNBPlayerSelection = False

                End If

            ElseIf CurrentPlay.DefenseSet = 8 Then  'DOUBLE-DOUBLE FULL COURT PRESS

                ' The double-double press follows set 7's stage flow and averaging. It differs in
                ' three ways: the pass split is at 30, fast breaks need 60 or more, and the
                ' breakdown chance is 30% of the shortfall.
                If CurrentPlay.PressStage = 1 Or CurrentPlay.PressStage = 7 Then

                    'PICK UP FULL COURT PRESS
                    GameClock.FoulOnPlay = False
                    PotentialSteal = False
                    PotentialDefensiveTeamMistake = False
                    CurrentPlay.PlayFlag = "RunPress"

                    If CurrentPlay.PressStage = 1 Then

                        CurrentPlay.PressStage = 2

                    Else

                        CurrentPlay.PressStage = 4

                    End If

                ElseIf CurrentPlay.PressStage = 2 Or CurrentPlay.PressStage = 4 Then  'REAR GUARDS

                    Dim CurrentAdjustment As Short = 0
                    Dim CurrentLoop As Short = 1

                    Do

                        CurrentAdjustment = CurrentAdjustment + courtPlayers(GameClock.Defenders, CurrentLoop).Rating_DefenseAware(CurrentPlay.DefenseSet)
                        CurrentLoop = CurrentLoop + 1

                    Loop Until CurrentLoop > 5

                    'CREATE AVERAGE FOR PRESS AWARENESS
                    CurrentAdjustment = Int(CurrentAdjustment / 5) + 10

                    ' The same example average of 75 gives a steal-attempt threshold of 37 on the
                    ' second roll, as in set 7.
                    If CurrentAdjustment > 90 Then CurrentAdjustment = 90


                    Dim DieRoll As Short = Int(Rnd() * 100) + 1
                    Dim DieRoll2 As Short
                    Dim StealChance As Short

                    If DieRoll <= CurrentAdjustment Then

                        DieRoll2 = Int(CurrentAdjustment / 2)
                        DieRoll = Int(Rnd() * 100) + 1


                        If DieRoll <= DieRoll2 Then

                            'PASS STEAL ATTEMPT
                            DieRoll = Int(Rnd() * 100) + 1

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            ' The third roll was drawn before the clock slice, so the 1-to-30
                            ' split below uses that value.
                            If GameClock.PlayerWithBall = 1 Then

                                'REAR GUARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 30 Then

                                    'PASS GOES TO FORWARD WHO COVERS THE CORNER
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 4

                                    ' The corner pass from slot 1 goes to slot 4 with the argument
                                    ' pair 1, 4.
                                    PotentialSteal = StealAttemptDrive(1, 4)


                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        ' A corner steal becomes a fast break only if the roll is
                                        ' 60 or more and slot 4 of the team named by
                                        ' GameClock.Possession has Rating_Athletic of at least 60.
                                        ' That rating is read after NewPossession has run.
                                        ' Otherwise BallPosition is set to 1 directly, with
                                        ' "ContinuePossession".
                                        StealChance = Int(100 * Rnd()) + 1
                                        'SINCE THIS PLAYER HAS FAR TO GO TO STEAL IT FOR A FAST BREAK
                                        'RECIEVE DOUBLE BONUS: NO FAST BREAK IF HE STARTS IN THE FAR CORNER

                                        If StealChance >= 60 And courtPlayers(GameClock.Possession, 4).Rating_Athletic >= 60 Then
                                            CurrentPlay.PlayFlag = "FastBreak"
                                        Else

                                            GameClock.BallPosition = 1
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                Else

                                    'PASS GOES TO FORWARD WHO COVERS THE OPPOSITE POST
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                    ' The post pass goes to slot 2 with the argument pair 1, 3.
                                    PotentialSteal = StealAttemptDrive(1, 3)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        ' The post pass has no athletic condition: rolls 60 to 100
                                        ' (41 of 100) give a fast break.
                                        If StealChance >= 60 Then
                                            CurrentPlay.PlayFlag = "FastBreak"
                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If

                            Else

                                'FORWARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 30 Then

                                    'PASS GOES TO THE CORNER
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 5
                                    ' In the forwards branch, the corner pass goes to slot 5 with
                                    ' the argument pair 2, 5. Its fast break again requires slot
                                    ' 5's Rating_Athletic to be 60 or more.
                                    PotentialSteal = StealAttemptDrive(2, 5)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        'SINCE THIS PLAYER HAS FAR TO GO TO STEAL IT FOR A FAST BREAK
                                        'RECIEVE DOUBLE BONUS: NO FAST BREAK IF HE STARTS IN THE FAR CORNER

                                        If StealChance >= 60 And courtPlayers(GameClock.Possession, 5).Rating_Athletic >= 60 Then
                                            CurrentPlay.PlayFlag = "FastBreak"
                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                Else

                                    'PASS GOES TO THE PLAYER UP THE MIDDLE
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                    ' The pass up the middle goes to slot 1 with the argument pair
                                    ' 2, 2. Fast breaks on rolls 60 and up.
                                    PotentialSteal = StealAttemptDrive(2, 2)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        If StealChance >= 60 Then

                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If


                            End If


                        Else

                            DieRoll = Int(Rnd() * 100) + 1

                            ' As in set 7, a trap needs a roll of 1 to 40 and stage 2. Stage 4
                            ' never traps.
                            If DieRoll <= 40 And CurrentPlay.PressStage = 2 Then

                                Dim lngTempClockAdj As Short
                                lngTempClockAdj = GetTimeOffClock(1, 2)
                                TakeTimeOff((lngTempClockAdj))
                                'INITIAL PRESSERS HAVE SET A TRAP
                                GameClock.PotentialAssistBy = GameClock.PlayerWithBall
                                GameClock.PlayerWithBall = 3

                                doPlayText("PressPass")
                                CurrentPlay.PlayFlag = "RunPress"
                                CurrentPlay.PressStage = 3

                            Else

                                'INITIAL PRESSERS ARE SCRAMBLING TO GET BACK ON THEIR MAN (AFTER BALL IS
                                'PASSED AND FAILS TO ALLOW GOOD ATTACK)

                                Dim lngTempClockAdj As Short
                                lngTempClockAdj = GetTimeOffClock(1, 2)
                                TakeTimeOff((lngTempClockAdj))

                                If GameClock.PlayerWithBall = 1 Then

                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                Else

                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                End If

                                doPlayText("PressPass")
                                CurrentPlay.PlayFlag = "RunPress"
                                CurrentPlay.PressStage = 5

                            End If

                        End If

                    Else

                        Dim BreakdownChance As Short
                        ' Breakdown here is 30% of the shortfall. With CurrentAdjustment 75,
                        ' Int(25 * 0.3) = 7, so rolls 1 to 7.
                        BreakdownChance = Int((100 - CurrentAdjustment) * 0.3)
                        DieRoll = Int(Rnd() * 100) + 1

                        'BREAKDOWN DETECTED
                        If DieRoll <= BreakdownChance Then
                            Dim lngTempClockAdj As Short

                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            ' On a breakdown the ball swaps and the flag becomes
                            ' "PassStealFastBreak", with PressStage left unchanged.
                            CurrentPlay.PlayFlag = "PassStealFastBreak"

                        Else

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "RunPress"
                            CurrentPlay.PressStage = 5

                        End If

                    End If

                ElseIf CurrentPlay.PressStage = 3 Then

                    'CALL THE GUARD WHO DOESN'T HAVE THE BALL TO RUN AN ONE-OUT TRAP
                    Dim lngTempClockAdj As Short
                    ' Stage 3 completes the trap the same way as in set 7, then goes on to stage 7
                    ' for the re-pickup.
                    lngTempClockAdj = GetTimeOffClock(1, 2)

                    TakeTimeOff((lngTempClockAdj))

                    If GameClock.PotentialAssistBy = 1 Then

                        GameClock.PlayerWithBall = 2

                    Else

                        GameClock.PlayerWithBall = 1

                    End If

                    GameClock.PotentialAssistBy = 3
                    doPlayText("PressPass")
                    CurrentPlay.PlayFlag = "RunPress"
                    CurrentPlay.PressStage = 7

                ElseIf CurrentPlay.PressStage = 5 Then

                    Dim lngTempClockAdj As Short
                    ' Stage 5 uses bounds 2 and 4, then the ball-up sequence.
                    lngTempClockAdj = GetTimeOffClock(2, 4)

                    TakeTimeOff((lngTempClockAdj))

                    GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                    CurrentPlay.PlayFlag = "DetermineAction"
                    doPlayText("BallUp")
                    ShotMade = True
                    gblFNBPlayerSelection = False

                End If

            ElseIf CurrentPlay.DefenseSet = 9 Then  'MIXED ZONE/ONE OUT PRESS

                ' The mixed zone press shares the set 7 stage flow. Differences: corner passes
                ' (roll 1 to 30) never call StealAttemptDrive and go straight to stage 5; only the
                ' other pass can be stolen, with a fast break on 90 or more (11 of 100); and the
                ' breakdown chance is 10% of the shortfall.
                If CurrentPlay.PressStage = 1 Or CurrentPlay.PressStage = 7 Then

                    'PICK UP FULL COURT PRESS
                    GameClock.FoulOnPlay = False
                    PotentialSteal = False
                    PotentialDefensiveTeamMistake = False
                    CurrentPlay.PlayFlag = "RunPress"

                    If CurrentPlay.PressStage = 1 Then

                        CurrentPlay.PressStage = 2

                    Else

                        CurrentPlay.PressStage = 4

                    End If

                ElseIf CurrentPlay.PressStage = 2 Or CurrentPlay.PressStage = 4 Then

                    Dim CurrentAdjustment As Short = 0
                    Dim CurrentLoop As Short = 1

                    Do

                        CurrentAdjustment = CurrentAdjustment + courtPlayers(GameClock.Defenders, CurrentLoop).Rating_DefenseAware(CurrentPlay.DefenseSet)
                        CurrentLoop = CurrentLoop + 1

                    Loop Until CurrentLoop > 5

                    'CREATE AVERAGE FOR PRESS AWARENESS
                    CurrentAdjustment = Int(CurrentAdjustment / 5) + 10

                    If CurrentAdjustment > 90 Then CurrentAdjustment = 90


                    Dim DieRoll As Short = Int(Rnd() * 100) + 1
                    Dim DieRoll2 As Short
                    Dim StealChance As Short


                    If DieRoll <= CurrentAdjustment Then

                        DieRoll2 = Int(CurrentAdjustment / 2)
                        DieRoll = Int(Rnd() * 100) + 1


                        If DieRoll <= DieRoll2 Then

                            'PASS STEAL ATTEMPT
                            DieRoll = Int(Rnd() * 100) + 1

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                'REAR GUARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 30 Then

                                    'PASS GOES TO FORWARD WHO COVERS THE CORNER
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 4

                                    ' The corner pass carries no steal check in this set, so it
                                    ' always reaches stage 5.
                                    doPlayText("PressPass")
                                    CurrentPlay.PlayFlag = "RunPress"
                                    CurrentPlay.PressStage = 5

                                Else

                                    'PASS GOES TO FORWARD WHO COVERS THE OPPOSITE POST
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                    ' The post pass goes to slot 2 with the argument pair 1, 2.
                                    ' Only this pass and the middle pass below can turn the ball
                                    ' over.
                                    PotentialSteal = StealAttemptDrive(1, 2)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        If StealChance >= 90 Then
                                            CurrentPlay.PlayFlag = "FastBreak"
                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If

                            Else

                                'FORWARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 30 Then

                                    'PASS GOES TO THE CORNER
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 5

                                    doPlayText("PressPass")
                                    CurrentPlay.PlayFlag = "RunPress"
                                    CurrentPlay.PressStage = 5

                                Else

                                    'PASS GOES TO THE PLAYER UP THE MIDDLE
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                    ' The pass up the middle goes to slot 1 with the argument pair
                                    ' 2, 1. Rolls 90 to 100 give a fast break.
                                    PotentialSteal = StealAttemptDrive(2, 1)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        If StealChance >= 90 Then

                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If


                            End If


                        Else

                            DieRoll = Int(Rnd() * 100) + 1

                            ' Trap condition as in sets 7 and 8: a roll of 1 to 40 during stage 2
                            ' only.
                            If DieRoll <= 40 And CurrentPlay.PressStage = 2 Then

                                'INITIAL PRESSERS HAVE SET A TRAP
                                Dim lngTempClockAdj As Short
                                lngTempClockAdj = GetTimeOffClock(1, 2)
                                TakeTimeOff((lngTempClockAdj))
                                GameClock.PotentialAssistBy = GameClock.PlayerWithBall
                                GameClock.PlayerWithBall = 3

                                doPlayText("PressPass")
                                CurrentPlay.PlayFlag = "RunPress"
                                CurrentPlay.PressStage = 3

                            Else

                                'INITIAL PRESSERS ARE SCRAMBLING TO GET BACK ON THEIR MAN (AFTER BALL IS
                                'PASSED AND FAILS TO ALLOW GOOD ATTACK)

                                Dim lngTempClockAdj As Short
                                lngTempClockAdj = GetTimeOffClock(1, 2)
                                TakeTimeOff((lngTempClockAdj))

                                If GameClock.PlayerWithBall = 1 Then

                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                Else

                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                End If

                                doPlayText("PressPass")
                                CurrentPlay.PlayFlag = "RunPress"
                                CurrentPlay.PressStage = 5

                            End If

                        End If

                    Else

                        Dim BreakdownChance As Short
                        ' Breakdown is 10% of the shortfall. With CurrentAdjustment 75, Int(2.5) =
                        ' 2, so only rolls 1 and 2.
                        BreakdownChance = Int((100 - CurrentAdjustment) * 0.1)
                        DieRoll = Int(Rnd() * 100) + 1

                        'BREAKDOWN DETECTED
                        If DieRoll <= BreakdownChance Then

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "PassStealFastBreak"

                        Else

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "RunPress"
                            CurrentPlay.PressStage = 5

                        End If

                    End If

                ElseIf CurrentPlay.PressStage = 3 Then

                    'CALL THE GUARD WHO DOESN'T HAVE THE BALL TO RUN AN ONE-OUT TRAP
                    Dim lngTempClockAdj As Short
                    ' Stage 3 completes the trap as in set 7: the other guard receives the ball,
                    ' slot 3 becomes the passer, and stage 7 follows.
                    lngTempClockAdj = GetTimeOffClock(1, 2)

                    TakeTimeOff((lngTempClockAdj))

                    If GameClock.PotentialAssistBy = 1 Then

                        GameClock.PlayerWithBall = 2

                    Else

                        GameClock.PlayerWithBall = 1

                    End If

                    GameClock.PotentialAssistBy = 3
                    doPlayText("PressPass")
                    CurrentPlay.PlayFlag = "RunPress"
                    CurrentPlay.PressStage = 7

                ElseIf CurrentPlay.PressStage = 5 Then

                    Dim lngTempClockAdj As Short
                    ' Stage 5 uses bounds 2 and 4, then the ball-up sequence.
                    lngTempClockAdj = GetTimeOffClock(2, 4)

                    TakeTimeOff((lngTempClockAdj))

                    GameClock.BallPosition = CURRENT_POSITION.OFFENSIVE_TEAM
                    CurrentPlay.PlayFlag = "DetermineAction"
                    doPlayText("BallUp")
                    ShotMade = True
                    gblFNBPlayerSelection = False

                End If

            ElseIf CurrentPlay.DefenseSet = 10 Then  'DOUBLE TEAM POINT GUARD

                ' The point-guard double team has no trap and no stages 3, 4 or 7. Stage 1 goes to
                ' 2, stage 2 goes to 5 or a turnover, and stage 5 brings the ball up. Unlike the
                ' other pickups, this one spends clock (bounds 4 and 6) and shows "BallUp" text.
                If CurrentPlay.PressStage = 1 Then

                    'PICK UP FULL COURT PRESS
                    GameClock.FoulOnPlay = False
                    PotentialSteal = False
                    PotentialDefensiveTeamMistake = False
                    CurrentPlay.PlayFlag = "RunPress"

                    If CurrentPlay.PressStage = 1 Then

                        CurrentPlay.PressStage = 2

                    End If

                    Dim lngTempClockAdj As Short
                    lngTempClockAdj = GetTimeOffClock(4, 6)

                    TakeTimeOff((lngTempClockAdj))
                    doPlayText("BallUp")

                ElseIf CurrentPlay.PressStage = 2 Then

                    ' Averaging, the 90 cap and the two rolls work as in sets 7 to 9. A hold that
                    ' does not reach the second threshold only swaps the ball and moves to stage
                    ' 5.
                    Dim CurrentAdjustment As Short = 0
                    Dim CurrentLoop As Short = 1

                    Do

                        CurrentAdjustment = CurrentAdjustment + courtPlayers(GameClock.Defenders, CurrentLoop).Rating_DefenseAware(CurrentPlay.DefenseSet)
                        CurrentLoop = CurrentLoop + 1

                    Loop Until CurrentLoop > 5

                    'CREATE AVERAGE FOR PRESS AWARENESS
                    CurrentAdjustment = Int(CurrentAdjustment / 5) + 10

                    If CurrentAdjustment > 90 Then CurrentAdjustment = 90


                    Dim DieRoll As Short = Int(Rnd() * 100) + 1
                    Dim DieRoll2 As Short
                    Dim StealChance As Short


                    If DieRoll <= CurrentAdjustment Then

                        DieRoll2 = Int(CurrentAdjustment / 2)
                        DieRoll = Int(Rnd() * 100) + 1


                        If DieRoll <= DieRoll2 Then

                            'PASS STEAL ATTEMPT
                            DieRoll = Int(Rnd() * 100) + 1

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)

                            TakeTimeOff((lngTempClockAdj))

                            ' Pass targets in this set: from slot 1, rolls 1 to 30 go to slot 2
                            ' with no steal check, and higher rolls go to slot 4. From any other
                            ' holder, rolls 1 to 30 go to slot 1 with no steal check, and higher
                            ' rolls go to slot 4.
                            If GameClock.PlayerWithBall = 1 Then

                                'REAR GUARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 30 Then

                                    'PASS GOES TO FORWARD WHO COVERS THE CORNER
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 2

                                    doPlayText("PressPass")
                                    CurrentPlay.PlayFlag = "RunPress"
                                    CurrentPlay.PressStage = 5

                                Else

                                    'PASS GOES TO FORWARD WHO COVERS THE OPPOSITE POST
                                    GameClock.PotentialAssistBy = 1
                                    GameClock.PlayerWithBall = 4

                                    ' The pass to slot 4 uses the argument pair 1, 2. A steal
                                    ' gives a fast break only on 90 or more.
                                    PotentialSteal = StealAttemptDrive(1, 2)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        If StealChance >= 90 Then
                                            CurrentPlay.PlayFlag = "FastBreak"
                                        Else

                                            ' Without a fast break, this set writes BallPosition
                                            ' as the literal 0 before "ContinuePossession".
                                            GameClock.BallPosition = 0
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If

                            Else

                                'FORWARDS ARE INVOLVED WITH THE BALL
                                If DieRoll <= 30 Then

                                    'BALL GOES TO THE FORWARD ON THE BALL SIDE WHO COVERS THE CORNER
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 1

                                    doPlayText("PressPass")
                                    CurrentPlay.PlayFlag = "RunPress"
                                    CurrentPlay.PressStage = 5

                                Else

                                    'BALL GOES TO GUARD WHO COVERS THE CORNER
                                    GameClock.PotentialAssistBy = 2
                                    GameClock.PlayerWithBall = 4

                                    ' The pass to slot 4 from a holder other than slot 1 uses the
                                    ' argument pair 2, 1. The thresholds match the branch above.
                                    PotentialSteal = StealAttemptDrive(2, 1)

                                    If PotentialSteal = True Then

                                        SetupInteriorPass()

                                        NewPossession()
                                        CurrentPlay.PlayResult = "PassStolen"
                                        StealChance = Int(100 * Rnd()) + 1
                                        If StealChance >= 90 Then

                                            CurrentPlay.PlayFlag = "FastBreak"

                                        Else

                                            GameClock.BallPosition = 0
                                            CurrentPlay.PlayFlag = "ContinuePossession"

                                        End If

                                    Else

                                        doPlayText("PressPass")
                                        CurrentPlay.PlayFlag = "RunPress"
                                        CurrentPlay.PressStage = 5

                                    End If

                                End If


                            End If


                        Else

                            'NO TRAP
                            Dim lngTempClockAdj As Short
                            ' The second roll missed: the ball swaps between slots 1 and 2, and
                            ' the press ends at stage 5.
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "RunPress"
                            CurrentPlay.PressStage = 5

                        End If

                    Else

                        Dim BreakdownChance As Short
                        ' Breakdown is 10% of the shortfall, as in set 9. On a breakdown the ball
                        ' goes to slot 4 from either holder, rather than swapping between 1 and 2.
                        BreakdownChance = Int((100 - CurrentAdjustment) * 0.1)
                        DieRoll = Int(Rnd() * 100) + 1

                        'BREAKDOWN DETECTED
                        If DieRoll <= BreakdownChance Then

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)

                            TakeTimeOff((lngTempClockAdj))

                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 4

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 4

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "PassStealFastBreak"

                        Else

                            Dim lngTempClockAdj As Short
                            lngTempClockAdj = GetTimeOffClock(1, 2)
                            TakeTimeOff((lngTempClockAdj))

                            ' Without a breakdown, the ordinary 1-and-2 swap applies and the press
                            ' goes to stage 5.
                            If GameClock.PlayerWithBall = 1 Then

                                GameClock.PotentialAssistBy = 1
                                GameClock.PlayerWithBall = 2

                            Else

                                GameClock.PotentialAssistBy = 2
                                GameClock.PlayerWithBall = 1

                            End If

                            doPlayText("PressPass")
                            CurrentPlay.PlayFlag = "RunPress"
                            CurrentPlay.PressStage = 5

                        End If

                    End If

                ElseIf CurrentPlay.PressStage = 5 Then

                    ' Stage 5 in this set takes no clock, shows no text, and sets BallPosition to
                    ' 1 directly before "DetermineAction".
                    GameClock.BallPosition = 1
                    CurrentPlay.PlayFlag = "DetermineAction"
                    ShotMade = True
                    gblFNBPlayerSelection = False

                End If

            End If


            ' Only ball-up outcomes set ShotMade. Turnovers, passes and trap steps leave the sets
            ' untouched, so a press still in progress keeps its DefenseSet for the next call.
            If ShotMade = True Then

                ' The defense is chosen first because two of the tests below read the new
                ' DefenseSet.
                CurrentPlay.DefenseSet = GetDefenseSet()

                ' If the holder is not slot 1 and OffenseSet is 7 or lower, the offense resets to
                ' 0 at PlayStage 1, whatever defense was picked. For example, holder 2 with
                ' OffenseSet 3 gives 0.
                If GameClock.PlayerWithBall > 1 And CurrentPlay.OffenseSet <= 7 Then

                    CurrentPlay.OffenseSet = 0
                    CurrentPlay.PlayStage = 1

                ElseIf CurrentPlay.DefenseSet > 1 Then

                    ' Otherwise a new offense is drawn when the new defense is above 1. When the
                    ' defense is 1, an offense is drawn only if OffenseSet is above 7; in every
                    ' other case OffenseSet is kept.
                    CurrentPlay.OffenseSet = GetOffenseSet()

                ElseIf CurrentPlay.OffenseSet > 7 And CurrentPlay.DefenseSet = 1 Then

                    CurrentPlay.OffenseSet = GetOffenseSet()

                End If

            End If

        Else

            'THE RUNPLAY SYSTEM THAT RESULTS IN A FOUL OCCURING:

            'FIRST CHOOSE THE PLAYERS

            Dim lngTempClockAdj As Short
            ' The foul path takes a slice with bounds 1 and 2, then marks the ball dead before
            ' CheckForSubs is called.
            lngTempClockAdj = GetTimeOffClock(1, 2)

            TakeTimeOff((lngTempClockAdj))
            GameClock.IsDeadball = True

            CheckForSubs()


            'THIS SECTION OF CODE RUNS IF HOME TEAM IS ON DEFENSE
            '*******THESE TWO SECTIONS IF HOME TEAM IS DEFENDING*********
            If GameClock.Defenders = PossessionArrow.Home And GameClock.TeamFoulsHome >= 7 Then

                ' Bonus rule for home defenders: 7 to 9 team fouls give FoulShotsLeft 11, and 10
                ' or more give 2, both flagged as a shooting foul. Below 7, the offense keeps the
                ' ball with "ContinuePossession". For example, 9 fouls gives 11, 10 gives 2 and 6
                ' gives no shots.
                CurrentPlay.IsShootingFoul = True

                If GameClock.TeamFoulsHome < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If

                CurrentPlay.PlayFlag = "ShootFreeThrow"


            ElseIf GameClock.Defenders = PossessionArrow.Home And GameClock.TeamFoulsHome < 7 Then

                CurrentPlay.PlayFlag = "ContinuePossession"

            End If

            '*********THESE TWO SECTIONS IF THE AWAY TEAM IS DEFENDING********
            If GameClock.Defenders = PossessionArrow.Away And GameClock.TeamFoulsAway >= 7 Then

                ' The same rule for away defenders. Only one team's pair can fire for a given
                ' GameClock.Defenders, and any other value leaves the flag as it was.
                CurrentPlay.IsShootingFoul = True

                If GameClock.TeamFoulsAway < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If

                CurrentPlay.PlayFlag = "ShootFreeThrow"


            ElseIf GameClock.Defenders = PossessionArrow.Away And GameClock.TeamFoulsAway < 7 Then

                CurrentPlay.PlayFlag = "ContinuePossession"

            End If


        End If

    End Sub

End Class
