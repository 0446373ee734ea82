' Chooses which court slot, 1 to 5, on the team with possession receives the next pass. IsPlaySafe
' is asked once whether to take the safer option, and the code then branches on
' PlayCall.OffenseSet. Set 0 draws a receiver at random, weighted by ratings and court spots. Sets
' 1 to 7 read fixed tables keyed by PlayVersion and PlayStage, sets 8 to 10 key on who holds the
' ball and Game.BallPosition, sets 11 to 13 look up a called player, and sets above 13 ask a play
' object in PlayList for its target. The code reads shared state from Game, PlayCall, CourtPlayers
' and Teams, may set PlayCall.MadeRightPass, and finally rerolls any result equal to
' Game.PlayerWithBall.
Partial Public Class CGameEngine

    Public Function GetPassOption() As Short

        ' Holds IsPlaySafe's answer for the whole call. In the scripted, holder-based and read
        ' sets it chooses between a stage's or holder's safe target and its normal target. Set 0
        ' and the zone and custom sets never read it.
        Dim MakeSafer As Boolean
        ' Becomes True only when a safe alternate is actually taken in sets 1 to 7, so it can be
        ' copied to PlayCall.MadeRightPass at the end. After that copy it is reused as the exit
        ' flag of the self-pass reroll loop.
        Dim MadeRightPass As Boolean

        ' Indexed 1 to 5 by court slot, and element 0 is never used. In set 0 each entry becomes
        ' the weight that slot carries in the random draw.
        Dim PlayerRating(5) As Short
        ' Whole-number percent share of TotalRating for each slot. Each share is floored, so the
        ' five shares can add up to less than 100, and the leftover falls through to slot 5 in the
        ' pick below.
        Dim PassingPercent(5) As Short
        Dim PlayerNumber As Short
        Dim PassPick As Short
        ' Serves two roles: in the set-0 loops it indexes the 16 court spots, and elsewhere it
        ' holds a roll from 1 to 100 that is compared against split thresholds.
        Dim RNum As Short
        ' As a VB local it starts at 0. It accumulates the five final weights, ball holder
        ' included at 0, and is then used as the divisor for every PassingPercent entry.
        Dim TotalRating As Short

        'If the offense is playing a passive formation of Spread, Kane, or Triangle, the first few passes will be "passive". That is, they will not be actual passes
        'but will just swing the defense around before someone passes the ball or takes it to the hole. All the team's players must be given some chance to get 
        'the ball or else the offensive line-up will just stay the same on the court instead of cycling into new locations where players who weren't in the 
        'original offensive set have had a chance to get the ball and can move away from who they got the ball from.

        MadeRightPass = False
        ' Called once, before any branching, so every branch and the final PlayCall.MadeRightPass
        ' check see the same safety decision for this pass.
        MakeSafer = IsPlaySafe()

        ' Set 0 is the only branch that scores players on ratings and positions. Every other set
        ' maps its inputs either to a fixed target or to a fixed-odds roll among a few targets.
        If PlayCall.OffenseSet = 0 Then

            'If the offense is in passive mode, weight each possible receiver by his scoring and passing ratings
            For PlayerNumber = 1 To 5
                ' The ball holder's weight is forced to 0. Apart from flooring leftovers, this
                ' keeps the draw from landing on him and keeps him out of TotalRating.
                If Game.PlayerWithBall <> PlayerNumber Then
                    ' Scoring carries 3.4 and passing 0.6 of a combined weight of 4, so the result
                    ' stays on the rating scale. Example: scoring 80 and passing 60 give Int((272
                    ' + 36) / 4) = 77.
                    PlayerRating(PlayerNumber) = Int(((CourtPlayers(Game.Possession, PlayerNumber).Rating_Scoring * 3.4) + (CourtPlayers(Game.Possession, PlayerNumber).Rating_Passing * 0.6)) / 4)
                Else
                    PlayerRating(PlayerNumber) = 0
                End If

                'Based on offensive or defensive lineups, adjust the players' rankings for scoring possibility
                If PlayCall.DefenseSet = 1 Then
                    'If the defense is in player to player mode, adjust the rating by where the receiver stands and whether he is covered
                    For RNum = 1 To 16
                        ' Game.OffenseLocation maps each of 16 court spots to the slot standing
                        ' there, and this scan finds the spot holding the current player. A player
                        ' found on no spot keeps his unadjusted weight.
                        If Game.OffenseLocation(RNum) = PlayerNumber Then
                            ' Spots 12 and up are cut, and spots 1 to 5 are boosted. Spots 6 to 11
                            ' keep their weight under this defense unless the coverage bonus below
                            ' applies.
                            If RNum >= 12 Then
                                ' Cuts the weight to 95%, floored, so 77 becomes Int(73.15) = 73.
                                PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 0.95)
                            ElseIf RNum < 6 Then
                                'If a player is in a 3 shot offense, make people on the perimeter twice as likely to receive a pass from the ball handler
                                If Teams(Game.Possession).ShootThrees = 1 Then
                                    ' Doubles the weight of a player on a perimeter spot when his
                                    ' team shoots threes, so the weight of 77 from above becomes
                                    ' 154.
                                    PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 2)
                                Else
                                    ' Teams that do not shoot threes get only a 5% perimeter
                                    ' boost, so 77 becomes Int(80.85) = 80.
                                    PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 1.05)
                                End If
                            End If

                            'If an offensive player is not being covered, they will be more likely to receive a pass
                            If Game.DefenseLocation(RNum) = 0 Then
                                ' The 10% bonus stacks on the spot adjustment, and Int floors at
                                ' each step: 154 on an uncovered perimeter spot becomes Int(169.4)
                                ' = 169. Under any other defense setting, coverage is not checked
                                ' at all.
                                PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 1.1)
                            End If
                        End If
                    Next RNum
                Else
                    ' Any DefenseSet other than 1 uses the same spot bands as the branch above,
                    ' but with stronger swings in both directions and no coverage bonus.
                    For RNum = 1 To 16
                        If Game.OffenseLocation(RNum) = PlayerNumber Then
                            If RNum >= 12 Then
                                ' Spots 12 and up lose 20% here instead of 5%, so 77 becomes
                                ' Int(61.6) = 61.
                                PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 0.8)
                            ElseIf RNum < 6 Then
                                'If a player is in a 3 shot offense, make people on the perimeter twice as likely to receive a pass
                                If Teams(Game.Possession).ShootThrees = 1 Then
                                    ' A three-shooting team slightly more than doubles perimeter
                                    ' weights here, so 77 becomes Int(157.85) = 157.
                                    PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 2.05)
                                Else
                                    ' Other teams get a 15% perimeter boost instead of 5%, so 77
                                    ' becomes Int(88.55) = 88.
                                    PlayerRating(PlayerNumber) = Int(PlayerRating(PlayerNumber) * 1.15)
                                End If
                            End If
                        End If
                    Next RNum
                End If

                ' Runs after every adjustment for this player, so the total matches the final
                ' weights used for the shares.
                TotalRating = TotalRating + PlayerRating(PlayerNumber)

            Next PlayerNumber

            'Get a total percentage rating for each player to pass to
            For PlayerNumber = 1 To 5
                ' Example: with slot 1 holding the ball and weights 0, 77, 77, 77, 77, the sum is
                ' 308. Each receiver gets Int(25.0) = 25, and slot 1 gets 0.
                PassingPercent(PlayerNumber) = Int((PlayerRating(PlayerNumber) / TotalRating) * 100)
            Next PlayerNumber

            'Run a check for each player to see which player gets the pass
            PassPick = Int(Rnd() * 100) + 1
            ' PassPick runs from 1 to 100 and is compared against running sums of the shares, so
            ' each slot owns a band as wide as its percent. A slot with a 0% share owns an empty
            ' band and cannot be chosen by these tests.
            If PassPick <= PassingPercent(1) Then
                GetPassOption = 1
            ElseIf PassPick > PassingPercent(1) And PassPick <= PassingPercent(1) + PassingPercent(2) Then
                GetPassOption = 2
            ElseIf PassPick > PassingPercent(1) + PassingPercent(2) And PassPick <= PassingPercent(1) + PassingPercent(2) + PassingPercent(3) Then
                GetPassOption = 3
            ElseIf PassPick > PassingPercent(1) + PassingPercent(2) + PassingPercent(3) And PassPick <= PassingPercent(1) + PassingPercent(2) + PassingPercent(3) + PassingPercent(4) Then
                GetPassOption = 4
            Else
                ' Any pick past the fourth running sum lands here, including picks that fall into
                ' the gap left by flooring. Example: slot 5 holds the ball and slots 1 to 4 have
                ' shares 33, 33, 33 and 0. A pick of 100 gives 5, and the self-pass check below
                ' turns that into 4.
                GetPassOption = 5
            End If

            'Make sure the player doesn't pass to himself!
            If GetPassOption = Game.PlayerWithBall Then
                ' A pick of the ball holder is moved to a neighbouring slot: slot 1 goes to 2, and
                ' any other slot goes to the one below it. This branch therefore never returns the
                ' holder.
                If GetPassOption = 1 Then
                    GetPassOption = 2
                Else
                    GetPassOption = GetPassOption - 1
                End If
            End If

        ElseIf PlayCall.OffenseSet = 1 Then
            'Check Playcalls for read plays
            'For these plays, determine who receives the pass based on the player with the ball and the 'play variation'
            If PlayCall.PlayVersion = 1 Then
                ' For read plays the target depends only on PlayVersion and PlayStage, not on who
                ' has the ball or on MakeSafer. A stage outside 1 to 3, or an unlisted version,
                ' assigns nothing, so the result keeps the function's default value of 0.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                ' Version 2 differs from version 1 only in its first two targets, 3 and then 4,
                ' and still ends at slot 1 on stage 3.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                ' Version 3 shares its first two targets with version 1 but ends at slot 4 instead
                ' of slot 1.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 4
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                ' Version 4 runs a straight 2, 3, 4 sequence across its three stages.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 4
                End If
            End If

        ElseIf PlayCall.OffenseSet = 2 Then
            'Check Playcalls for pin down plays
            If PlayCall.PlayVersion = 1 Then
                ' Pin down plays open with a fixed target at stage 1. Each stage from 2 to 5 has a
                ' normal target and a safe alternate, and MakeSafer chooses between them.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Taking the alternate also sets MadeRightPass, which is what later lets
                    ' PlayCall.MadeRightPass be raised. Taking the normal target leaves it False.
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 1
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    ' At stage 5 the safe choice sends the ball back to slot 5, the stage-1
                    ' receiver, while the normal choice goes to slot 1.
                    If MakeSafer = True Then
                        GetPassOption = 5
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 2 Then
                ' Version 2 has the same shape as version 1 with the slots rearranged: a fixed
                ' target at stage 1, then paired safe and normal targets at stages 2 to 5.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 1
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 3 Then
                ' Versions 3 and 4 keep a choice at stages 2, 3 and 5 but make stage 4 a fixed
                ' pass to slot 2.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 1
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Because this stage has no safe alternate, MadeRightPass stays False even
                    ' when MakeSafer is True.
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If


            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 1
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 3 Then
            'Check Playcalls for Curl screens (although Curl Away plays work a little differently than the other ones
            'With Curl plays, the safest choice is the pass to the screener and then curl
            If PlayCall.PlayVersion = 1 Then
                ' Curl plays start with two fixed passes before reaching the first stage that
                ' offers a safe alternate.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 is fixed again. Versions 1 and 2 stop at stage 5, and versions 3 and
                    ' 4 stop at stage 4.
                    GetPassOption = 3
                End If

            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 2
                End If

            ElseIf PlayCall.PlayVersion = 3 Then
                ' In version 3 the safe option at stage 4 is a coin flip instead of a single slot,
                ' while the normal option stays slot 1.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        ' The roll runs from 1 to 100: 1 to 50 gives slot 2 and 51 to 100 gives
                        ' slot 4, an even split. MadeRightPass is set whichever slot comes up.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 4
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 4 Then
                ' Version 4 reverses version 3's opening targets, 3 then 2, and its stage-4 safe
                ' coin flip is between slots 3 and 4.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 4
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 4 Then
            'Check for fist screen plays
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 3 Then
                ' Versions 1 and 3 share one table and versions 2 and 4 share another, so within
                ' this set only the pairing of versions matters.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        ' Every safe choice in this set is an even coin flip between two slots,
                        ' and each one still sets MadeRightPass.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 3
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 4
                        Else
                            GetPassOption = 1
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                End If
            ElseIf PlayCall.PlayVersion = 2 Or PlayCall.PlayVersion = 4 Then
                ' This table runs to stage 6. Odd stages have fixed targets, and even stages
                ' choose between a coin-flip safe pass and a single normal target.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 4
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 5
                        Else
                            GetPassOption = 2
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 5
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 5 Then
            'Check Playcalls for New Zeeland style plays
            If PlayCall.PlayVersion = 1 Then
                ' New Zealand style tables run to stage 6 in versions 1 and 2 and to stage 7 in
                ' versions 3 and 4. Each table opens with two fixed passes.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 repeats the stage-2 target, slot 5, in both versions 1 and 2.
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 3 Then
                ' Versions 3 and 4 add coin-flip safe options at stages 3 and 7. Stage 4 is fixed,
                ' and stages 5 and 6 have single-slot safe options.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 4
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 7 Then
                    ' Stage 7 exists only in versions 3 and 4. Its safe option splits evenly
                    ' between slot 1 and a second slot, and its normal target is slot 2.
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 4
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 4
                        Else
                            GetPassOption = 3
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 4 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 7 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 3
                        End If
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                End If

            End If

        ElseIf PlayCall.OffenseSet = 6 Then
            'Check Playcalls for Box away plays
            If PlayCall.PlayVersion = 1 Then
                ' Box away plays in every version pass to slot 1 at stages 3 and 6. Version 1
                ' offers its only safe choice at stage 5.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 4 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 6 Then
                    GetPassOption = 1
                End If

            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 4 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Version 2 offers its single safe choice at stage 5, like version 1, with the
                    ' safe and normal targets swapped relative to version 1.
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 6 Then
                    GetPassOption = 1
                End If

            ElseIf PlayCall.PlayVersion = 3 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Versions 3 and 4 offer choices at both stages 4 and 5, with the same safe
                    ' target at each stage.
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                ElseIf PlayCall.PlayStage = 6 Then
                    GetPassOption = 1
                End If

            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 6 Then
                    GetPassOption = 1
                End If
            End If

        ElseIf PlayCall.OffenseSet = 7 Then
            'Check Playcalls for Box screen plays
            If PlayCall.PlayVersion = 1 Then
                ' Box screen versions 1 and 2 alternate fixed targets on odd stages with
                ' safe-or-normal choices on even stages, up to stage 6.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 4
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 5
                    End If
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 1
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 3
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 2
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 3 Then
                ' Versions 3 and 4 open with three fixed passes, and choices come only at stages 4
                ' and 6.
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 3
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 1
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    GetPassOption = 4
                ElseIf PlayCall.PlayStage = 2 Then
                    GetPassOption = 2
                ElseIf PlayCall.PlayStage = 3 Then
                    GetPassOption = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                        MadeRightPass = True
                    Else
                        GetPassOption = 1
                    End If
                ElseIf PlayCall.PlayStage = 5 Then
                    GetPassOption = 3
                ElseIf PlayCall.PlayStage = 6 Then
                    If MakeSafer = True Then
                        GetPassOption = 1
                        MadeRightPass = True
                    Else
                        GetPassOption = 2
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 8 Then
            'Check Playcalls for Chin plays
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 2 Then
                ' Chin plays ignore PlayStage and key instead on the current holder's slot, and
                ' Game.BallPosition further splits some holders. MakeSafer still chooses the
                ' option, but nothing in sets 8 to 10 sets MadeRightPass, so these sets never
                ' raise PlayCall.MadeRightPass.
                If Game.PlayerWithBall = 1 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        ' Without the safe option, the holder rolls 1 to 100 and passes to slot 2
                        ' on 50 or less, or to slot 3 otherwise.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 3
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 2 Then
                    ' For slot 2 the safe pass is itself an even coin flip between slots 4 and 5.
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 4
                        Else
                            GetPassOption = 5
                        End If
                    ElseIf Game.BallPosition = 4 Or Game.BallPosition = 8 Then
                        ' For a non-safe pass from slot 2, ball positions 4 and 8 send the ball to
                        ' slot 1, and every other position sends it to slot 3.
                        GetPassOption = 1
                    Else
                        GetPassOption = 3
                    End If

                ElseIf Game.PlayerWithBall = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 1
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 4 Then
                    ' Slot 4's targets depend on whether the ball is at position 11. Between the
                    ' two cases the safe target flips between 1 and 3, and the coin-flip partner
                    ' of slot 2 flips to match.
                    If Game.BallPosition = 11 Then
                        If MakeSafer = True Then
                            GetPassOption = 1
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 3
                            End If
                        End If
                    Else
                        If MakeSafer = True Then
                            GetPassOption = 3
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 5 Then
                    ' Slot 5 mirrors slot 4 with position 10 as the deciding spot. The safe target
                    ' is 3 at position 10 and 1 elsewhere.
                    If Game.BallPosition = 10 Then
                        If MakeSafer = True Then
                            GetPassOption = 3
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    Else
                        If MakeSafer = True Then
                            GetPassOption = 1
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 3
                            End If
                        End If
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 3 Or PlayCall.PlayVersion = 4 Then
                ' In versions 3 and 4 the safe target is slot 5 for holders 1 to 4, and holder 5
                ' instead flips evenly between slots 3 and 4.
                If Game.PlayerWithBall = 1 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 4
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 3
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        ' A threshold of 80 gives an 80/20 split: rolls of 1 to 80 go to slot 2
                        ' and rolls of 81 to 100 go to slot 1.
                        If RNum <= 80 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 1
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        ' Slot 4 uses the same 80/20 split with the order reversed, favouring slot
                        ' 1 over slot 2.
                        If RNum <= 80 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 2
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 5 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 4
                        End If
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 1
                        End If
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 9 Then
            'Check Playcalls for Screen Flare Plays
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 2 Then
                ' Screen flare versions 1 and 2 use the same holder-and-position layout as chin
                ' plays, with their own targets and odds.
                If Game.PlayerWithBall = 1 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 3
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 2 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    ElseIf Game.BallPosition = 2 Then
                        ' The coin flip applies only when slot 2 is at position 2. At any other
                        ' position the non-safe pass goes straight to slot 1.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 4
                        End If
                    Else
                        GetPassOption = 1
                    End If

                ElseIf Game.PlayerWithBall = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    ElseIf Game.BallPosition = 3 Then
                        ' Slot 3 follows the same rule as slot 2 but checks position 3 instead.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 4
                        End If
                    Else
                        GetPassOption = 1
                    End If

                ElseIf Game.PlayerWithBall = 4 Then
                    ' For slot 4, positions 4 and 8 only change which slot pairs with slot 5 in
                    ' the safe flip and which slot is favoured in the non-safe roll.
                    If Game.BallPosition = 4 Or Game.BallPosition = 8 Then
                        If MakeSafer = True Then
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 5
                            Else
                                GetPassOption = 3
                            End If
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            ' A threshold of 85 sets an 85/15 split between slot 2 and slot 1.
                            If RNum <= 85 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    Else
                        If MakeSafer = True Then
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 5
                            Else
                                GetPassOption = 2
                            End If
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 85 Then
                                GetPassOption = 3
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 5 Then
                    If Game.BallPosition = 14 Then
                        If MakeSafer = True Then
                            GetPassOption = 4
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            ' Three-way split: rolls of 1 to 40 go to slot 3, 41 to 80 to slot 2,
                            ' and 81 to 100 to slot 1, which is 40/40/20.
                            If RNum <= 40 Then
                                GetPassOption = 3
                            ElseIf RNum <= 80 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    Else
                        If MakeSafer = True Then
                            ' Away from position 14, slot 5's safe target is fixed at 3 and is
                            ' checked before the position tests. Positions 12 and 13 therefore
                            ' matter only on a non-safe pass.
                            GetPassOption = 3
                        ElseIf Game.BallPosition = 12 Then
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 40 Then
                                GetPassOption = 2
                            ElseIf RNum <= 80 Then
                                GetPassOption = 4
                            Else
                                GetPassOption = 1
                            End If
                        ElseIf Game.BallPosition = 13 Then
                            ' Position 13 uses the same 40/40/20 odds as position 12, with slot 3
                            ' taking slot 2's share.
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 40 Then
                                GetPassOption = 3
                            ElseIf RNum <= 80 Then
                                GetPassOption = 4
                            Else
                                GetPassOption = 1
                            End If
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            ' Any other position spreads the pass over four slots: 30% to slot 1,
                            ' 30% to slot 2, 20% to slot 3 and 20% to slot 4.
                            If RNum <= 30 Then
                                GetPassOption = 1
                            ElseIf RNum <= 60 Then
                                GetPassOption = 2
                            ElseIf RNum <= 80 Then
                                GetPassOption = 3
                            Else
                                GetPassOption = 4
                            End If
                        End If
                    End If
                End If

            ElseIf PlayCall.PlayVersion = 3 Or PlayCall.PlayVersion = 4 Then
                If Game.PlayerWithBall = 1 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 3
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 2 Then
                    If MakeSafer = True Then
                        ' Here the safe branch itself is weighted, 80% to slot 3 and 20% to slot
                        ' 5, while the non-safe pass always goes to slot 1.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 80 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 5
                        End If
                    Else
                        GetPassOption = 1
                    End If

                ElseIf Game.PlayerWithBall = 3 Then
                    If MakeSafer = True Then
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 80 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 4
                        End If
                    Else
                        GetPassOption = 1
                    End If

                ElseIf Game.PlayerWithBall = 4 Then
                    ' Holder 4 has a single safe target, slot 2, and an even coin flip between
                    ' slots 3 and 1 otherwise.
                    If MakeSafer = True Then
                        GetPassOption = 2
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 1
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 5 Then
                    ' Slot 5 at position 14 uses exactly the same targets and 40/40/20 odds as in
                    ' versions 1 and 2.
                    If Game.BallPosition = 14 Then
                        If MakeSafer = True Then
                            GetPassOption = 4
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 40 Then
                                GetPassOption = 3
                            ElseIf RNum <= 80 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If

                    Else
                        If MakeSafer = True Then
                            GetPassOption = 3
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 10 Then
            'Check Playcalls for "Slot to Post Pick Plays
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 2 Then
                ' Slot to post pick versions 1 and 2 follow the holder-based layout, and only slot
                ' 2 also checks the ball position.
                If Game.PlayerWithBall = 1 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 3
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 2 Then
                    ' Positions 4 and 8 change both of slot 2's targets: safe 4 and normal 1 at
                    ' those positions, safe 5 and normal 3 elsewhere.
                    If Game.BallPosition = 4 Or Game.BallPosition = 8 Then
                        If MakeSafer = True Then
                            GetPassOption = 4
                        Else
                            GetPassOption = 1
                        End If
                    Else
                        If MakeSafer = True Then
                            GetPassOption = 5
                        Else
                            GetPassOption = 3
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 1
                        Else
                            GetPassOption = 2
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 1
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 5 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 2
                        Else
                            GetPassOption = 3
                        End If
                    End If
                End If
            ElseIf PlayCall.PlayVersion = 3 Or PlayCall.PlayVersion = 4 Then
                If Game.PlayerWithBall = 1 Then
                    ' With slot 1 holding the ball in versions 3 and 4, positions 1, 4 and 5 each
                    ' have a safe target and a normal target.
                    If Game.BallPosition = 1 Then
                        If MakeSafer = True Then
                            GetPassOption = 5
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 3
                            End If
                        End If
                    ElseIf Game.BallPosition = 4 Then
                        If MakeSafer = True Then
                            GetPassOption = 5
                        Else
                            GetPassOption = 2
                        End If
                    ElseIf Game.BallPosition = 5 Then
                        If MakeSafer = True Then
                            GetPassOption = 4
                        Else
                            GetPassOption = 3
                        End If
                    Else
                        ' At any other position MakeSafer is not consulted. The roll sends 30% to
                        ' slot 2, 30% to slot 3, 20% to slot 4 and 20% to slot 5.
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 30 Then
                            GetPassOption = 2
                        ElseIf RNum <= 60 Then
                            GetPassOption = 3
                        ElseIf RNum <= 80 Then
                            GetPassOption = 4
                        Else
                            GetPassOption = 5
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 2 Then
                    ' Holders 2 and 3 have no random step: each either takes a single safe target
                    ' or passes back to slot 1.
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        GetPassOption = 1
                    End If

                ElseIf Game.PlayerWithBall = 3 Then
                    If MakeSafer = True Then
                        GetPassOption = 4
                    Else
                        GetPassOption = 1
                    End If

                ElseIf Game.PlayerWithBall = 4 Then
                    If MakeSafer = True Then
                        GetPassOption = 5
                    Else
                        RNum = Int(Rnd() * 100) + 1
                        If RNum <= 50 Then
                            GetPassOption = 3
                        Else
                            GetPassOption = 1
                        End If
                    End If

                ElseIf Game.PlayerWithBall = 5 Then
                    ' Position 14 gives slot 5 the same targets and odds as in screen flare plays.
                    ' Elsewhere the safe target stays 4, and the non-safe pass is an even flip
                    ' between slots 2 and 1.
                    If Game.BallPosition = 14 Then
                        If MakeSafer = True Then
                            GetPassOption = 4
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 40 Then
                                GetPassOption = 3
                            ElseIf RNum <= 80 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    Else
                        If MakeSafer = True Then
                            GetPassOption = 4
                        Else
                            RNum = Int(Rnd() * 100) + 1
                            If RNum <= 50 Then
                                GetPassOption = 2
                            Else
                                GetPassOption = 1
                            End If
                        End If
                    End If
                End If
            End If

        ElseIf PlayCall.OffenseSet = 11 Then
            'Check for 2-3 Zone if player that can receive pass from slot is covered
            For PlayerNumber = 1 To 5
                ' Zone sets pick whichever court slot holds the player ID stored in
                ' PlayerCalled(2) for the team with possession, and MakeSafer and PlayStage play
                ' no part. If no slot matches, the result stays 0. Because the loop does not stop
                ' early, a later match would replace an earlier one.
                If CourtPlayers(Game.Possession, PlayerNumber).PlayerID = Teams(Game.Possession).PlayerCalled(2) Then
                    GetPassOption = PlayerNumber
                End If
            Next PlayerNumber

        ElseIf PlayCall.OffenseSet = 12 Then
            'Check for 3-2 Zone if player that can receive pass from slot is covered
            For PlayerNumber = 1 To 5
                ' Same lookup as the 2-3 zone branch, so the three zone sets differ only in their
                ' OffenseSet value.
                If CourtPlayers(Game.Possession, PlayerNumber).PlayerID = Teams(Game.Possession).PlayerCalled(2) Then
                    GetPassOption = PlayerNumber
                End If
            Next PlayerNumber

        ElseIf PlayCall.OffenseSet = 13 Then
            'Check for 1-3-1 Zone if player that can receive pass from slot is covered
            For PlayerNumber = 1 To 5
                ' Same lookup again. Above this set, OffenseSet minus 13 selects an entry of the
                ' team's PlayIDs, so set 15 uses PlayIDs(2), and that play's GetTarget receives
                ' the current PlayStage.
                If CourtPlayers(Game.Possession, PlayerNumber).PlayerID = Teams(Game.Possession).PlayerCalled(2) Then
                    GetPassOption = PlayerNumber
                End If
            Next PlayerNumber

        ElseIf PlayCall.OffenseSet > 13 Then
            'Get 'Made it Up' play's get target instructions
            GetPassOption = PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetTarget(PlayCall.PlayStage)
        End If

        ' PlayCall.MadeRightPass is only raised here, never cleared, and only for sets 1 to 7.
        ' Since the local flag is set only in those sets' safe branches, a safe pass from set 0 or
        ' from sets 8 and up never raises it. This runs before the reroll below, which reuses the
        ' same local.
        If MakeSafer = True And MadeRightPass = True And PlayCall.OffenseSet <= 7 Then PlayCall.MadeRightPass = True

        'If the player picked to pass to themselves, force the game to pick another player to pass to
        If GetPassOption = Game.PlayerWithBall Then
            ' Reset so the local can act as the loop's exit flag. PlayCall.MadeRightPass has
            ' already been decided, so this reuse cannot change it.
            MadeRightPass = False
            Do While MadeRightPass = False
                ' Int(Rnd() * 5) + 1 yields 1 to 5 with equal odds. Each reroll hits the holder
                ' one time in five, and the loop repeats until another slot comes up, so the four
                ' other slots end up equally likely.
                GetPassOption = Int(Rnd() * 5) + 1
                If GetPassOption <> Game.PlayerWithBall Then MadeRightPass = True
            Loop
        End If

    End Function

End Class
