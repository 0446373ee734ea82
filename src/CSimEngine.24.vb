Option Strict Off
Option Explicit On
Partial Public Class CSimEngine
	
	'=========================================================================
	' Engine Functions
	'=========================================================================
    Public Function GetPassOption() As Short
        ' This function returns:
        ' 0: No Pass
        ' 1-5: Player Number to pass to
        Dim TotalWeight, PickWeight As Short
        ' Chooses a pass target for the carrier on team RBC.Possession. Slots 1 to 5 of PassWeight
        ' and PassPct are the five players on the floor, and slot 0 is never read. Any branch that
        ' matches no rule leaves PassTo at its default of 0, which is the No Pass result.
        Dim PassWeight(5) As Short
        ' Both arrays are fresh locals on each call, so every slot starts at 0 and nothing carries
        ' over from an earlier pass choice. Only set 0 fills them.
        Dim PassPct(5) As Short
        Dim PassTo, Pick, I As Short
        ' DefChoice holds a roll from 1 to 100 that splits a branch between two to four targets at
        ' fixed cut points.
        Dim DefChoice As Short
        ' ExitFunction only drives the redraw loop at the end. MadePass becomes True only on a
        ' DefSG branch of sets 2 to 7.
        Dim ExitFunction, DefSG, MadePass As Boolean

        ' Boolean locals already start False. Setting it here makes the starting state plain,
        ' since only scripted DefSG branches below may turn it on and the logging step reads it.
        MadePass = False
        ' SGDefense is called once per call, before any branch, so the scripted tables and the
        ' logging check all read the same value. It is called even for offense sets that never
        ' look at it.
        DefSG = CheckForScreenPick()

        ' Set 0 weighs teammates by ratings and court spot. Sets 1 to 10 follow fixed tables, 11
        ' to 13 pass to the called player, and anything above 13 asks the team's play list.
        If CurrentPlay.OffenseSet = 0 Then
            ' Standard Man Passing rules
            For PassTo = 1 To 5
                ' The carrier gets weight 0, so his share is 0 and the draw below can reach him
                ' only through the final Else.
                If PassTo = GameStatus.PlayerWithBall Then
                    ' The carrier's weight has to be set before the spot loop below, because that
                    ' loop scales PassWeight(PassTo) in place and 0 times any factor stays 0.
                    PassWeight(PassTo) = 0
                Else
                    ' The weight is 85% scoring and 15% passing on the ratings' own scale,
                    ' truncated. Example: Scoring 80 and Passing 60 give Int((272 + 36) / 4) = 77.
                    PassWeight(PassTo) = Int((OnCourt(GameStatus.Possession, PassTo).Rating_Scoring * 3.4# + OnCourt(GameStatus.Possession, PassTo).Rating_Passing * 0.6#) / 4)
                End If

                ' Defense set 1 uses milder location factors than the other defense sets and adds
                ' a bonus for an unguarded spot. Every factor is truncated at once, so small
                ' weights may not move: Int(19 * 1.05) is still 19.
                If CurrentPlay.DefenseSet = 1 Then
                    ' All 16 spots are scanned, and every spot the player holds applies its factor
                    ' again, so a player listed at two spots is scaled twice. Spots 6 to 11 carry
                    ' no location factor. The carrier's weight stays 0 whatever his spot.
                    For I = 1 To 16
                        ' OffenseLocation is indexed by spot and holds the number of the player
                        ' standing there. This test picks out each spot held by the candidate
                        ' PassTo, and a spot holding another number is skipped.
                        If GameStatus.OffenseLocation(I) = PassTo Then
                            ' The loop splits spots 1 to 16 into three bands: 12 to 16 are tested
                            ' first, then 1 to 5, and 6 to 11 fall through both tests.
                            If I >= 12 Then
                                ' Example: 77 at spot 12 becomes Int(77 * 0.95) = Int(73.15) = 73.
                                PassWeight(PassTo) = Int(PassWeight(PassTo) * 0.95#)
                            ElseIf I < 6 Then
                                ' Only a ShootThrees value of exactly 1 takes the larger factor.
                                ' Any other value uses x1.05.
                                If GameTeams(GameStatus.Possession).ShootThrees = 1 Then
                                    ' Doubling by the whole number 2 loses nothing to truncation.
                                    ' A candidate listed at two low spots passes through here
                                    ' twice, so a weight of 40 would become 160.
                                    PassWeight(PassTo) = Int(PassWeight(PassTo) * 2)
                                Else
                                    ' Example: 77 becomes Int(80.85) = 80, a gain of 3 rather than
                                    ' the nominal 3.85.
                                    PassWeight(PassTo) = Int(PassWeight(PassTo) * 1.05#)
                                End If
                            End If

                            ' The unguarded bonus applies at every spot the player holds,
                            ' including 6 to 11, and stacks on the location factor. Example: 77 at
                            ' spot 3 with ShootThrees = 1 doubles to 154, and then becomes
                            ' Int(169.4) = 169 when DefenseLocation(3) is 0.
                            If GameStatus.DefenseLocation(I) = 0 Then
                                PassWeight(PassTo) = Int(PassWeight(PassTo) * 1.1#)
                            End If
                        End If
                    Next I
                Else
                    ' Other defense sets scale harder: x0.8 for spots 12 and up, x2.05 or x1.15
                    ' for spots below 6, and no unguarded bonus. Example: 77 at spot 14 becomes
                    ' Int(61.6) = 61.
                    For I = 1 To 16
                        ' DefenseLocation is never read in this branch, so whether a spot is
                        ' guarded matters only under defense set 1.
                        If GameStatus.OffenseLocation(I) = PassTo Then
                            If I >= 12 Then
                                ' Example: 33 at spot 13 becomes Int(26.4) = 26.
                                PassWeight(PassTo) = Int(PassWeight(PassTo) * 0.8#)
                            ElseIf I < 6 Then
                                If GameTeams(GameStatus.Possession).ShootThrees = 1 Then
                                    ' Example: 77 at spot 2 with ShootThrees = 1 becomes
                                    ' Int(157.85) = 157.
                                    PassWeight(PassTo) = Int(PassWeight(PassTo) * 2.05#)
                                Else
                                    ' Example: 77 becomes Int(88.55) = 88.
                                    PassWeight(PassTo) = Int(PassWeight(PassTo) * 1.15#)
                                End If
                            End If
                        End If
                    Next I
                End If

                ' TotalWeight is a local that starts at 0 on every call, and it includes the
                ' carrier's zero weight.
                TotalWeight = TotalWeight + PassWeight(PassTo)
            Next PassTo

            ' Shares are computed only after the first loop has added every weight into
            ' TotalWeight, since each share divides by the full sum.
            For PassTo = 1 To 5
                ' Shares are truncated, so their total is 100 or less and the shortfall goes to
                ' the final Else below. Example: weights 0, 25, 25, 25, 22 total 97 and give
                ' shares 0, 25, 25, 25, 22 (25/97 is 25.8%, truncated to 25). A TotalWeight of 0
                ' would make this NaN, which cannot be stored in a Short, so at least one teammate
                ' needs a positive weight.
                PassPct(PassTo) = Int(CDbl(PassWeight(PassTo)) / CDbl(TotalWeight) * 100.0#)
            Next PassTo

            ' Rnd returns values from 0 up to but not including 1, so PickWeight runs from 1 to
            ' 100. Each branch tests one band of the running total of shares. Any draw above the
            ' first four bands goes to player 5, including the truncation leftover (98 to 100 in
            ' the example above).
            PickWeight = Int(100 * Rnd) + 1
            ' With shares 0, 25, 25, 25, 22 the bands are: none for player 1, 1 to 25 for player
            ' 2, 26 to 50 for player 3 and 51 to 75 for player 4. Player 5 takes 76 to 100, which
            ' is 25 draws rather than 22.
            If PickWeight <= PassPct(1) Then
                Pick = 1
            ElseIf PickWeight > PassPct(1) And PickWeight <= PassPct(1) + PassPct(2) Then
                Pick = 2
            ElseIf PickWeight > PassPct(1) + PassPct(2) And PickWeight <= PassPct(1) + PassPct(2) + PassPct(3) Then
                ' Example with shares 0, 25, 25, 25, 22: a draw of 50 fails the first two tests
                ' because 50 > 25, and lands here since 50 <= 50.
                Pick = 3
            ElseIf PickWeight > PassPct(1) + PassPct(2) + PassPct(3) And PickWeight <= PassPct(1) + PassPct(2) + PassPct(3) + PassPct(4) Then
                Pick = 4
            Else
                ' Player 5 has no band of his own. He takes every draw above the first four
                ' shares, so his real chance is 100 minus their sum, which can exceed PassPct(5).
                Pick = 5
            End If

            ' The carrier's share is 0, so no band test can select him. Pick can match him only
            ' through the Else, that is, when he is player 5, and the shift then passes to player
            ' 4.
            If Pick = GameStatus.PlayerWithBall Then
                If Pick = 1 Then
                    Pick = 2
                Else
                    Pick = Pick - 1
                End If
            End If

            ' The For loop above left PassTo at 6, so it is overwritten with the drawn target
            ' here.
            PassTo = Pick
        ElseIf CurrentPlay.OffenseSet = 1 Then
            ' Set Plays Passing rules
            If CurrentPlay.PlayVersion = 1 Then
                ' Set 1 never looks at DefSG and defines only stages 1 to 3. Any other stage, or a
                ' PlayVersion outside 1 to 4, leaves PassTo at 0.
                If CurrentPlay.PlayStage = 1 Then
                    ' Version 1 runs 2, then 5, then 1 over stages 1 to 3. Who holds the ball at a
                    ' stage is not checked here, so a target equal to the carrier is left to the
                    ' closing redraw.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Then
                If CurrentPlay.PlayStage = 1 Then
                    ' Version 2 runs 3, 4, 1. Only stages 1 and 2 differ from version 1.
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Then
                If CurrentPlay.PlayStage = 1 Then
                    ' Version 3 repeats version 1 for stages 1 and 2 (2, then 5) and ends on
                    ' player 4 instead of 1.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 4
                End If
            ElseIf CurrentPlay.PlayVersion = 4 Then
                If CurrentPlay.PlayStage = 1 Then
                    ' Version 4 runs 2, 3, 4, with the same opening pass to 2 as versions 1 and 3.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 4
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 2 Then
            ' Fill Play 1 passing rules
            If CurrentPlay.PlayVersion = 1 Then
                ' Sets 2 to 7 look up PlayVersion and then PlayStage. Where a stage tests DefSG,
                ' only the DefSG target sets MadePass; the other target is a plain pass.
                If CurrentPlay.PlayStage = 1 Then
                    ' Stage 1 never tests DefSG in any version of this set, so only later stages
                    ' can set MadePass.
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 2 Then
                    ' In version 1 each of stages 2 to 5 tests DefSG. The DefSG targets run 2, 3,
                    ' 1, 5 and the plain targets run 4, 2, 3, 1.
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 1
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 5
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Then
                ' Version 2 opens with player 4 and, like version 1, tests DefSG on stages 2 to 5.
                ' Its DefSG targets are 3, 2, 1, 4 and its plain targets are 5, 3, 2, 1.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 2 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 1
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Then
                ' Version 3 tests DefSG on stages 2, 3 and 5 only. Stage 4 always passes to player
                ' 2, so stages 1 and 4 name the same target.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    If DefSG Then
                        PassTo = 1
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    ' Stage 4 goes to 2 whatever DefSG says. If player 2 already has the ball, the
                    ' closing redraw picks someone else.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 4 Then
                ' Version 4 keeps version 3's shape: plain passes to 2 at stages 1 and 4, and
                ' DefSG tests at 2, 3 and 5. Its DefSG targets are 1, 2, 3 and its plain targets
                ' 4, 3, 1, against version 3's 1, 2, 4 and 5, 4, 1.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    If DefSG Then
                        PassTo = 1
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 3 Then
            ' Fill Play 2 passing rules
            If CurrentPlay.PlayVersion = 1 Then
                ' Version 1 makes plain passes at stages 1, 2 and 5 (to 2, 4 and 3) and tests
                ' DefSG at stages 3 and 4.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 3
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Then
                ' Version 2 keeps the same shape with plain targets 3, 4 and 2, and both of its
                ' DefSG tests send the ball to player 3.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        ' Stage 4 names the same DefSG target as stage 3. If player 3 holds the
                        ' ball by then, the closing redraw replaces the target while MadePass
                        ' stays set.
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 2
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Then
                ' Versions 3 and 4 of this set define stages 1 to 4 only, so stage 5 leaves PassTo
                ' at 0.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 3 Then
                    ' The plain targets of stages 3 and 4 are 5 and 1 in both versions 3 and 4.
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        ' DefChoice runs from 1 to 100, so <= 50 splits the two targets evenly.
                        ' MadePass is set whichever one is drawn.
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 4
                        End If
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 4 Then
                ' Version 4 differs from version 3 only in stages 1 and 2, which swap to 3 and
                ' then 2, and in the low side of the stage 4 coin flip, which is 3 instead of 2.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        ' Draws 1 to 50 go to player 3 and 51 to 100 to player 4. The roll is made
                        ' only when DefSG is True, so a False DefSG leaves the Rnd sequence
                        ' untouched at this stage.
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 3
                        Else
                            PassTo = 4
                        End If
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 4 Then
            ' Fill Out Zone passing rules
            If CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3 Then
                ' Versions 1 and 3 share one table, and versions 2 and 4 share another. Only the
                ' second goes on to stage 6, so stage 6 under versions 1 or 3 gives 0.
                If CurrentPlay.PlayStage = 1 Then
                    ' Stages 1, 2 and 4 are plain passes to 2, 4 and 2. Both DefSG stages, 3 and
                    ' 5, flip a coin between two targets instead of naming one.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        ' A roll of 50 or less sends the ball to player 1, and 51 or more to
                        ' player 3. The plain fallback for this stage is 5.
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 1
                        Else
                            PassTo = 3
                        End If
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        ' Example: a roll of 73 is above 50, so the pass goes to player 1.
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 4
                        Else
                            PassTo = 1
                        End If
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4 Then
                ' This table alternates plain stages with DefSG coin-flip stages. Stages 1, 3 and
                ' 5 pass to 5, 3 and 1. Stages 2, 4 and 6 flip coins, with plain fallbacks of 1, 4
                ' and 2.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 2 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 4
                        End If
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        ' Example: a roll of 50 still counts as the low side and goes to player 5,
                        ' while 51 goes to player 2.
                        If DefChoice <= 50 Then
                            PassTo = 5
                        Else
                            PassTo = 2
                        End If
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 3
                        Else
                            PassTo = 5
                        End If
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 5 Then
            ' Tall Ball 1 passing rules
            If CurrentPlay.PlayVersion = 1 Then
                ' Versions 1 and 2 both pass to 5 at stages 2 and 5 and test DefSG on stages 3, 4
                ' and 6. The plain target at stage 6 is player 1 in both.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    ' Stage 4 sends a DefSG pass to player 4 in both versions 1 and 2.
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Then
                ' Version 2 differs from version 1 in its opening target (2 instead of 3) and in
                ' stages 3, 4 and 6, where targets 2 and 3 trade places.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Then
                ' Versions 3 and 4 of this set run to stage 7, while versions 1 and 2 stop at
                ' stage 6.
                If CurrentPlay.PlayStage = 1 Then
                    ' Version 3 flips coins at stages 3 and 7, and tests DefSG with single targets
                    ' at stages 5 and 6. Stage 4 is a plain pass to 4.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 3
                        Else
                            PassTo = 4
                        End If
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 7 Then
                    If DefSG Then
                        ' The plain stage 7 pass goes to 2 in both versions 3 and 4. This coin
                        ' flip is 1 or 4, and version 4's is 1 or 3.
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 1
                        Else
                            PassTo = 4
                        End If
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 4 Then
                ' Version 4 mirrors version 3 with players 3 and 4 swapped at every stage from 3
                ' to 7. Stages 1 and 2 are unchanged at 2 and 5.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 4
                        Else
                            PassTo = 3
                        End If
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 4 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 7 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 1
                        Else
                            PassTo = 3
                        End If
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 6 Then
            ' Tall Ball 2 passing rules
            If CurrentPlay.PlayVersion = 1 Then
                ' Every version of this set ends stage 6 with a pass to player 1 and tests DefSG
                ' only on stages 4 and 5.
                If CurrentPlay.PlayStage = 1 Then
                    ' Player 1 is the plain target at stage 3 in every version of this set, as
                    ' well as at stage 6.
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 4 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 5 Then
                    ' Versions 1 and 2 test DefSG on stage 5 alone, and stage 4 is a plain pass.
                    If DefSG Then
                        PassTo = 5
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 6 Then
                    PassTo = 1
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Then
                If CurrentPlay.PlayStage = 1 Then
                    ' Version 2 runs 2, 4, 1, 3 over stages 1 to 4 and swaps version 1's stage 5
                    ' outcomes: 4 on DefSG and 5 otherwise.
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 4 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 6 Then
                    PassTo = 1
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Then
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 4 Then
                    ' Versions 3 and 4 test DefSG on stage 4 as well. In each of them both DefSG
                    ' tests name the same player, 4 in version 3 and 5 in version 4.
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                ElseIf CurrentPlay.PlayStage = 6 Then
                    PassTo = 1
                End If
            ElseIf CurrentPlay.PlayVersion = 4 Then
                ' Version 4 swaps the first two of version 3's opening passes, running 2, 3, 1
                ' instead of 3, 2, 1.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 5
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    If DefSG Then
                        PassTo = 5
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 6 Then
                    PassTo = 1
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 7 Then
            ' DefSG is tested on stages 2, 4 and 6 in versions 1 and 2, and on stages 4 and 6 in
            ' versions 3 and 4. All versions stop at stage 6.
            If CurrentPlay.PlayVersion = 1 Then
                ' Version 1's DefSG targets are 2, 3 and 3 at stages 2, 4 and 6. The plain targets
                ' at those stages are 4, 2 and 1.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 4
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 2 Then
                ' Version 2 swaps players 2 and 3 relative to version 1 in every DefSG target and
                ' at stages 1 and 4. Stage 2's plain pass goes to 5 instead of 4, and stage 5 goes
                ' to 4 instead of 5.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 2 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 5
                    End If
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 1
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 3
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 2
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Then
                ' Versions 3 and 4 make three plain passes before the first DefSG test. Their
                ' stage 4 plain pass goes to 1, and at stage 6 both send a DefSG pass to 1 and a
                ' plain one to 2.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 3
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 1
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 4 Then
                ' Version 4 opens 4, 2, 5 instead of 3, 5, 2. Its DefSG target at stage 4 is 4
                ' rather than 3, and its stage 5 pass goes to 3 instead of 4.
                If CurrentPlay.PlayStage = 1 Then
                    PassTo = 4
                ElseIf CurrentPlay.PlayStage = 2 Then
                    PassTo = 2
                ElseIf CurrentPlay.PlayStage = 3 Then
                    PassTo = 5
                ElseIf CurrentPlay.PlayStage = 4 Then
                    If DefSG Then
                        PassTo = 4
                        MadePass = True
                    Else
                        PassTo = 1
                    End If
                ElseIf CurrentPlay.PlayStage = 5 Then
                    PassTo = 3
                ElseIf CurrentPlay.PlayStage = 6 Then
                    If DefSG Then
                        PassTo = 1
                        MadePass = True
                    Else
                        PassTo = 2
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 8 Then
            ' Sets 8 to 10 ignore PlayStage and choose by who holds the ball and, for some
            ' carriers, by RBC.BallPosition. DefSG changes the target in these sets but never sets
            ' MadePass, so they are never logged as a right pass. Each carrier's table names only
            ' teammates. A carrier outside 1 to 5 matches nothing and the result is 0.
            If CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 2 Then
                ' Only carriers 2, 4 and 5 look at BallPosition in this table. Carriers 1 and 3
                ' decide on DefSG and a coin flip alone.
                If GameStatus.PlayerWithBall = 1 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 2 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 4
                        Else
                            PassTo = 5
                        End If
                    Else
                        ' BallPosition 4 or 8 sends carrier 2's plain pass to player 1, and any
                        ' other position sends it to 3. Both positions are checked because Or does
                        ' not stop early, which does no harm with plain comparisons.
                        If GameStatus.BallPosition = 4 Or GameStatus.BallPosition = 8 Then
                            PassTo = 1
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 3 Then
                    If DefSG Then
                        PassTo = 4
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 4 Then
                    ' At position 11, DefSG sends carrier 4's pass to 1 and the coin flip is 2 or
                    ' 3. At other positions the roles of 1 and 3 swap, while 2 stays in the coin
                    ' flip.
                    If GameStatus.BallPosition = 11 Then
                        If DefSG Then
                            PassTo = 1
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 3
                            End If
                        End If
                    Else
                        If DefSG Then
                            PassTo = 3
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 5 Then
                    ' Carrier 5 follows the same pattern keyed on position 10: DefSG goes to 3
                    ' with a 2-or-1 flip otherwise, and other positions give DefSG target 1 with a
                    ' 2-or-3 flip.
                    If GameStatus.BallPosition = 10 Then
                        If DefSG Then
                            PassTo = 3
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    Else
                        If DefSG Then
                            PassTo = 1
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 3
                            End If
                        End If
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Or CurrentPlay.PlayVersion = 4 Then
                ' In versions 3 and 4, DefSG always sends carriers 1 to 4 to player 5, and
                ' BallPosition is never read.
                If GameStatus.PlayerWithBall = 1 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 4
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 2 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 1
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 3 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        ' <= 80 gives an 80/20 split between the two targets.
                        If DefChoice <= 80 Then
                            PassTo = 2
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 4 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        ' Draws 1 to 80 go to player 1 and 81 to 100 to player 2, the reverse
                        ' weighting of carrier 3's pair.
                        If DefChoice <= 80 Then
                            PassTo = 1
                        Else
                            PassTo = 2
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 5 Then
                    ' Carrier 5 is himself the DefSG target of the other four carriers, so his
                    ' DefSG branch flips between 3 and 4 instead.
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 3
                        Else
                            PassTo = 4
                        End If
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 1
                        End If
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 9 Then
            ' Set 9 keys on carrier and BallPosition as set 8 does. In versions 1 and 2, DefSG
            ' sends carriers 1, 2 and 3 to player 5.
            If CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 2 Then
                If GameStatus.PlayerWithBall = 1 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 2 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        ' Carrier 2 flips between 1 and 4 only at BallPosition 2. At any other
                        ' position the plain pass always goes to 1.
                        If GameStatus.BallPosition = 2 Then
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 1
                            Else
                                PassTo = 4
                            End If
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 3 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        ' Carrier 3 uses the same rule, keyed on BallPosition 3.
                        If GameStatus.BallPosition = 3 Then
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 1
                            Else
                                PassTo = 4
                            End If
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 4 Then
                    ' Every branch for carrier 4 is random. Positions 4 and 8 give DefSG 5 or 3,
                    ' and a plain 2 (85%) or 1. Other positions give DefSG 5 or 2, and a plain 3
                    ' (85%) or 1.
                    If GameStatus.BallPosition = 4 Or GameStatus.BallPosition = 8 Then
                        If DefSG Then
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 5
                            Else
                                PassTo = 3
                            End If
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            ' <= 85 gives an 85/15 split between the two targets.
                            If DefChoice <= 85 Then
                                ' Example: a roll of 85 still goes to player 2. Rolls 86 to 100,
                                ' 15 values, go to player 1.
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    Else
                        If DefSG Then
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 5
                            Else
                                PassTo = 2
                            End If
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 85 Then
                                PassTo = 3
                            Else
                                PassTo = 1
                            End If
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 5 Then
                    ' Carrier 5 is checked at position 14, then at 12 and 13 in the plain branch,
                    ' with a four-way draw at any other position. Away from position 14, DefSG
                    ' ignores positions 12 and 13 and sends the ball to 3.
                    If GameStatus.BallPosition = 14 Then
                        If DefSG Then
                            PassTo = 4
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            ' The bands are 1 to 40, 41 to 80 and 81 to 100, a 40/40/20 split.
                            If DefChoice <= 40 Then
                                ' Example: a roll of 41 fails the first test and passes the
                                ' second, so player 2 gets the ball.
                                PassTo = 3
                            ElseIf DefChoice <= 80 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    Else
                        If DefSG Then
                            PassTo = 3
                        Else
                            If GameStatus.BallPosition = 12 Then
                                DefChoice = CShort(Int(100 * Rnd) + 1)
                                ' Position 12 splits 40/40/20 over 2, 4 and 1, and position 13
                                ' over 3, 4 and 1. Player 4 holds the middle band in both.
                                If DefChoice <= 40 Then
                                    PassTo = 2
                                ElseIf DefChoice <= 80 Then
                                    PassTo = 4
                                Else
                                    PassTo = 1
                                End If
                            ElseIf GameStatus.BallPosition = 13 Then
                                DefChoice = CShort(Int(100 * Rnd) + 1)
                                If DefChoice <= 40 Then
                                    PassTo = 3
                                ElseIf DefChoice <= 80 Then
                                    PassTo = 4
                                Else
                                    PassTo = 1
                                End If
                            Else
                                DefChoice = CShort(Int(100 * Rnd) + 1)
                                ' The bands are 1 to 30, 31 to 60, 61 to 80 and 81 to 100, a
                                ' 30/30/20/20 split.
                                If DefChoice <= 30 Then
                                    ' Example: a roll of 61 misses the first two bands and lands
                                    ' on player 3, while 81 goes to player 4.
                                    PassTo = 1
                                ElseIf DefChoice <= 60 Then
                                    PassTo = 2
                                ElseIf DefChoice <= 80 Then
                                    PassTo = 3
                                Else
                                    PassTo = 4
                                End If
                            End If
                        End If
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Or CurrentPlay.PlayVersion = 4 Then
                ' In versions 3 and 4, carriers 2 and 3 pass to 1 whenever DefSG is False, and
                ' BallPosition matters only to carrier 5.
                If GameStatus.PlayerWithBall = 1 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 2 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        ' Carriers 2 and 3 share an 80/20 shape under DefSG, each favouring the
                        ' other: 3 for carrier 2, and 2 for carrier 3.
                        If DefChoice <= 80 Then
                            PassTo = 3
                        Else
                            PassTo = 5
                        End If
                    Else
                        PassTo = 1
                    End If
                ElseIf GameStatus.PlayerWithBall = 3 Then
                    If DefSG Then
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 80 Then
                            PassTo = 2
                        Else
                            PassTo = 4
                        End If
                    Else
                        PassTo = 1
                    End If
                ElseIf GameStatus.PlayerWithBall = 4 Then
                    If DefSG Then
                        PassTo = 2
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 3
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 5 Then
                    ' Carrier 5's position 14 case matches the versions 1 and 2 table exactly.
                    ' Only the other positions collapse to a single 50/50 draw between 2 and 1.
                    If GameStatus.BallPosition = 14 Then
                        If DefSG Then
                            PassTo = 4
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 40 Then
                                PassTo = 3
                            ElseIf DefChoice <= 80 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    Else
                        If DefSG Then
                            PassTo = 3
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 10 Then
            ' Versions 1 and 2 use BallPosition only for carrier 2, at positions 4 and 8.
            If CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 2 Then
                If GameStatus.PlayerWithBall = 1 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 2 Then
                    ' Carrier 2 never rolls here. Position 4 or 8 gives 4 on DefSG and 1
                    ' otherwise, and any other position gives 5 or 3.
                    If GameStatus.BallPosition = 4 Or GameStatus.BallPosition = 8 Then
                        If DefSG Then
                            PassTo = 4
                        Else
                            PassTo = 1
                        End If
                    Else
                        If DefSG Then
                            PassTo = 5
                        Else
                            PassTo = 3
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 3 Then
                    If DefSG Then
                        PassTo = 4
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 1
                        Else
                            PassTo = 2
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 4 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 5 Then
                    ' Carrier 5 goes to 4 under DefSG in this table, as carrier 3 does.
                    If DefSG Then
                        PassTo = 4
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 2
                        Else
                            PassTo = 3
                        End If
                    End If
                End If
            ElseIf CurrentPlay.PlayVersion = 3 Or CurrentPlay.PlayVersion = 4 Then
                ' Carrier 1 has four cases, keyed on BallPosition 1, 4, 5 and anything else.
                ' Positions 1 and 4 give DefSG target 5, and position 5 gives 4.
                If GameStatus.PlayerWithBall = 1 Then
                    If GameStatus.BallPosition = 1 Then
                        If DefSG Then
                            PassTo = 5
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 3
                            End If
                        End If
                    ElseIf GameStatus.BallPosition = 4 Then
                        If DefSG Then
                            PassTo = 5
                        Else
                            PassTo = 2
                        End If
                    ElseIf GameStatus.BallPosition = 5 Then
                        If DefSG Then
                            PassTo = 4
                        Else
                            PassTo = 3
                        End If
                    Else
                        ' At any other ball position, carrier 1 ignores DefSG and draws
                        ' 30/30/20/20 across all four teammates.
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        ' Example: a roll of 60 is the top of the second band and goes to player
                        ' 3, while 61 goes to player 4.
                        If DefChoice <= 30 Then
                            PassTo = 2
                        ElseIf DefChoice <= 60 Then
                            PassTo = 3
                        ElseIf DefChoice <= 80 Then
                            PassTo = 4
                        Else
                            PassTo = 5
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 2 Then
                    ' Carriers 2 and 3 both pass to 1 without DefSG. Under DefSG, carrier 2 goes
                    ' to 5 and carrier 3 goes to 4.
                    If DefSG Then
                        PassTo = 5
                    Else
                        PassTo = 1
                    End If
                ElseIf GameStatus.PlayerWithBall = 3 Then
                    If DefSG Then
                        PassTo = 4
                    Else
                        PassTo = 1
                    End If
                ElseIf GameStatus.PlayerWithBall = 4 Then
                    If DefSG Then
                        PassTo = 5
                    Else
                        DefChoice = CShort(Int(100 * Rnd) + 1)
                        If DefChoice <= 50 Then
                            PassTo = 3
                        Else
                            PassTo = 1
                        End If
                    End If
                ElseIf GameStatus.PlayerWithBall = 5 Then
                    ' Carrier 5's position 14 case is the same as in set 9. At other positions
                    ' DefSG sends the ball to 4, where set 9 sends it to 3.
                    If GameStatus.BallPosition = 14 Then
                        If DefSG Then
                            PassTo = 4
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 40 Then
                                PassTo = 3
                            ElseIf DefChoice <= 80 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    Else
                        If DefSG Then
                            PassTo = 4
                        Else
                            DefChoice = CShort(Int(100 * Rnd) + 1)
                            If DefChoice <= 50 Then
                                PassTo = 2
                            Else
                                PassTo = 1
                            End If
                        End If
                    End If
                End If
            End If
        ElseIf CurrentPlay.OffenseSet = 11 Then
            ' Triple Screen passing rules
            For PassTo = 1 To 5
                ' The test compares PlayerID values, not lineup slots, so the result is whichever
                ' slot from 1 to 5 currently holds the called player on the team with the ball.
                If OnCourt(GameStatus.Possession, PassTo).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(2) Then
                    Pick = PassTo
                End If
            Next PassTo
            ' The For loop leaves PassTo at 6, so the index found must be copied back from Pick.
            ' If nobody on the floor has the called PlayerID, Pick keeps its default of 0 and the
            ' result is no pass. If several match, the last one wins. A called player who already
            ' holds the ball is replaced by the random redraw at the end.
            PassTo = Pick
        ElseIf CurrentPlay.OffenseSet = 12 Then
            ' Piggy Back 1 passing rules
            For PassTo = 1 To 5
                ' This uses the same lookup as set 11, with the same no-match and carrier cases.
                If OnCourt(GameStatus.Possession, PassTo).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(2) Then
                    Pick = PassTo
                End If
            Next PassTo
            PassTo = Pick
        ElseIf CurrentPlay.OffenseSet = 13 Then
            ' Box and One passing rules
            For PassTo = 1 To 5
                ' This uses the same lookup as set 11, with the same no-match and carrier cases.
                If OnCourt(GameStatus.Possession, PassTo).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(2) Then
                    Pick = PassTo
                End If
            Next PassTo
            PassTo = Pick
        ElseIf CurrentPlay.OffenseSet > 13 Then
            ' Sets above 13 map to the team's own plays: set 14 reads PlayIDs(1), set 15 reads
            ' PlayIDs(2), and so on. The returned target is used as it is unless it equals the
            ' carrier.
            PassTo = PlayList.Item(GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage)
        End If

        ' Logging
        If DefSG And MadePass And CurrentPlay.OffenseSet <= 7 Then
            ' This flag is set before the redraw below. If the scripted DefSG target turns out to
            ' be the ball carrier, another player gets the ball, but the pass is still recorded as
            ' the right one. This function only ever sets the flag to True and never clears it.
            CurrentPlay.MadeRightPass = True
        End If

        ' Set plays pick targets by stage without checking who holds the ball, so a target equal
        ' to the carrier is replaced here by a uniform draw over the other four players, 1 in 4
        ' each. A 0 (no pass) result goes through unchanged as long as the carrier is numbered 1
        ' to 5.
        If PassTo = GameStatus.PlayerWithBall Then
            ' ExitFunction is a fresh local, so this only makes plain that the exit test starts
            ' from False.
            ExitFunction = False
            ' Each try ends the loop with a chance of 4 in 5, so it averages 1.25 draws. If the
            ' carrier's number is outside 1 to 5, as with a 0 result and a carrier of 0, the first
            ' draw always differs and ends the loop, turning no pass into a random one.
            Do Until ExitFunction = True
                ' Rnd is below 1, so this draws from 1 to 5. The loop repeats until the draw is
                ' not the carrier.
                PassTo = CShort(Int(Rnd() * 5) + 1)
                If PassTo <> GameStatus.PlayerWithBall Then
                    ExitFunction = True
                End If
            Loop
        End If

        ' The result is 0 from any branch that matched nothing, and otherwise the chosen player.
        ' When the carrier is numbered 1 to 5 the result is never the carrier. Any other value a
        ' play list target returns is passed through unchanged.
        GetPassOption = PassTo
    End Function
End Class
