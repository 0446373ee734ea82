Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Returns the slot, 1 to 5, on the Possession team that receives the next pass. OffenseSet 0
    ''' draws a target weighted by ratings. Sets 1 to 7 read fixed tables keyed on PlayVersion and
    ''' PlayStage. Sets 8 to 10 key on PlayerWithBall and BallPosition. Sets 11 to 13 look up the
    ''' called player, and sets above 13 ask the stored play. A combination that no branch covers
    ''' leaves intPassNumber at its default of 0. That 0 is returned as is unless PlayerWithBall is
    ''' also 0.
    ''' </summary>
    Public Function GetPassOption() As Short

        ' intLoop serves two separate loops over slots 1 to 5: the weight and share loops of set
        ' 0, and the PlayerID search of sets 11 to 13. Each call runs only one set block, so the
        ' two uses never overlap.
        Dim intLoop As Short
        ' intPassNumber is the single result variable. Set 0 fills it from the weighted draw, sets
        ' 1 to 10 from their tables, sets 11 to 13 from the ID search, and stored plays from
        ' GetTarget. Every path then goes through the ball-handler check at the end before the
        ' value is returned.
        Dim intPassNumber As Short
        ' The arrays run 0 to 5. Index 0 is unused, so each index matches slot 1 to 5.
        Dim intPassOption(5) As Short
        ' intPassOdds keeps the raw set 0 weights. intPassOption then holds the same slots turned
        ' into whole percentages, so the weights are still there after the shares are worked out.
        Dim intPassOdds(5) As Short
        ' This is the running sum of the set 0 weights. The share loop divides by it only after
        ' the weight loop has added all five slots.
        Dim intTotalOdds As Short
        ' intRandomNum holds the one roll for set 0's bands. The play tables draw into intRnd
        ' instead, so the two rolls never share a value.
        Dim intRandomNum As Short
        ' Each table branch that reads intRnd draws it fresh just before the test. No branch reads
        ' a roll left from another branch or from an earlier call.
        Dim intRnd As Short
        ' Only the tables of sets 1 to 10 use blnCPU to choose a target. Sets 0 and 11 and up
        ' never read it for that, and it reaches them only through the MadeRightPass test.
        Dim blnCPU As Boolean
        ' blnCheckSuccess drives only the final redraw loop. It is set False before the loop and
        ' True once a draw differs from the ball handler.
        Dim blnCheckSuccess As Boolean
        ' blnRightPass is separate from blnCPU because some stages have a single target. There,
        ' blnCPU can be True while no designed pass was made. Triangle stage 1 is one such case.
        Dim blnRightPass As Boolean

        ' intCounter2 walks court spots 1 to 16 for each slot in the set 0 weight loop. That makes
        ' up to 5 × 16 = 80 OffenseLocation checks per call.
        Dim intCounter2 As Short

        ' Both must start cleared on each call. The total adds up inside the loop, and
        ' blnRightPass is set only by the designed-pass branches.
        intTotalOdds = 0
        blnRightPass = False

        ' blnCPU picks between the two targets in most table stages. Together with blnRightPass,
        ' it decides whether MadeRightPass is recorded.
        blnCPU = DoCPUCheck()

        ' Set 0 uses no play table. Each teammate gets a weight from ratings and court spot, and
        ' the target is drawn in proportion to it.
        If OffenseSet = 0 Then

            ' One pass gives each slot its weight and adds it to the total. The shares need the
            ' finished total, so they wait for the next loop.
            For intLoop = 1 To 5
                ' The handler is found by slot number alone. If PlayerWithBall is outside 1 to 5,
                ' no slot is zeroed and all five slots get a rating weight.
                If PlayerWithBall = intLoop Then
                    ' The spot multipliers below still run for the handler, but Int(0 * factor) is
                    ' 0, so his weight stays 0 however many spots he holds.
                    intPassOdds(intLoop) = 0
                Else
                    ' The base weight counts scoring far more than passing and is floored.
                    ' Example: Rating_Scoring 80 and Rating_Passing 60 give Int((272 + 36) / 4) =
                    ' 77. The ball handler gets 0, so the draw below cannot pick him directly.
                    intPassOdds(intLoop) = Int((courtPlayers(Possession, intLoop).Rating_Scoring * 3.4 + courtPlayers(Possession, intLoop).Rating_Passing * 0.6) / 4)
                End If
                ' OffenseLocation holds, for each court spot 1 to 16, the slot standing there.
                ' Every spot a player occupies scales his weight, so the multipliers compound and
                ' each step is truncated. Spots 6 to 11 leave the weight unchanged. DefenseSet 1
                ' cuts spots 12 and up by 5 percent and adds 10 percent where DefenseLocation of
                ' that spot is 0. Any other DefenseSet cuts those spots by 20 percent and has no
                ' such bonus.
                If DefenseSet = 1 Then
                    ' The scan reads the whole spot list and does not stop at the first match.
                    ' Factors apply in spot order. Example: 77 at spots 3 and 12, with ShootThrees
                    ' 0 and both spots guarded, becomes Int(77 * 1.05) = 80 and then Int(80 *
                    ' 0.95) = 76.
                    For intCounter2 = 1 To 16
                        ' A slot matches by the slot number stored at a spot. A spot holding 0 or
                        ' another slot's number leaves this slot's weight as it is.
                        If OffenseLocation(intCounter2) = intLoop Then
                            ' The test for 12 and up comes first, then the test for below 6. Spots
                            ' 6 to 11 fail both, and only the empty-spot bonus can change their
                            ' weight.
                            If intCounter2 >= 12 Then
                                ' Example: 77 becomes Int(73.15) = 73.
                                intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 0.95)
                            ElseIf intCounter2 < 6 Then
                                ' Only a ShootThrees value of exactly 1 takes the doubling. Any
                                ' other value takes the 5 percent path.
                                If teams(Possession).ShootThrees = 1 Then
                                    ' Teams with ShootThrees = 1 double the weight of players at
                                    ' spots 1 to 5. Example: 77 at spot 3 becomes 154, and then
                                    ' Int(154 * 1.1) = 169 if DefenseLocation(3) is also 0.
                                    intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 2)
                                Else
                                    ' Example: 77 becomes Int(80.85) = 80.
                                    intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 1.05)
                                End If
                            End If
                            ' This runs for every matched spot, whatever its range, after that
                            ' spot's range multiplier.
                            If DefenseLocation(intCounter2) = 0 Then
                                ' The bonus stacks on the range factor. Example: 77 at spot 12
                                ' with DefenseLocation(12) = 0 becomes Int(77 * 0.95) = 73, then
                                ' Int(73 * 1.1) = Int(80.3) = 80.
                                intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 1.1)
                            End If
                        End If
                    Next intCounter2
                Else
                    ' This is the same scan as under DefenseSet 1, with stronger range factors.
                    ' This branch never reads DefenseLocation, so an empty defensive spot adds
                    ' nothing here.
                    For intCounter2 = 1 To 16
                        If OffenseLocation(intCounter2) = intLoop Then
                            If intCounter2 >= 12 Then
                                ' A heavier cut than under DefenseSet 1: 77 becomes Int(61.6) =
                                ' 61.
                                intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 0.8)
                            ElseIf intCounter2 < 6 Then
                                ' Example: a weight of 60 at spot 2 under ShootThrees 1 becomes
                                ' Int(60 * 2.05) = Int(123) = 123.
                                If teams(Possession).ShootThrees = 1 Then
                                    ' A little stronger than under DefenseSet 1: 77 becomes
                                    ' Int(157.85) = 157.
                                    intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 2.05)
                                Else
                                    ' Example: 77 becomes Int(88.55) = 88.
                                    intPassOdds(intLoop) = Int(intPassOdds(intLoop) * 1.15)
                                End If
                            End If
                        End If
                    Next intCounter2
                End If
                ' The handler's 0 is included, so the total is the sum over the other four slots.
                intTotalOdds = intTotalOdds + intPassOdds(intLoop)
            Next intLoop

            ' Truncation keeps the shares' sum at 100 or below. Every roll above the sum of shares
            ' 1 to 4 falls to slot 5, so slot 5 absorbs whatever truncation loses.
            For intLoop = 1 To 5
                ' Each share is a whole percent, truncated. Example: odds 0, 77, 60, 50 and 40
                ' total 227 and give shares 0, 33, 26, 22 and 17, which sum to 98. Rolls 99 and
                ' 100 then fall to the last Else and pick slot 5.
                intPassOption(intLoop) = Int(intPassOdds(intLoop) / intTotalOdds * 100)
            Next intLoop

            ' Rnd is in [0, 1), so the roll runs from 1 to 100, and a share of n percent covers n
            ' rolls.
            intRandomNum = Int(100 * Rnd) + 1

            ' The shares form consecutive bands. Slot 1 takes rolls 1 to share(1), slot 2 takes
            ' the next share(2) rolls, and so on. Anything past slots 1 to 4 goes to slot 5. The
            ' lower-bound tests repeat what the failed earlier tests already ensure.
            If intRandomNum <= intPassOption(1) Then
                ' Slot 1 wins only when its share is at least the roll. The roll is at least 1, so
                ' a share of 0 can never take this branch.
                intPassNumber = 1
            ElseIf intRandomNum > intPassOption(1) And intRandomNum <= intPassOption(1) + intPassOption(2) Then
                ' With shares 0, 33, 26, 22 and 17, rolls 1 to 33 land here, on slot 2.
                intPassNumber = 2
            ElseIf intRandomNum > intPassOption(1) + intPassOption(2) And intRandomNum <= intPassOption(1) + intPassOption(2) + intPassOption(3) Then
                ' With those shares, a roll of 50 is above 33 and at most 59, so slot 3 is chosen.
                intPassNumber = 3
            ElseIf intRandomNum > intPassOption(1) + intPassOption(2) + intPassOption(3) And intRandomNum <= intPassOption(1) + intPassOption(2) + intPassOption(3) + intPassOption(4) Then
                ' With the same shares, rolls 60 to 81 go to slot 4.
                intPassNumber = 4
            Else
                ' In that example, slot 5 takes rolls 82 to 100. That is 19 rolls: its own 17 plus
                ' the 2 lost to truncation.
                intPassNumber = 5
            End If

            ' A draw that lands on the ball handler moves to a neighbour: slot 1 becomes 2, any
            ' other slot becomes the one below. His weight is 0, so his band is empty. The draw
            ' reaches him only when he is slot 5 and the roll passes slots 1 to 4, e.g. roll 99
            ' with shares summing to 98. The pass then goes to slot 4.
            If intPassNumber = PlayerWithBall Then
                ' A handler in slot 1 moves the pass up to slot 2, since there is no slot below
                ' it.
                If intPassNumber = 1 Then
                    intPassNumber = 2
                Else
                    ' Example: the handler is slot 5 and a fall-through roll gives 5, so the pass
                    ' moves to 4. The new target is one away from the handler, so the final check
                    ' below leaves it alone.
                    intPassNumber = intPassNumber - 1
                End If
            End If

        End If

        ' These set blocks are separate Ifs, not ElseIf. Since OffenseSet holds one value, at most
        ' one block assigns intPassNumber.
        If OffenseSet = 1 Then 'Motion

            ' Each version lists its target by PlayStage. A stage with no entry leaves
            ' intPassNumber as it was. Motion never sets blnRightPass, so it never records
            ' MadeRightPass.
            If PlayVersion = 1 Then  '1 thru 4
                ' Motion versions list three stages each. Set 1 is the only block that runs for
                ' this call, so a PlayStage of 4 or more leaves intPassNumber at 0 for the final
                ' check. Example: version 1 at stage 2 passes to slot 5.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                End If
            ElseIf PlayVersion = 2 Then  '5 thru 8
                ' Version 2 opens with slot 3, where versions 1, 3 and 4 open with slot 2. Every
                ' version ends at stage 3.
                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 4
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                End If
            ElseIf PlayVersion = 3 Then   '9 thru b
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    intPassNumber = 4
                End If
            ElseIf PlayVersion = 4 Then '13 thru 16
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 3
                ElseIf PlayStage = 3 Then
                    intPassNumber = 4
                End If
            End If

        End If 'playcall 1

        ' Most stages have two targets. The branch for blnCPU True marks the pass as the designed
        ' one through blnRightPass; the other branch sends the ball to a different slot. Stage 1
        ' has a single target for both sides.
        If OffenseSet = 2 Then 'Triangle

            ' In Triangle version 1, the blnCPU False target at stages 3, 4 and 5 is the designed
            ' target of the stage before. Example: stage 3 with blnCPU False passes to slot 2, the
            ' designed target of stage 2.
            If PlayVersion = 1 Then  '1 thru 4

                If PlayStage = 1 Then
                    intPassNumber = 5
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 1
                    Else
                        intPassNumber = 3
                    End If
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 5
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 2 Then '5 thru 8

                ' Version 2 follows the same pattern. Stage 4 with blnCPU False passes to slot 2,
                ' which is stage 3's designed target. Stage 5 False passes to slot 1, stage 4's
                ' designed target.
                If PlayStage = 1 Then
                    intPassNumber = 4
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 3
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 1
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 3 Then '9 thru c

                ' In versions 3 and 4, stage 4 is a fixed pass to slot 2, the same as stage 1.
                ' Only stages 2, 3 and 5 split on blnCPU.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 1
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 4 Then
                    intPassNumber = 2
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 4 Then '13 thru -

                ' Version 4 matches version 3 except at three points. The stage 2 False side goes
                ' to 4 instead of 5, the stage 3 False side goes to 3 instead of 4, and stage 5's
                ' designed target is 3 instead of 4.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 1
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 3
                    End If
                ElseIf PlayStage = 4 Then
                    intPassNumber = 2
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                End If

            End If

        End If 'playcall 2

        ' Only stages 3 and 4 split on blnCPU. Versions 3 and 4 stop at stage 4, which for blnCPU
        ' True flips a coin between two designed targets.
        If OffenseSet = 3 Then 'Loop

            ' In all four Loop versions, the blnCPU False side passes to slot 5 at stage 3 and to
            ' slot 1 at stage 4.
            If PlayVersion = 1 Then  '1 thru 4

                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 4
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 3
                End If

            ElseIf PlayVersion = 2 Then  '5 thru 8

                ' Version 2 gives stages 3 and 4 the same designed target, slot 3. With blnCPU
                ' True both times, the ball goes to slot 3 at both stages.
                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 4
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 2
                End If

            ElseIf PlayVersion = 3 Then  ' 9 thru c

                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 3
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        ' With the roll in 1 to 100, intRnd <= 50 splits evenly between the two
                        ' designed targets. Either one counts as the right pass.
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 4
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 4 Then  '13-16

                ' Version 4 has the same layout as version 3, but its stage 4 coin flip is between
                ' slots 3 and 4 instead of 2 and 4. Stages 1 and 2 also trade slots 2 and 3.
                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 2
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 4
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 1
                    End If
                End If

            End If

        End If 'playcall 3

        ' In Oscar, every split stage draws its designed target with an even coin flip. Whichever
        ' slot is drawn, blnRightPass is set. The blnCPU False side always gets one fixed slot.
        If OffenseSet = 4 Then 'Oscar

            ' Versions 1 and 3 share one table, and versions 2 and 4 share another. The second
            ' table runs to six stages.
            If PlayVersion = 1 Or PlayVersion = 3 Then

                ' Stages 1, 2 and 4 of this table are fixed passes to slots 2, 4 and 2. Only
                ' stages 3 and 5 split.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 4
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 3
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 4 Then
                    intPassNumber = 2
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 4
                        Else
                            intPassNumber = 1
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 3
                    End If
                End If

            ElseIf PlayVersion = 2 Or PlayVersion = 4 Then

                ' Fixed stages 1, 3 and 5 alternate with split stages 2, 4 and 6. Example: stage 4
                ' with blnCPU True and intRnd 73 passes to slot 2. With blnCPU False it passes to
                ' slot 4.
                If PlayStage = 1 Then
                    intPassNumber = 5
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 4
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 3 Then
                    intPassNumber = 3
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 5
                        Else
                            intPassNumber = 2
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 1
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 5
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 2
                    End If
                End If

            End If

        End If 'playcall 4

        ' Arrow runs to seven stages in versions 3 and 4 and to six in versions 1 and 2.
        If OffenseSet = 5 Then 'Arrow

            ' In all four Arrow versions, stage 2 is a fixed pass to slot 5. Versions 1 and 2 also
            ' send stage 5 to slot 5.
            If PlayVersion = 1 Then  '1 thru 4

                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 5
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 2 Then  '5 thru 8

                ' Version 2 is version 1 with slots 2 and 3 swapped at every stage. Example: stage
                ' 4 with blnCPU False goes to 3 here but to 2 in version 1. Slot 5 and the
                ' designed target 4 stay where they are.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 3
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 5
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 1
                    End If
                End If


            ElseIf PlayVersion = 3 Then  '9 thru c

                ' Version 3 adds a seventh stage. Stages 3 and 7 draw their designed target by
                ' coin flip. The blnCPU False side at stages 3, 5 and 7 goes to slot 2.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 4
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 4 Then
                    intPassNumber = 4
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 7 Then  'minor wrong option
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 4
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 2
                    End If
                End If

            ElseIf PlayVersion = 4 Then '13 thru 16

                ' Version 4 is version 3 with slots 3 and 4 swapped at every stage. Example: the
                ' stage 7 coin flip is between 1 and 3 here, and between 1 and 4 in version 3.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 4
                        Else
                            intPassNumber = 3
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 4 Then
                    intPassNumber = 3
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 7 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 3
                        End If
                        blnRightPass = True
                    Else
                        intPassNumber = 2
                    End If
                End If

            End If

        End If 'playcall 5

        ' Most Lock stages have one target for both sides. Only stage 5 splits in versions 1 and
        ' 2, and stages 4 and 5 in versions 3 and 4.
        If OffenseSet = 6 Then 'Lock

            ' In all four Lock versions, stages 3 and 6 are fixed passes to slot 1. Example:
            ' version 1 at stage 5 with blnCPU False passes to slot 4.
            If PlayVersion = 1 Then  '1 thru 4

                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                ElseIf PlayStage = 4 Then
                    intPassNumber = 2
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 5
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 6 Then
                    intPassNumber = 1
                End If

            ElseIf PlayVersion = 2 Then  '5 thru 8

                ' Version 2 is version 1 with slots 2 and 3 swapped and slots 4 and 5 swapped.
                ' Example: stage 5 goes to 4 on the designed branch and to 5 otherwise, the
                ' reverse of version 1.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 4
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                ElseIf PlayStage = 4 Then
                    intPassNumber = 3
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 6 Then
                    intPassNumber = 1
                End If

            ElseIf PlayVersion = 3 Then  '9 thru c

                ' Version 3 gives stages 4 and 5 the same designed target, slot 4. They differ
                ' only in the blnCPU False target, 5 or 3.
                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 2
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 3
                    End If
                ElseIf PlayStage = 6 Then
                    intPassNumber = 1
                End If

            ElseIf PlayVersion = 4 Then '13 thru 16

                ' Version 4 relates to version 3 the way version 2 relates to version 1: slots 2
                ' and 3 trade places, and so do slots 4 and 5.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    intPassNumber = 3
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 5
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 5 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 5
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 6 Then
                    intPassNumber = 1
                End If

            End If

        End If 'playcall 6

        ' In Pin, stages 2, 4 and 6 split on blnCPU in versions 1 and 2, and only stages 4 and 6
        ' in versions 3 and 4.
        If OffenseSet = 7 Then 'Pin

            ' Version 1 gives stages 4 and 6 the same designed target, slot 3. Stage 5 between
            ' them is a fixed pass to slot 5.
            If PlayVersion = 1 Then  '1 thru 4

                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 4
                    End If
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 2
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 5
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 2 Then  '5 thru 8

                ' Version 2 is version 1 with slots 2 and 3 swapped and slots 4 and 5 swapped.
                ' Example: stage 2 goes to 3 on the designed branch and to 5 otherwise.
                If PlayStage = 1 Then
                    intPassNumber = 2
                ElseIf PlayStage = 2 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 5
                    End If
                ElseIf PlayStage = 3 Then
                    intPassNumber = 1
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 3
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 4
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 2
                    Else
                        intPassNumber = 1
                    End If
                End If

            ElseIf PlayVersion = 3 Then   '9 thru c

                ' Versions 3 and 4 make stages 1 to 3 fixed passes. In both, stage 6 sends the
                ' designed pass to slot 1 and the blnCPU False pass to slot 2.
                If PlayStage = 1 Then
                    intPassNumber = 3
                ElseIf PlayStage = 2 Then
                    intPassNumber = 5
                ElseIf PlayStage = 3 Then
                    intPassNumber = 2
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 3
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 4
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 1
                    Else
                        intPassNumber = 2
                    End If
                End If

            ElseIf PlayVersion = 4 Then '13 thru 16

                If PlayStage = 1 Then
                    intPassNumber = 4
                ElseIf PlayStage = 2 Then
                    intPassNumber = 2
                ElseIf PlayStage = 3 Then
                    intPassNumber = 5
                ElseIf PlayStage = 4 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 4
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayStage = 5 Then
                    intPassNumber = 3
                ElseIf PlayStage = 6 Then
                    If blnCPU = True Then
                        blnRightPass = True
                        intPassNumber = 1
                    Else
                        intPassNumber = 2
                    End If
                End If

            End If

        End If 'playcall 7

        ' No target in the Rub, Hunt or Hi-Lo tables equals the PlayerWithBall that selects it. So
        ' for a handler in slots 1 to 5, the final redraw never fires for these sets. A
        ' PlayerWithBall outside 1 to 5 matches no branch and leaves 0.
        If OffenseSet = 8 Then 'Rub

            ' Rub, Hunt and Hi-Lo ignore PlayStage. They choose by PlayerWithBall and, for some
            ' slots, BallPosition. None of them sets blnRightPass, so MadeRightPass is never
            ' recorded for these sets. Versions 1 and 2 share one table, and versions 3 and 4
            ' share another.
            If PlayVersion = 1 Or PlayVersion = 2 Then  '1 thru 8

                ' In this table, slots 4 and 5 mirror each other. Slot 4 at BallPosition 11 uses
                ' the same targets as slot 5 away from BallPosition 10, and slot 4 away from 11
                ' matches slot 5 at 10.
                If PlayerWithBall = 1 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 2 Then
                    ' Slot 2 is the only handler in this table whose blnCPU True side flips a
                    ' coin, between slots 4 and 5.
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 4
                        Else
                            intPassNumber = 5
                        End If
                    Else
                        ' BallPosition 4 or 8 sends the ball to slot 1; any other position sends
                        ' it to slot 3.
                        If BallPosition = 4 Or BallPosition = 8 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 3 Then
                    If blnCPU = True Then
                        intPassNumber = 4
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 1
                        End If
                    End If
                ElseIf PlayerWithBall = 4 Then
                    If BallPosition = 11 Then
                        If blnCPU = True Then
                            intPassNumber = 1
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 3
                            End If
                        End If
                    Else
                        If blnCPU = True Then
                            intPassNumber = 3
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 1
                            End If
                        End If
                    End If
                ElseIf PlayerWithBall = 5 Then
                    If BallPosition = 10 Then
                        If blnCPU = True Then
                            intPassNumber = 3
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 1
                            End If
                        End If
                    Else
                        If blnCPU = True Then
                            intPassNumber = 1
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 3
                            End If
                        End If
                    End If
                End If

            ElseIf PlayVersion = 3 Or PlayVersion = 4 Then  '9 thru 16

                ' In versions 3 and 4, a True check sends handlers 1 to 4 straight to slot 5. Only
                ' slot 5 itself flips between 3 and 4.
                If PlayerWithBall = 1 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 4
                        End If
                    End If
                ElseIf PlayerWithBall = 2 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 3 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        ' An 80/20 split: rolls 1 to 80 go to slot 2, and 81 to 100 go to slot 1.
                        If intRnd <= 80 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 1
                        End If
                    End If
                ElseIf PlayerWithBall = 4 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        ' Example: an intRnd of 81 moves slot 4's ball to slot 2. Rolls 1 to 80 go
                        ' to slot 1.
                        If intRnd <= 80 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 2
                        End If
                    End If
                ElseIf PlayerWithBall = 5 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 4
                        End If
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 1
                        End If
                    End If
                End If

            End If

        End If 'playcall 8

        If OffenseSet = 9 Then 'Hunt

            ' In Hunt versions 1 and 2, a True check sends handlers 1, 2 and 3 to slot 5. Handlers
            ' 4 and 5 choose by BallPosition first.
            If PlayVersion = 1 Or PlayVersion = 2 Then  '1 thru 8

                If PlayerWithBall = 1 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 2 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        ' Only at BallPosition 2 does the False side split between slots 1 and 4.
                        ' Anywhere else it goes to slot 1.
                        If BallPosition = 2 Then
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 1
                            Else
                                intPassNumber = 4
                            End If
                        Else
                            intPassNumber = 1
                        End If
                    End If
                ElseIf PlayerWithBall = 3 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        ' Slot 3 mirrors slot 2. Its False side splits between slots 1 and 4 only
                        ' at BallPosition 3, and goes to slot 1 everywhere else.
                        If BallPosition = 3 Then
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 1
                            Else
                                intPassNumber = 4
                            End If
                        Else
                            intPassNumber = 1
                        End If
                    End If

                ElseIf PlayerWithBall = 4 Then
                    ' At BallPosition 4 or 8, both sides of blnCPU draw. True splits evenly
                    ' between slots 5 and 3. Example: blnCPU False and a roll of 86 sends the ball
                    ' to slot 1. Rolls 1 to 85 send it to slot 2.
                    If BallPosition = 4 Or BallPosition = 8 Then
                        If blnCPU = True Then
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 5
                            Else
                                intPassNumber = 3
                            End If
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            ' An 85/15 split in favour of slot 2.
                            If intRnd <= 85 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 1
                            End If
                        End If
                    Else
                        ' Away from BallPosition 4 and 8, the second targets swap. True splits
                        ' evenly between slots 5 and 2. The 85-roll band of the False side goes to
                        ' slot 3 instead of 2.
                        If blnCPU = True Then
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 5
                            Else
                                intPassNumber = 2
                            End If
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 85 Then
                                intPassNumber = 3
                            Else
                                intPassNumber = 1
                            End If
                        End If
                    End If
                ElseIf PlayerWithBall = 5 Then
                    ' BallPosition 14 gives slot 5 its own table, the same in both version groups
                    ' of Hunt and in Hi-Lo versions 3 and 4.
                    If BallPosition = 14 Then
                        ' Example: with blnCPU False, a roll of 41 lands in the 41 to 80 band and
                        ' passes to slot 2.
                        If blnCPU = True Then
                            intPassNumber = 4
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            ' Three bands of 40, 40 and 20 rolls: 1 to 40, 41 to 80 and 81 to 100.
                            If intRnd <= 40 Then
                                intPassNumber = 3
                            Else
                                If intRnd <= 80 Then
                                    intPassNumber = 2
                                Else
                                    intPassNumber = 1
                                End If
                            End If
                        End If
                    Else
                        If blnCPU = True Then
                            intPassNumber = 3
                        Else
                            ' At BallPosition 12, the bands of 40, 40 and 20 rolls go to slots 2,
                            ' 4 and 1.
                            If BallPosition = 12 Then  'this one dies
                                intRnd = Int(100 * Rnd) + 1
                                If intRnd <= 40 Then
                                    intPassNumber = 2
                                Else
                                    If intRnd <= 80 Then
                                        intPassNumber = 4
                                    Else
                                        intPassNumber = 1
                                    End If
                                End If
                            ElseIf BallPosition = 13 Then  'this one dies
                                ' BallPosition 13 uses the same bands as 12, with slot 3 in place
                                ' of slot 2.
                                intRnd = Int(100 * Rnd) + 1
                                If intRnd <= 40 Then
                                    intPassNumber = 3
                                Else
                                    If intRnd <= 80 Then
                                        intPassNumber = 4
                                    Else
                                        intPassNumber = 1
                                    End If
                                End If
                            Else
                                ' Example: a roll of 61 misses the 30 and 60 limits and lands in
                                ' the 61 to 80 band, passing to slot 3.
                                intRnd = Int(100 * Rnd) + 1
                                ' Bands of 30, 30, 20 and 20 rolls cover slots 1 to 4 in turn.
                                If intRnd <= 30 Then
                                    intPassNumber = 1
                                Else
                                    If intRnd <= 60 Then
                                        intPassNumber = 2
                                    Else
                                        If intRnd <= 80 Then
                                            intPassNumber = 3
                                        Else
                                            intPassNumber = 4
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

            ElseIf PlayVersion = 3 Or PlayVersion = 4 Then  '9 thru 16

                ' Versions 3 and 4 keep slot 1's table from versions 1 and 2: a True check goes to
                ' slot 5, and a False check flips between 2 and 3.
                If PlayerWithBall = 1 Then

                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 2 Then
                    ' For slots 2 and 3, the True side is the one that draws. It sends 80 of 100
                    ' rolls to one slot and the rest to another. False is a fixed pass to slot 1.
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 80 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 5
                        End If
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayerWithBall = 3 Then
                    If blnCPU = True Then
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 80 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 4
                        End If
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayerWithBall = 4 Then
                    ' Slot 4 reverses that pattern. True is a fixed pass to slot 2, and False
                    ' flips evenly between slots 3 and 1.
                    If blnCPU = True Then
                        intPassNumber = 2
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 1
                        End If
                    End If
                ElseIf PlayerWithBall = 5 Then
                    If BallPosition = 14 Then
                        If blnCPU = True Then
                            intPassNumber = 4
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 40 Then
                                intPassNumber = 3
                            Else
                                If intRnd <= 80 Then
                                    intPassNumber = 2
                                Else
                                    intPassNumber = 1
                                End If
                            End If
                        End If
                    Else
                        ' Away from BallPosition 14, slot 5 passes to slot 3 on a True check. On a
                        ' False check it flips evenly between slots 2 and 1.
                        If blnCPU = True Then
                            intPassNumber = 3
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 1
                            End If
                        End If
                    End If
                End If
            End If

        End If 'playcall 9

        If OffenseSet = 10 Then 'Hi-Lo

            If PlayVersion = 1 Or PlayVersion = 2 Then  '1 thru 8

                ' In Hi-Lo versions 1 and 2, a True check sends handlers 1 and 4 to slot 5, and
                ' handlers 3 and 5 to slot 4. Slot 2's target also depends on BallPosition.
                If PlayerWithBall = 1 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 2 Then
                    ' For slot 2, BallPosition 4 or 8 changes the target on both sides of blnCPU.
                    If BallPosition = 4 Or BallPosition = 8 Then
                        ' Slot 2's False side matches Rub versions 1 and 2 for the same handler:
                        ' slot 1 at BallPosition 4 or 8, and slot 3 elsewhere.
                        If blnCPU = True Then
                            intPassNumber = 4
                        Else
                            intPassNumber = 1
                        End If
                    Else
                        If blnCPU = True Then
                            intPassNumber = 5
                        Else
                            intPassNumber = 3
                        End If
                    End If
                ElseIf PlayerWithBall = 3 Then
                    If blnCPU = True Then
                        intPassNumber = 4
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 1
                        Else
                            intPassNumber = 2
                        End If
                    End If
                ElseIf PlayerWithBall = 4 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 1
                        End If
                    End If
                ElseIf PlayerWithBall = 5 Then
                    If blnCPU = True Then
                        intPassNumber = 4
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 2
                        Else
                            intPassNumber = 3
                        End If
                    End If
                End If

            ElseIf PlayVersion = 3 Or PlayVersion = 4 Then  '9 thru 16

                If PlayerWithBall = 1 Then
                    ' In versions 3 and 4, slot 1's target depends on BallPosition 1, 4 or 5. Any
                    ' other position ignores blnCPU and uses the weighted bands below.
                    If BallPosition = 1 Then
                        ' At BallPosition 1, slot 1 uses the same targets as in versions 1 and 2:
                        ' slot 5 on True, and an even flip between 2 and 3 on False.
                        If blnCPU = True Then
                            intPassNumber = 5
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 3
                            End If
                        End If
                    ElseIf BallPosition = 4 Then
                        If blnCPU = True Then
                            intPassNumber = 5
                        Else
                            intPassNumber = 2
                        End If
                    ElseIf BallPosition = 5 Then
                        If blnCPU = True Then
                            intPassNumber = 4
                        Else
                            intPassNumber = 3
                        End If
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        ' Bands of 30, 30, 20 and 20 rolls go to slots 2, 3, 4 and 5: rolls 1 to
                        ' 30, 31 to 60, 61 to 80 and 81 to 100.
                        If intRnd <= 30 Then
                            ' Slot 1 holds the ball in this branch, so the four bands skip it.
                            intPassNumber = 2
                        Else
                            If intRnd <= 60 Then
                                intPassNumber = 3
                            Else
                                If intRnd <= 80 Then
                                    intPassNumber = 4
                                Else
                                    intPassNumber = 5
                                End If
                            End If
                        End If
                    End If
                ElseIf PlayerWithBall = 2 Then
                    ' Handlers 2 and 3 draw no roll here. True passes to slot 5 or 4, and False
                    ' passes to slot 1.
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayerWithBall = 3 Then
                    If blnCPU = True Then
                        intPassNumber = 4
                    Else
                        intPassNumber = 1
                    End If
                ElseIf PlayerWithBall = 4 Then
                    If blnCPU = True Then
                        intPassNumber = 5
                    Else
                        intRnd = Int(100 * Rnd) + 1
                        If intRnd <= 50 Then
                            intPassNumber = 3
                        Else
                            intPassNumber = 1
                        End If
                    End If
                ElseIf PlayerWithBall = 5 Then
                    ' BallPosition 14 repeats the slot 5 table used in both Hunt version groups.
                    If BallPosition = 14 Then
                        If blnCPU = True Then
                            intPassNumber = 4
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 40 Then
                                intPassNumber = 3
                            Else
                                If intRnd <= 80 Then
                                    intPassNumber = 2
                                Else
                                    intPassNumber = 1
                                End If
                            End If
                        End If
                    Else
                        ' Away from BallPosition 14, slot 5 passes to slot 4 on True. On False it
                        ' flips evenly between slots 2 and 1.
                        If blnCPU = True Then
                            intPassNumber = 4
                        Else
                            intRnd = Int(100 * Rnd) + 1
                            If intRnd <= 50 Then
                                intPassNumber = 2
                            Else
                                intPassNumber = 1
                            End If
                        End If
                    End If
                End If
            End If

        End If 'playcall 10

        If OffenseSet = 11 Then 'ATO-Heel

            ' Finds the slot whose PlayerID matches PlayerCalled(2). The loop does not stop early,
            ' so with duplicate IDs the highest slot wins. With no match, intPassNumber keeps its
            ' earlier value.
            For intLoop = 1 To 5
                ' This compares each on-court slot's PlayerID with the second entry of
                ' PlayerCalled for the team in possession. Example: if slot 4 holds that ID, the
                ' pass goes to 4. If slot 4 also holds the ball, the final check redraws.
                If courtPlayers(Possession, intLoop).PlayerID = teams(Possession).PlayerCalled(2) Then
                    intPassNumber = intLoop
                End If
            Next intLoop

        End If 'playcall 11

        ' This is the same search as ATO-Heel. Here, the three ATO sets pick their target the same
        ' way.
        If OffenseSet = 12 Then 'ATO-Fade

            For intLoop = 1 To 5
                If courtPlayers(Possession, intLoop).PlayerID = teams(Possession).PlayerCalled(2) Then
                    intPassNumber = intLoop
                End If
            Next intLoop

        End If 'playcall 12

        ' This is a third copy of the search. A called player who is not among the five on-court
        ' slots leaves intPassNumber at 0.
        If OffenseSet = 13 Then 'ATO-TipIn

            For intLoop = 1 To 5
                If courtPlayers(Possession, intLoop).PlayerID = teams(Possession).PlayerCalled(2) Then
                    intPassNumber = intLoop
                End If
            Next intLoop

        End If 'playcall 13

        ' GetTarget receives only PlayStage. blnCPU does not take part in stored plays, and
        ' blnRightPass stays False for them.
        If OffenseSet > 13 Then
            ' Sets above 13 are stored plays: OffenseSet 14 reads PlayIDs(1), 15 reads PlayIDs(2),
            ' and so on. The result still goes through the ball-handler check below.
            intPassNumber = PlayList.Item(teams(Possession).PlayIDs(OffenseSet - 13)).GetTarget(PlayStage)
        End If

        ' blnRightPass is set only in sets 2 to 7, and only in branches taken when blnCPU is True,
        ' so the OffenseSet bound limits recording to those play tables. This routine never clears
        ' MadeRightPass.
        If blnCPU And blnRightPass And OffenseSet <= 7 Then '7/7/06
            ' Example: Triangle version 1 at stage 2 with blnCPU True targets slot 2, sets
            ' blnRightPass, and reaches this line. At stage 1 the flag keeps whatever value it
            ' already had.
            MadeRightPass = True
        End If

        ' Final check for every set. If the target is the ball handler, it is replaced by an even
        ' draw among the other four slots. With PlayerWithBall in 1 to 5, each draw succeeds with
        ' chance 4 in 5, so the loop averages 1.25 draws. It runs after MadeRightPass is recorded,
        ' so the flag follows the table's choice, not the redrawn one.
        If intPassNumber = PlayerWithBall Then
            blnCheckSuccess = False
            ' Example: PlayerWithBall is 0 and no branch matched, so intPassNumber is 0 and equals
            ' the handler. Any draw from 1 to 5 differs from 0, so the loop ends after one draw
            ' with a random slot.
            Do While blnCheckSuccess = False
                ' Rnd() is in [0, 1), so Int(Rnd() * 5) + 1 lies in 1 to 5 with equal chance.
                intPassNumber = Int(Rnd() * 5) + 1
                ' A draw can repeat the handler's slot. The loop then draws again until a
                ' different slot comes up.
                If intPassNumber <> PlayerWithBall Then
                    blnCheckSuccess = True
                End If
            Loop
        End If

        ' For sets 0 to 13, the result lies in 0 to 5. It is 0 only when no branch assigned a slot
        ' and PlayerWithBall is not 0. For stored plays, the result is whatever GetTarget
        ' returned, after the same handler check.
        Return intPassNumber

    End Function

End Class
