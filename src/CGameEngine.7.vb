Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
    ''' <summary>
    ''' Resolves one step of the press named by DefenseSet (6 half-court, 7 to 9 full-court, 10
    ''' half-court trap), driven by PressStage, and ends most paths by setting PlayFlag and MoveName
    ''' and enabling MoveTimer for the next animation.
    ''' </summary>
    Private Sub ResolvePressPlay()
        ' VB starts a local Boolean as False, so both flags begin False. OMationFlag takes the
        ' result of LetPlayHappen or CheckForSteal, and DMationFlag takes the result of
        ' CheckForOffenseMistake. Each branch reads only the value its own path assigned.
        Dim OMationFlag, DMationFlag As Boolean
        ' This flag is set True only on paths that end with a ball-up, or with stage 5 of the
        ' trap. The block after all the press branches reads it to decide whether new offense and
        ' defense sets are chosen.
        Dim OCTELogoFlag As Boolean = False
        ' This flag stays False unless CheckForTenSeconds runs. That happens only when neither the
        ' play nor a mistake occurred, and the ElseIf chain in the half-court press depends on
        ' this default.
        Dim TenSecondsFlag As Boolean
        ' Int returns Double. With Option Strict Off each assignment to these Short variables
        ' narrows silently, so every roll and percentage here is a whole number.
        Dim TestVal1, BreakRoll, rndSelect, SumSpot, NumB, StealSpot, TimeOff As Short
        ' Holds the string that CheckForOneOnOne returns. It is compared only once, against
        ' "Offense".
        Dim TestVal4 As String

        ' A foul is only rolled when the defending team's checkbox is checked. Otherwise
        ' FoulOnPlay is forced False for the whole step.
        If chkFoulsOn(Game.Defenders).CheckState = System.Windows.Forms.CheckState.Checked Then
            ' The result goes into Game.FoulOnPlay rather than a local, so it is shared state that
            ' every later branch of this method reads.
            Game.FoulOnPlay = CheckForFoul()
        Else
            ' Writing False here matters because FoulOnPlay is a field of Game. Without this line
            ' it would keep whatever value an earlier play left in it.
            Game.FoulOnPlay = False
        End If

        ' Everything down to the final Else is the press logic. A foul step skips all of it: no
        ' press stage advances, no MoveName is set and MoveTimer is not enabled.
        If Game.FoulOnPlay = False Then
            ' The half-court press has no pass or reversal stages. Any PressStage other than 1
            ' goes straight to the resolving branch, and every outcome of that branch finishes the
            ' press in the same call.
            If PlayCall.DefenseSet = 6 Then

                ' Stage 1 only starts the "HalfUp" animation and takes no clock time. The press is
                ' resolved on the next call at stage 2.
                If PlayCall.PressStage = 1 Then

                    Game.FoulOnPlay = False

                    OMationFlag = False
                    DMationFlag = False

                    ' PlayFlag stays "RunPress" and PressStage moves to 2. On the next call this
                    ' method sees a stage other than 1 and goes to the resolving Else branch
                    ' below.
                    PlayCall.PlayFlag = "RunPress"
                    PlayCall.PressStage = 2

                    MoveName = "HalfUp"
                    ' MoveName is assigned first, so the new animation name is already in place
                    ' when MoveTimer is switched on. Every path in this method that enables the
                    ' timer keeps that order.
                    frmGameScreen.MoveTimer.Enabled = True
                Else

                    ' Uses only the ball handler's defender, plus 10. Unlike the full-court
                    ' presses this value is not capped at 90, so a rating of 90 or more makes the
                    ' check below always pass.
                    TestVal1 = CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_DefenseAware(PlayCall.DefenseSet) + 10

                    ' Rnd is in [0, 1), so this roll is 1 to 100 and "rndSelect <= X" succeeds X
                    ' percent of the time.
                    rndSelect = Int(Rnd() * 100) + 1
                    ' Example: a defender rating of 65 gives TestVal1 75. Rolls 1 to 75 take this
                    ' contested path, and rolls 76 to 100 go to the Else branch, where the offense
                    ' gets through.
                    If rndSelect <= TestVal1 Then
                        ' The contested press uses clock bounds 5 and 7, against 3 and 5 for the
                        ' beaten press below. The time is taken before the one-on-one check, so it
                        ' is charged whatever that check returns.
                        TimeOff = GetTimeOffClock(5, 7)
                        Call TakeTimeOff(TimeOff)

                        ' Only the exact string "Offense" skips the contested play. Any other
                        ' result goes on to LetPlayHappen.
                        TestVal4 = CheckForOneOnOne()
                        ' An "Offense" result ends the press with the same ball-up steps as a
                        ' beaten press, but after the larger clock charge above.
                        If TestVal4 = "Offense" Then
                            ' BallPosition 1 with PlayFlag "DetermineAction" returns the
                            ' possession to the ordinary flow. SetOffensePositions("BallUp")
                            ' places the players before the BallUp animation starts.
                            Game.BallPosition = 1
                            PlayCall.PlayFlag = "DetermineAction"
                            Call SetOffensePositions("BallUp")
                            ' Marks the press as ended, so the block at the end of the method
                            ' picks new sets.
                            OCTELogoFlag = True
                            ' SwishYet is cleared on each path that also sets OCTELogoFlag.
                            SwishYet = False
                            MoveName = "BallUp"
                            frmGameScreen.MoveTimer.Enabled = True
                        Else

                            ' Later checks run in a fixed order. A mistake is only checked when
                            ' the play did not happen, and ten seconds only when there was no
                            ' mistake, so at most one of the three outcomes fires.
                            OMationFlag = LetPlayHappen()

                            ' Assigned after LetPlayHappen has run, so only the calls later in
                            ' this step see "Drive".
                            PlayCall.PlayerDecision = "Drive"

                            ' Both conditions are read after LetPlayHappen has returned. So the
                            ' mistake and ten-second checks follow whatever FoulOnPlay holds at
                            ' this point, not the value tested at the top.
                            If OMationFlag = False And Game.FoulOnPlay = False Then
                                ' A True result leads to the turnover branch below. That branch
                                ' keeps BallPosition 1 and sets "ContinuePossession" without any
                                ' fast-break roll.
                                DMationFlag = CheckForOffenseMistake()

                                If DMationFlag = False Then
                                    ' This is reached only when both the play check and the
                                    ' mistake check returned False. That is why the third ElseIf
                                    ' below can pair TenSecondsFlag with OMationFlag alone.
                                    TenSecondsFlag = CheckForTenSeconds()

                                End If
                            End If

                            ' The branches are tested in order and the first match wins: play
                            ' happened, then mistake, then ten seconds, then nothing happened,
                            ' then foul. Every branch but the last also requires FoulOnPlay to be
                            ' False.
                            If OMationFlag = True And Game.FoulOnPlay = False Then

                                ' RunResolution runs before the break roll and the ball placement.
                                ' So the ball image is drawn beside the player that Possession and
                                ' PlayerWithBall name after resolution.
                                RunResolution()

                                ' More than 10 means 90 out of 100 rolls lead to a fast break
                                ' after this turnover.
                                BreakRoll = Int(100 * Rnd()) + 1

                                ' Example: a roll of 10 keeps a half-court possession, and a roll
                                ' of 11 starts a fast break.
                                If BreakRoll > 10 Then

                                    PlayCall.PlayFlag = "FastBreak"
                                Else

                                    ' Only the non-break outcome sets BallPosition. The fast-break
                                    ' outcome leaves it as it was.
                                    Game.BallPosition = 1
                                    PlayCall.PlayFlag = "ContinuePossession"

                                End If

                                ' The two halves mirror each other. The basket array and
                                ' horizontal offset used for each Possession value swap after
                                ' halftime.
                                If Half = 1 Then
                                    ' In the first half the ball sits 90 to the left of an away
                                    ' player's image or 450 to the right of a home player's image.
                                    ' It is 120 below the image top in every case.
                                    If Game.Possession = 0 Then
                                        frmGameScreen.imgBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left - 90
                                        frmGameScreen.imgBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top + 120
                                    Else
                                        frmGameScreen.imgBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left + 450
                                        frmGameScreen.imgBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top + 120
                                    End If
                                Else
                                    If Game.Possession = 1 Then
                                        ' In the second half the sides flip: the ball goes 90 left
                                        ' of a home player or 450 right of an away player.
                                        frmGameScreen.imgBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left - 90
                                        frmGameScreen.imgBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top + 120
                                    Else
                                        frmGameScreen.imgBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left + 450
                                        frmGameScreen.imgBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top + 120
                                    End If
                                End If

                                ' Every path in this method that runs RunResolution also calls
                                ' SetHomeAway after it. Here the call comes after the ball image
                                ' has been placed.
                                Call SetHomeAway()
                            ElseIf OMationFlag = False And DMationFlag = True And Game.FoulOnPlay = False Then
                                ' A mistake by the offense goes through the same RunResolution and
                                ' SetHomeAway pair as a completed play, but it never rolls for a
                                ' fast break.
                                RunResolution()
                                Call SetHomeAway()

                                Game.BallPosition = 1
                                PlayCall.PlayFlag = "ContinuePossession"
                            ElseIf OMationFlag = False And TenSecondsFlag = True And Game.FoulOnPlay = False Then
                                ' The ten-second outcome ends exactly like the mistake outcome
                                ' above.
                                RunResolution()
                                Call SetHomeAway()

                                Game.BallPosition = 1
                                PlayCall.PlayFlag = "ContinuePossession"
                            ElseIf OMationFlag = False And DMationFlag = False And TenSecondsFlag = False And Game.FoulOnPlay = False Then
                                ' Neither the play, a mistake nor ten seconds fired, so the press
                                ' is over and the offense brings the ball up. Clock was already
                                ' charged before CheckForOneOnOne.
                                Game.BallPosition = 1
                                PlayCall.PlayFlag = "DetermineAction"
                                Call SetOffensePositions("BallUp")
                                OCTELogoFlag = True
                                SwishYet = False

                                MoveName = "BallUp"
                                frmGameScreen.MoveTimer.Enabled = True
                            ElseIf Game.FoulOnPlay = True Then
                                ' Team fouls are counted per defending side: Defenders 0 reads
                                ' TeamFoulsHome and Defenders 1 reads TeamFoulsAway. Fewer than 7
                                ' keeps possession. 7 to 9 sets FoulShotsLeft to 11, and 10 or
                                ' more sets it to 2.
                                If Game.Defenders = 0 And Game.TeamFoulsHome >= 7 Then
                                    ' IsShootingFoul is only ever set True in this method, never
                                    ' cleared. On the under-7 path it keeps whatever value it
                                    ' already held.
                                    PlayCall.IsShootingFoul = True
                                    If Game.TeamFoulsHome < 10 Then
                                        PlayCall.FoulShotsLeft = 11
                                    Else
                                        PlayCall.FoulShotsLeft = 2
                                    End If
                                    PlayCall.PlayFlag = "ShootFreeThrow"
                                ElseIf Game.Defenders = 0 And Game.TeamFoulsHome < 7 Then
                                    PlayCall.PlayFlag = "ContinuePossession"
                                End If

                                ' This If is separate from the one above. The two test different
                                ' Defenders values, so at most one of them changes PlayFlag.
                                If Game.Defenders = 1 And Game.TeamFoulsAway >= 7 Then
                                    PlayCall.IsShootingFoul = True
                                    If Game.TeamFoulsAway < 10 Then
                                        PlayCall.FoulShotsLeft = 11
                                    Else
                                        PlayCall.FoulShotsLeft = 2
                                    End If
                                    PlayCall.PlayFlag = "ShootFreeThrow"
                                ElseIf Game.Defenders = 1 And Game.TeamFoulsAway < 7 Then
                                    PlayCall.PlayFlag = "ContinuePossession"
                                End If
                            End If

                        End If

                    Else
                        ' The defender's check failed, so the offense beats the press. This takes
                        ' 3 to 5 units from the clock and goes straight to BallUp with no turnover
                        ' roll.
                        TimeOff = GetTimeOffClock(3, 5)
                        ' The clock is charged before the ball-up positions are set, the same
                        ' order used by every other ball-up ending in this method.
                        Call TakeTimeOff(TimeOff)
                        Game.BallPosition = 1
                        PlayCall.PlayFlag = "DetermineAction"
                        Call SetOffensePositions("BallUp")
                        OCTELogoFlag = True
                        SwishYet = False
                        MoveName = "BallUp"
                        frmGameScreen.MoveTimer.Enabled = True
                    End If
                End If

            ElseIf PlayCall.DefenseSet = 7 Then
                ' Stage map for presses 7 to 9. Stage 1 or 7 starts the setup animation, 2 or 4
                ' resolves the pass, 3 completes a reversal, and 5 brings the ball up. Entering
                ' from 7 goes to stage 4, so no second reversal.
                If PlayCall.PressStage = 1 Or PlayCall.PressStage = 7 Then
                    ' Entry at stage 7 comes from a completed reversal at stage 3. So in a press
                    ' that reverses, this setup branch runs twice.
                    Game.FoulOnPlay = False

                    OMationFlag = False
                    DMationFlag = False

                    PlayCall.PlayFlag = "RunPress"
                    ' Separates a first setup from one after a reversal. Stage 1 leads to 2, where
                    ' a reversal is allowed; stage 7 leads to 4, where it is not.
                    If PlayCall.PressStage = 1 Then
                        PlayCall.PressStage = 2
                    Else
                        PlayCall.PressStage = 4
                    End If
                    ' Both entries replay the same "Start1211" animation and take no clock time.
                    MoveName = "Start1211"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PressStage = 2 Or PlayCall.PressStage = 4 Then
                    ' The total is reset before the loop, so it holds only the five defenders'
                    ' ratings for this set.
                    TestVal1 = 0
                    ' Sums all five defenders' awareness for this set. Ratings well under 6553
                    ' keep the sum inside Short.
                    For NumB = 1 To 5
                        ' Rating_DefenseAware is indexed by DefenseSet, so each press reads its
                        ' own awareness rating for the defenders in slots 1 to 5.
                        TestVal1 = TestVal1 + CourtPlayers(Game.Defenders, NumB).Rating_DefenseAware(PlayCall.DefenseSet)
                    Next NumB
                    ' Average plus 10. Example: ratings 70, 60, 80, 50 and 65 sum to 325, which
                    ' gives 65 and then 75.
                    TestVal1 = Int(TestVal1 / 5) + 10

                    ' The cap leaves at least a 10 percent chance that the press is beaten without
                    ' a steal attempt.
                    If TestVal1 > 90 Then TestVal1 = 90

                    ' A roll within TestVal1 means the press holds, which leads to a steal or
                    ' reversal check. A higher roll means the offense beats the press but may
                    ' still throw a bad pass.
                    rndSelect = Int(Rnd() * 100) + 1
                    ' Example: with TestVal1 at the cap of 90, rolls 1 to 90 enter this branch and
                    ' 91 to 100 go to the bad-pass check.
                    If rndSelect <= TestVal1 Then
                        'Can Steal
                        StealSpot = Int(TestVal1 / 2)

                        ' StealSpot is half of TestVal1. With TestVal1 75 it is 37, so a steal
                        ' attempt happens in about 0.75 × 0.37, roughly 28 percent, of
                        ' resolutions.
                        rndSelect = Int(Rnd() * 100) + 1
                        ' Example: with TestVal1 90, StealSpot is 45. A roll of 45 or less leads
                        ' to a contested pass, and 46 or more to the reversal or plain pass below.
                        If rndSelect <= StealSpot Then

                            'Take timeoff clock
                            rndSelect = Int(Rnd() * 100) + 1
                            ' rndSelect was just redrawn, so the steal roll above no longer
                            ' matters; from here this fresh 1 to 100 roll only picks the pass
                            ' receiver.
                            TimeOff = GetTimeOffClock(1, 2)

                            ' The clock is taken before CheckForSteal, so a stolen pass still
                            ' costs time.
                            Call TakeTimeOff(TimeOff)
                            ' Any PlayerWithBall other than 1 is handled as if guard 2 had the
                            ' ball.
                            If Game.PlayerWithBall = 1 Then
                                ' In the 1-2-1-1 a roll of 20 or less sends the ball to player 4,
                                ' otherwise to player 2.
                                If rndSelect <= 20 Then
                                    ' Passer and receiver are stored before CheckForSteal runs.
                                    ' Both values already name them when CheckForSteal and
                                    ' RunResolution are called.
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 4

                                    ' A True result from StealResponse means the pass is stolen
                                    ' and possession changes through RunResolution. False means
                                    ' the pass completes.
                                    OMationFlag = CheckForSteal(1, 1)

                                    ' All four pass routes in this press use the same stolen and
                                    ' completed handling. Only the receiver and the pair of
                                    ' numbers given to CheckForSteal differ.
                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        ' PlayResult is set only on stolen passes; completed
                                        ' passes leave it unchanged.
                                        PlayCall.PlayResult = "PassStolen"

                                        ' Example: a roll of 29 keeps the new offense in the half
                                        ' court, and a roll of 30 starts a fast break.
                                        BreakRoll = Int(100 * Rnd()) + 1

                                        ' 30 or more is 71 of 100 rolls, so most steals in this
                                        ' press become fast breaks.
                                        If BreakRoll >= 30 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            ' As in the half-court press, BallPosition is set only
                                            ' on the non-break path.
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        ' Both outcomes play the same "Pass" animation. They
                                        ' differ only in PlayFlag, PressStage and PlayResult.
                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        ' The pass got through, so the press moves on to stage 5,
                                        ' which brings the ball up on the next call.
                                        Call SetOffensePositions("PressPass")
                                        ' Stage 5 skips any further steal or reversal check. The
                                        ' next call only takes clock and brings the ball up.
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                Else
                                    ' A roll above 20 sends the ball from guard 1 to guard 2.
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2

                                    ' Same stolen and completed handling as the route to player 4,
                                    ' with a different pair of numbers for CheckForSteal.
                                    OMationFlag = CheckForSteal(1, 2)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        If BreakRoll >= 30 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            Else
                                ' With guard 2 on the ball, a roll of 20 or less sends it to
                                ' player 5 and anything higher back to guard 1.
                                If rndSelect <= 20 Then
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 5

                                    OMationFlag = CheckForSteal(2, 1)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        If BreakRoll >= 30 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                Else
                                    ' Guard 2 passes back to guard 1 on rolls above 20, and this
                                    ' pass is also contested.
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1

                                    OMationFlag = CheckForSteal(2, 3)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        If BreakRoll >= 30 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            End If
                        Else
                            ' This roll is fresh, so at stage 2 the reversal chance is 40 percent
                            ' of the non-steal outcomes, independent of the steal roll that just
                            ' failed.
                            rndSelect = Int(Rnd() * 100) + 1
                            ' A reversal is only allowed on stage 2. Stage 3 leads to 7 and then
                            ' 4, and stage 4 never reverses, so each press has at most one
                            ' reversal.
                            If rndSelect <= 40 And PlayCall.PressStage = 2 Then
                                'Reversal, go into a 1 2 1 1 Reversal
                                TimeOff = GetTimeOffClock(1, 2)
                                ' A reversal takes clock with the same bounds, 1 and 2, as a
                                ' single pass.
                                Call TakeTimeOff(TimeOff)

                                ' Keeps the guard who threw to player 3. Stage 3 reads this to
                                ' send the ball back to the other guard.
                                Game.PotentialAssistBy = Game.PlayerWithBall
                                ' Player 3 receives the reversal pass in all three full-court
                                ' presses.
                                Game.PlayerWithBall = 3

                                Call SetOffensePositions("PressPass")
                                PlayCall.PlayFlag = "RunPress"
                                ' Unlike the other outcomes here, this does not go to stage 5. The
                                ' press is still running after the reversal animation.
                                PlayCall.PressStage = 3

                                ' "Reverse1211" is used only for the reversal itself. The pass out
                                ' of it at stage 3 plays "Pass".
                                MoveName = "Reverse1211"
                                frmGameScreen.MoveTimer.Enabled = True
                            Else
                                'Takes Timeoff clock
                                TimeOff = GetTimeOffClock(1, 2)
                                ' A plain pass with no steal check, taken when the reversal roll
                                ' fails or the stage is 4.
                                Call TakeTimeOff(TimeOff)

                                ' A normal pass swaps the ball between guards 1 and 2, and the
                                ' passer is kept as the possible assist.
                                If Game.PlayerWithBall = 1 Then
                                    ' The passer is recorded before PlayerWithBall changes, so
                                    ' PotentialAssistBy holds the old holder.
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2
                                Else
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1
                                End If

                                ' This ends at stage 5, the same as a completed contested pass.
                                Call SetOffensePositions("PressPass")
                                PlayCall.PlayFlag = "RunPress"
                                PlayCall.PressStage = 5

                                MoveName = "Pass"
                                frmGameScreen.MoveTimer.Enabled = True
                            End If
                        End If
                    Else
                        ' The chance of a bad pass grows as the press rating falls. With TestVal1
                        ' 75 it is Int(25 / 2) = 12 percent.
                        SumSpot = Int((100 - TestVal1) / 2)

                        ' Example: TestVal1 10 gives Int(90 / 2) = 45, so 45 of 100 rolls that
                        ' beat the press become bad passes.
                        rndSelect = Int(Rnd() * 100) + 1
                        If rndSelect <= SumSpot Then
                            'Creates a fast break, pass that misses and becomes a turover
                            TimeOff = GetTimeOffClock(1, 2)
                            ' The bad pass still takes clock and still swaps the ball between
                            ' guards with the passer recorded. Only then does the flag mark it as
                            ' a turnover.
                            Call TakeTimeOff(TimeOff)

                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            ' Players are placed as for a clean pass; only PlayFlag differs.
                            Call SetOffensePositions("PressPass")

                            ' Unlike the steal paths, no RunResolution is called here. The
                            ' turnover is left for the "PassStealFastBreak" handling after the
                            ' pass animation.
                            PlayCall.PlayFlag = "PassStealFastBreak"

                            ' PressStage is left at 2 or 4 on this path, because
                            ' "PassStealFastBreak" replaces "RunPress" as the flag.
                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        Else
                            ' Otherwise the pass goes through cleanly and the press moves on to
                            ' stage 5.
                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)
                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            PlayCall.PlayFlag = "RunPress"
                            PlayCall.PressStage = 5

                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    End If

                ElseIf PlayCall.PressStage = 3 Then

                    ' Stage 3 takes its own clock for the pass out of the reversal, separate from
                    ' the clock taken when the reversal began.
                    TimeOff = GetTimeOffClock(1, 2)
                    Call TakeTimeOff(TimeOff)

                    ' Finishes the reversal: the ball goes to whichever of players 1 and 2 did not
                    ' start it, and player 3 becomes the passer.
                    If Game.PotentialAssistBy = 1 Then
                        ' Any PotentialAssistBy other than 1 sends the ball to guard 1.
                        Game.PlayerWithBall = 2
                    Else
                        Game.PlayerWithBall = 1
                    End If

                    ' Player 3 is recorded as passer only after the receiver is chosen, because
                    ' that choice reads the old PotentialAssistBy.
                    Game.PotentialAssistBy = 3

                    Call SetOffensePositions("PressPass")

                    PlayCall.PlayFlag = "RunPress"
                    ' Stage 7 returns to the setup branch, which replays the start animation and
                    ' moves on to stage 4.
                    PlayCall.PressStage = 7
                    MoveName = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True

                ElseIf PlayCall.PressStage = 5 Then
                    ' Stage 5 ends the press: 2 to 4 units off the clock, then a normal ball-up.
                    TimeOff = GetTimeOffClock(2, 4)
                    Call TakeTimeOff(TimeOff)
                    ' This is the same ball-up ending as a beaten half-court press. It also sets
                    ' OCTELogoFlag, so new sets are picked below.
                    Game.BallPosition = 1
                    PlayCall.PlayFlag = "DetermineAction"
                    Call SetOffensePositions("BallUp")
                    OCTELogoFlag = True
                    SwishYet = False
                    MoveName = "BallUp"
                    frmGameScreen.MoveTimer.Enabled = True
                End If

            ElseIf PlayCall.DefenseSet = 8 Then

                ' Same stage map as the 1-2-1-1 press, with the "Start122" setup animation.
                If PlayCall.PressStage = 1 Or PlayCall.PressStage = 7 Then
                    ' The 1-2-2 press follows the stage flow of the 1-2-1-1 press. It differs only
                    ' in the animations, receiver odds, steal arguments, break rules and bad-pass
                    ' rate.
                    Game.FoulOnPlay = False

                    OMationFlag = False
                    DMationFlag = False

                    PlayCall.PlayFlag = "RunPress"

                    If PlayCall.PressStage = 1 Then
                        PlayCall.PressStage = 2
                    Else
                        PlayCall.PressStage = 4
                    End If

                    MoveName = "Start122"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PressStage = 2 Or PlayCall.PressStage = 4 Then
                    ' The sum restarts from zero here too, reading this press's own
                    ' Rating_DefenseAware index.
                    TestVal1 = 0
                    For NumB = 1 To 5
                        TestVal1 = TestVal1 + CourtPlayers(Game.Defenders, NumB).Rating_DefenseAware(PlayCall.DefenseSet)
                    Next NumB
                    ' Example: a sum of 450 gives Int(90) + 10 = 100, which the cap below brings
                    ' down to 90.
                    TestVal1 = Int(TestVal1 / 5) + 10

                    If TestVal1 > 90 Then TestVal1 = 90

                    rndSelect = Int(Rnd() * 100) + 1
                    ' Rolls within TestVal1 lead to the steal or reversal checks. Higher rolls go
                    ' to the 30-percent-of-gap bad-pass check.
                    If rndSelect <= TestVal1 Then
                        'Can Steal
                        StealSpot = Int(TestVal1 / 2)

                        ' Example: with TestVal1 60, StealSpot is 30, so 30 of 100 rolls lead to a
                        ' contested pass.
                        rndSelect = Int(Rnd() * 100) + 1
                        If rndSelect <= StealSpot Then
                            ' rndSelect is redrawn before the clock is taken, so the receiver
                            ' choice below is independent of the steal roll that got here.
                            rndSelect = Int(Rnd() * 100) + 1
                            'Take Timeoff Clock
                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)
                            ' Any holder other than 1 is treated as guard 2.
                            If Game.PlayerWithBall = 1 Then
                                ' In the 1-2-2 press the pass goes to the wing 30 percent of the
                                ' time instead of 20.
                                If rndSelect <= 30 Then
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 4

                                    ' Each route in this press passes its own pair of numbers to
                                    ' CheckForSteal.
                                    OMationFlag = CheckForSteal(1, 4)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        ' A fast break off a steal by player 4 or 5 needs both a
                                        ' roll of 60 or more (41 of 100) and that player's
                                        ' Rating_Athletic of at least 60. Steals by the guards
                                        ' only need the roll.
                                        If BreakRoll >= 60 And CourtPlayers(Game.Possession, 4).Rating_Athletic >= 60 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            ' The non-break outcome keeps BallPosition 1, so the
                                            ' new offense sets up in the half court.
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                Else
                                    ' Rolls above 30 send the ball from guard 1 to guard 2.
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2

                                    OMationFlag = CheckForSteal(1, 3)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        ' Example: a roll of 59 keeps a half-court possession and
                                        ' 60 breaks. No rating is checked on this route.
                                        If BreakRoll >= 60 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            Else
                                If rndSelect <= 30 Then
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 5

                                    OMationFlag = CheckForSteal(2, 5)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        ' Possession is read after RunResolution, so the
                                        ' Rating_Athletic test uses slot 5 of whichever team
                                        ' Possession names at this point.
                                        If BreakRoll >= 60 And CourtPlayers(Game.Possession, 5).Rating_Athletic >= 60 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                Else
                                    ' Guard 2's pass back to guard 1 on rolls above 30 is
                                    ' contested like the others.
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1

                                    OMationFlag = CheckForSteal(2, 2)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        If BreakRoll >= 60 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            End If
                        Else
                            ' This is the same fresh 40 percent reversal roll as in the 1-2-1-1
                            ' press, allowed only at stage 2.
                            rndSelect = Int(Rnd() * 100) + 1
                            If rndSelect <= 40 And PlayCall.PressStage = 2 Then
                                'Reversal, go into a 1 2 2 Reversal
                                TimeOff = GetTimeOffClock(1, 2)
                                Call TakeTimeOff(TimeOff)
                                ' Recorded before PlayerWithBall changes, so this holds the guard
                                ' who started the reversal, not player 3.
                                Game.PotentialAssistBy = Game.PlayerWithBall
                                Game.PlayerWithBall = 3

                                Call SetOffensePositions("PressPass")
                                PlayCall.PlayFlag = "RunPress"
                                PlayCall.PressStage = 3

                                ' "Reverse122" plays only for the reversal pass; the pass out of
                                ' it at stage 3 uses "Pass".
                                MoveName = "Reverse122"
                                frmGameScreen.MoveTimer.Enabled = True
                            Else
                                'Take TimeOff Clock
                                TimeOff = GetTimeOffClock(1, 2)
                                Call TakeTimeOff(TimeOff)
                                If Game.PlayerWithBall = 1 Then
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2
                                Else
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1
                                End If

                                Call SetOffensePositions("PressPass")
                                PlayCall.PlayFlag = "RunPress"
                                PlayCall.PressStage = 5

                                MoveName = "Pass"
                                frmGameScreen.MoveTimer.Enabled = True
                            End If
                        End If
                    Else
                        ' Bad-pass chance here is 30 percent of the gap. With TestVal1 75 it is
                        ' Int(25 × 0.3) = 7.
                        SumSpot = Int((100 - TestVal1) * 0.3)

                        ' The chance shrinks as TestVal1 rises. At the cap of 90 the gap is 10,
                        ' the smallest any press here can have.
                        rndSelect = Int(Rnd() * 100) + 1
                        If rndSelect <= SumSpot Then
                            'Creates a fast break, pass that misses and becomes a turover
                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)

                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            ' As in the 1-2-1-1 press, the bad pass sets the turnover flag without
                            ' calling RunResolution or SetHomeAway.
                            PlayCall.PlayFlag = "PassStealFastBreak"
                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        Else
                            'Takes Timeoff clock
                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)

                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            PlayCall.PlayFlag = "RunPress"
                            PlayCall.PressStage = 5

                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    End If
                ElseIf PlayCall.PressStage = 3 Then
                    TimeOff = GetTimeOffClock(1, 2)
                    Call TakeTimeOff(TimeOff)
                    If Game.PotentialAssistBy = 1 Then
                        Game.PlayerWithBall = 2
                    Else
                        Game.PlayerWithBall = 1
                    End If
                    ' Set after the receiver is chosen from the old value, as in the 1-2-1-1
                    ' reversal.
                    Game.PotentialAssistBy = 3
                    Call SetOffensePositions("PressPass")
                    PlayCall.PlayFlag = "RunPress"
                    ' Back to setup with stage 7, then stage 4, where no second reversal is
                    ' allowed.
                    PlayCall.PressStage = 7
                    MoveName = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PressStage = 5 Then
                    TimeOff = GetTimeOffClock(2, 4)
                    Call TakeTimeOff(TimeOff)
                    Game.BallPosition = 1
                    PlayCall.PlayFlag = "DetermineAction"
                    Call SetOffensePositions("BallUp")
                    OCTELogoFlag = True
                    SwishYet = False
                    MoveName = "BallUp"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            ElseIf PlayCall.DefenseSet = 9 Then

                ' The 2-2-1 press uses the same stages. Its differences are uncontested wing
                ' passes and a fast-break threshold of 90.
                If PlayCall.PressStage = 1 Or PlayCall.PressStage = 7 Then
                    Game.FoulOnPlay = False

                    OMationFlag = False
                    DMationFlag = False

                    PlayCall.PlayFlag = "RunPress"
                    If PlayCall.PressStage = 1 Then
                        PlayCall.PressStage = 2
                    Else
                        PlayCall.PressStage = 4
                    End If
                    ' "Start221" is replayed on both the first setup and the post-reversal setup.
                    MoveName = "Start221"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PressStage = 2 Or PlayCall.PressStage = 4 Then
                    TestVal1 = 0
                    For NumB = 1 To 5
                        TestVal1 = TestVal1 + CourtPlayers(Game.Defenders, NumB).Rating_DefenseAware(PlayCall.DefenseSet)
                    Next NumB
                    TestVal1 = Int(TestVal1 / 5) + 10

                    If TestVal1 > 90 Then TestVal1 = 90

                    ' Rolls within TestVal1 lead to the steal or reversal checks. Higher rolls go
                    ' to a bad-pass check that uses only 10 percent of the gap.
                    rndSelect = Int(Rnd() * 100) + 1
                    If rndSelect <= TestVal1 Then
                        'Can Steal
                        StealSpot = Int(TestVal1 / 2)

                        rndSelect = Int(Rnd() * 100) + 1
                        If rndSelect <= StealSpot Then
                            ' The fresh roll picks the receiver: 30 or less sends the ball to the
                            ' wing (4 or 5), anything higher to the other guard.
                            rndSelect = Int(Rnd() * 100) + 1
                            'Take Timeoff Clock
                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)
                            ' Any holder other than 1 is treated as guard 2.
                            If Game.PlayerWithBall = 1 Then
                                ' In the 2-2-1 press a pass to the wing never gets a steal check
                                ' and always completes to stage 5.
                                If rndSelect <= 30 Then
                                    ' OMationFlag keeps its initial False on this path, because no
                                    ' CheckForSteal or RunResolution runs.
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 4

                                    Call SetOffensePositions("PressPass")
                                    PlayCall.PlayFlag = "RunPress"
                                    PlayCall.PressStage = 5

                                    MoveName = "Pass"
                                    frmGameScreen.MoveTimer.Enabled = True
                                Else
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2

                                    ' In this press only the pass between the two guards is
                                    ' contested.
                                    OMationFlag = CheckForSteal(1, 2)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        ' 90 or more is 11 of 100 rolls, so steals in this press
                                        ' rarely become fast breaks.
                                        If BreakRoll >= 90 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            Else
                                ' With guard 2 on the ball, a roll of 30 or less sends it to
                                ' player 5 with no steal check.
                                If rndSelect <= 30 Then
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 5

                                    Call SetOffensePositions("PressPass")
                                    PlayCall.PlayFlag = "RunPress"
                                    PlayCall.PressStage = 5

                                    MoveName = "Pass"
                                    frmGameScreen.MoveTimer.Enabled = True

                                Else
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1

                                    ' The contested pass from guard 2 back to guard 1.
                                    OMationFlag = CheckForSteal(2, 1)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        If BreakRoll >= 90 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 1
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            End If
                        Else
                            ' The reversal again needs a fresh roll of 40 or less and stage 2.
                            rndSelect = Int(Rnd() * 100) + 1
                            If rndSelect <= 40 And PlayCall.PressStage = 2 Then
                                'Reversal, go into a 2 2 1 Reversal
                                TimeOff = GetTimeOffClock(1, 2)
                                Call TakeTimeOff(TimeOff)
                                Game.PotentialAssistBy = Game.PlayerWithBall
                                Game.PlayerWithBall = 3

                                Call SetOffensePositions("PressPass")
                                PlayCall.PlayFlag = "RunPress"
                                PlayCall.PressStage = 3

                                ' "Reverse221" plays only for the reversal; stage 3 then plays
                                ' "Pass".
                                MoveName = "Reverse221"
                                frmGameScreen.MoveTimer.Enabled = True
                            Else
                                'Takes Timeoff clock
                                TimeOff = GetTimeOffClock(1, 2)
                                Call TakeTimeOff(TimeOff)
                                If Game.PlayerWithBall = 1 Then
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2
                                Else
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1
                                End If

                                Call SetOffensePositions("PressPass")
                                PlayCall.PlayFlag = "RunPress"
                                PlayCall.PressStage = 5

                                MoveName = "Pass"
                                frmGameScreen.MoveTimer.Enabled = True
                            End If
                        End If
                    Else
                        ' Only 10 percent of the gap. With TestVal1 75 it is Int(25 × 0.1) = 2
                        ' percent.
                        SumSpot = Int((100 - TestVal1) * 0.1)

                        ' Example: TestVal1 10 gives Int(90 × 0.1) = 9, so even a weak press
                        ' rarely forces a bad pass here.
                        rndSelect = Int(Rnd() * 100) + 1
                        If rndSelect <= SumSpot Then
                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)
                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            ' This turnover flag is set without RunResolution, as in the other
                            ' full-court presses.
                            PlayCall.PlayFlag = "PassStealFastBreak"
                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        Else

                            TimeOff = GetTimeOffClock(1, 2)
                            Call TakeTimeOff(TimeOff)
                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            PlayCall.PlayFlag = "RunPress"
                            PlayCall.PressStage = 5

                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    End If
                ElseIf PlayCall.PressStage = 3 Then
                    TimeOff = GetTimeOffClock(1, 2)
                    Call TakeTimeOff(TimeOff)
                    If Game.PotentialAssistBy = 1 Then
                        Game.PlayerWithBall = 2
                    Else
                        Game.PlayerWithBall = 1
                    End If
                    ' Set after the receiver is chosen, because the choice above reads the old
                    ' PotentialAssistBy.
                    Game.PotentialAssistBy = 3
                    Call SetOffensePositions("PressPass")
                    PlayCall.PlayFlag = "RunPress"
                    PlayCall.PressStage = 7
                    MoveName = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PressStage = 5 Then
                    ' Stage 5 of this press ends with the same clock bounds and ball-up steps as
                    ' the other full-court presses.
                    TimeOff = GetTimeOffClock(2, 4)
                    Call TakeTimeOff(TimeOff)
                    Game.BallPosition = 1

                    PlayCall.PlayFlag = "DetermineAction"
                    Call SetOffensePositions("BallUp")
                    OCTELogoFlag = True
                    SwishYet = False
                    MoveName = "BallUp"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            ElseIf PlayCall.DefenseSet = 10 Then

                ' The trap is only entered at stage 1 and has no stage 3 or 7, so it never
                ' reverses. Unlike the other presses, its setup takes 4 to 6 units of clock.
                If PlayCall.PressStage = 1 Then
                    ' The trap's setup runs only from stage 1 and always moves to stage 2.
                    Game.FoulOnPlay = False
                    OMationFlag = False
                    DMationFlag = False

                    PlayCall.PlayFlag = "RunPress"
                    If PlayCall.PressStage = 1 Then
                        PlayCall.PressStage = 2
                    End If

                    ' Unlike the full-court setups, this one takes clock and places players with
                    ' the "BallUp" positions before its start animation.
                    TimeOff = GetTimeOffClock(4, 6)
                    Call TakeTimeOff(TimeOff)
                    Call SetOffensePositions("BallUp")

                    ' "StartHCTrap" plays once; the trap never replays its setup.
                    MoveName = "StartHCTrap"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PressStage = 2 Then
                    ' The trap resolves only at stage 2, summing this set's own
                    ' Rating_DefenseAware index.
                    TestVal1 = 0
                    For NumB = 1 To 5
                        TestVal1 = TestVal1 + CourtPlayers(Game.Defenders, NumB).Rating_DefenseAware(PlayCall.DefenseSet)
                    Next NumB
                    TestVal1 = Int(TestVal1 / 5) + 10

                    If TestVal1 > 90 Then TestVal1 = 90

                    rndSelect = Int(Rnd() * 100) + 1
                    ' Rolls within TestVal1 lead to the steal check. Higher rolls go to the
                    ' bad-pass check, which uses 10 percent of the gap.
                    If rndSelect <= TestVal1 Then
                        'Can Steal
                        StealSpot = Int(TestVal1 / 2)

                        rndSelect = Int(Rnd() * 100) + 1
                        ' A steal-spot roll leads to a pass choice. Otherwise the guards swap with
                        ' no steal check and no reversal option.
                        If rndSelect <= StealSpot Then

                            'Take Timeoff Clock
                            rndSelect = Int(Rnd() * 100) + 1
                            ' The receiver roll was redrawn just above, so it is independent of
                            ' the steal roll.
                            TimeOff = GetTimeOffClock(1, 2)

                            Call TakeTimeOff(TimeOff)
                            ' Any holder other than 1 is treated as guard 2.
                            If Game.PlayerWithBall = 1 Then
                                ' In the trap, a roll of 30 or less gives a pass to the other
                                ' guard with no steal check. The rest goes to player 4 with a
                                ' steal check.
                                If rndSelect <= 30 Then
                                    ' On 30 or less the ball swaps between the guards uncontested,
                                    ' and the trap moves to stage 5.
                                    Game.PotentialAssistBy = 1
                                    Game.PlayerWithBall = 2

                                    Call SetOffensePositions("PressPass")
                                    PlayCall.PlayFlag = "RunPress"
                                    PlayCall.PressStage = 5

                                    MoveName = "Pass"
                                    frmGameScreen.MoveTimer.Enabled = True

                                Else
                                    Game.PotentialAssistBy = 1
                                    ' In the trap, both guards throw their contested pass to
                                    ' player 4.
                                    Game.PlayerWithBall = 4

                                    OMationFlag = CheckForSteal(1, 2)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        ' Example: a roll of 89 keeps the ball with the new
                                        ' offense without a break; only 90 to 100 break.
                                        If BreakRoll >= 90 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            ' The trap's non-break outcome sets BallPosition to 0,
                                            ' where the other presses set 1.
                                            Game.BallPosition = 0
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            Else
                                If rndSelect <= 30 Then
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 1

                                    Call SetOffensePositions("PressPass")
                                    PlayCall.PlayFlag = "RunPress"
                                    PlayCall.PressStage = 5

                                    MoveName = "Pass"
                                    frmGameScreen.MoveTimer.Enabled = True
                                Else
                                    ' Guard 2 also throws to player 4 on rolls above 30, with its
                                    ' own steal check.
                                    Game.PotentialAssistBy = 2
                                    Game.PlayerWithBall = 4
                                    OMationFlag = CheckForSteal(2, 1)

                                    If OMationFlag = True Then

                                        RunResolution()
                                        Call SetHomeAway()

                                        PlayCall.PlayResult = "PassStolen"

                                        BreakRoll = Int(100 * Rnd()) + 1

                                        If BreakRoll >= 90 Then
                                            PlayCall.PlayFlag = "FastBreak"
                                        Else
                                            Game.BallPosition = 0
                                            PlayCall.PlayFlag = "ContinuePossession"
                                        End If

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    Else
                                        Call SetOffensePositions("PressPass")
                                        PlayCall.PlayFlag = "RunPress"
                                        PlayCall.PressStage = 5

                                        MoveName = "Pass"
                                        frmGameScreen.MoveTimer.Enabled = True
                                    End If
                                End If
                            End If
                        Else
                            'Take Timeoff Clock
                            TimeOff = GetTimeOffClock(1, 2)

                            ' The steal attempt was passed up, so the ball swaps between the
                            ' guards and the trap moves to stage 5.
                            Call TakeTimeOff(TimeOff)
                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            PlayCall.PlayFlag = "RunPress"
                            PlayCall.PressStage = 5

                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    Else
                        ' Same 10 percent-of-gap bad-pass rule as the 2-2-1 press.
                        SumSpot = Int((100 - TestVal1) * 0.1)

                        rndSelect = Int(Rnd() * 100) + 1
                        ' In the trap a bad pass goes to player 4 from either guard, rather than
                        ' the guard swap used by the full-court presses.
                        If rndSelect <= SumSpot Then
                            TimeOff = GetTimeOffClock(1, 2)

                            Call TakeTimeOff(TimeOff)
                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 4
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 4
                            End If

                            Call SetOffensePositions("PressPass")
                            ' PressStage stays at 2 here, because "PassStealFastBreak" replaces
                            ' "RunPress".
                            PlayCall.PlayFlag = "PassStealFastBreak"
                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True

                        Else
                            TimeOff = GetTimeOffClock(1, 2)

                            Call TakeTimeOff(TimeOff)
                            If Game.PlayerWithBall = 1 Then
                                Game.PotentialAssistBy = 1
                                Game.PlayerWithBall = 2
                            Else
                                Game.PotentialAssistBy = 2
                                Game.PlayerWithBall = 1
                            End If

                            Call SetOffensePositions("PressPass")
                            PlayCall.PlayFlag = "RunPress"
                            PlayCall.PressStage = 5

                            MoveName = "Pass"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    End If
                ElseIf PlayCall.PressStage = 5 Then
                    ' Stage 5 of the trap takes no clock, places no players and starts no
                    ' animation. It only sets the flags for the next possession and lets the block
                    ' below pick new sets.
                    Game.BallPosition = 1

                    PlayCall.PlayFlag = "DetermineAction"
                    OCTELogoFlag = True
                    SwishYet = False
                End If
            End If

            ' OCTELogoFlag is only set by paths that bring the ball up, so new sets are picked
            ' only when a press has ended.
            If OCTELogoFlag = True Then
                ' DefenseSet is replaced before the checks below, so they test the newly chosen
                ' defense, not the press that just ended.
                PlayCall.DefenseSet = GetDefenseSet()

                ' When the ball is not with player 1 and OffenseSet is 7 or less, the offense is
                ' reset to set 0 and stage 1 instead of choosing a new set.
                If Game.PlayerWithBall > 1 And PlayCall.OffenseSet <= 7 Then
                    ' This path sets OffenseSet to 0 and PlayStage to 1 without calling
                    ' GetOffenseSet. The DefenseSet just chosen is not consulted.
                    PlayCall.OffenseSet = 0
                    PlayCall.PlayStage = 1
                ElseIf PlayCall.DefenseSet > 1 Then
                    ' Any new defense set above 1 draws a fresh offense set, whatever the old one
                    ' was.
                    PlayCall.OffenseSet = GetOffenseSet()
                ElseIf PlayCall.OffenseSet > 7 And PlayCall.DefenseSet = 1 Then
                    ' With the new defense set at 1, only an offense set above 7 is redrawn; one
                    ' of 7 or less is kept as it is.
                    PlayCall.OffenseSet = GetOffenseSet()
                End If
            End If
        Else
            ' Foul path: 1 to 2 units off the clock and a dead ball. Subs are checked before
            ' PlayFlag is decided, so any sub happens before the free throw or inbound.
            TimeOff = GetTimeOffClock(1, 2)
            ' A foul takes clock with bounds 1 and 2 whatever press or stage was running, and
            ' PressStage is left unchanged for the next call.
            Call TakeTimeOff(TimeOff)
            ' IsDeadball is set before the free-throw decision below and stays set whichever
            ' PlayFlag is chosen.
            Game.IsDeadball = True

            'Check for subs
            Call CheckForSubs()

            ' Same team-foul rule as in the half-court branch: under 7 keeps possession, 7 to 9
            ' sets FoulShotsLeft to 11, 10 or more sets it to 2.
            If Game.Defenders = 0 And Game.TeamFoulsHome >= 7 Then
                ' Example: Defenders 0 with TeamFoulsHome 8 sets FoulShotsLeft to 11, and with 12
                ' it sets 2. With 5, PlayFlag becomes "ContinuePossession" and IsShootingFoul is
                ' left untouched.
                PlayCall.IsShootingFoul = True
                If Game.TeamFoulsHome < 10 Then
                    PlayCall.FoulShotsLeft = 11
                Else
                    PlayCall.FoulShotsLeft = 2
                End If
                PlayCall.PlayFlag = "ShootFreeThrow"
            ElseIf Game.Defenders = 0 And Game.TeamFoulsHome < 7 Then
                PlayCall.PlayFlag = "ContinuePossession"
            End If

            ' This If is separate from the one above. Since each tests a different Defenders
            ' value, at most one of them sets PlayFlag.
            If Game.Defenders = 1 And Game.TeamFoulsAway >= 7 Then
                PlayCall.IsShootingFoul = True
                If Game.TeamFoulsAway < 10 Then
                    PlayCall.FoulShotsLeft = 11
                Else
                    PlayCall.FoulShotsLeft = 2
                End If
                PlayCall.PlayFlag = "ShootFreeThrow"
            ElseIf Game.Defenders = 1 And Game.TeamFoulsAway < 7 Then
                PlayCall.PlayFlag = "ContinuePossession"
            End If
        End If

    End Sub
End Class
