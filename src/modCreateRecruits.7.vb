' Fills one recruit's shot tendencies and skill ratings from random draws. Each stage takes a
' fresh percentile roll from 1 to 100 and maps it through banded ranges. The four non-dunk
' tendencies are drawn as raw weights, summed, and rescaled so that, together with the dunk
' tendency, they total exactly 100. Later ratings depend on earlier results: the dunk percentage
' depends on whether any dunk tendency was rolled, and the three-point rating depends on the
' rescaled perimeter tendency. Rebounding, block, steal and passing all come from one shared
' five-way split of random weights.
Partial Module modCreateRecruits
    ''' <summary>
    ''' Rolls shot tendencies and ratings for one recruit. It reads the module-level positionStatScale and
    ''' RecruitStars, so those must be set before this is called.
    ''' </summary>
    Private Sub GenerateSkills(recruit As clsRecruit)
        ' j sums the raw drive, post, jumper and perimeter weights for the rescaling step. o holds
        ' the five split weights in slots 1 to 5 and their total in slot 6; slot 0 is never used.
        Dim e As Int16, i As Int16, j As Int16
        Dim o(6) As Int16
        With recruit

            j = 0

            ' Int(Rnd() * 100) + 1 yields a whole number from 1 to 100, so each ElseIf threshold
            ' reads as a cumulative percentage.
            i = Int(Rnd() * 100) + 1

            ' Recruits 74 or shorter never get a dunk tendency. Others still have a 5% chance of
            ' 0; otherwise they get 1 to 24 across six bands. PrefDunk is not added to j, because
            ' the other tendencies are later scaled into whatever is left of 100.
            If .Height <= 74 Then
                .PrefDunk = 0
            ElseIf i <= 5 Then
                .PrefDunk = 0
            ElseIf i <= 20 Then
                .PrefDunk = Int(Rnd() * 3) + 1
            ElseIf i <= 35 Then
                .PrefDunk = Int(Rnd() * 3) + 4
            ElseIf i <= 65 Then
                .PrefDunk = Int(Rnd() * 4) + 7
            ElseIf i <= 80 Then
                .PrefDunk = Int(Rnd() * 5) + 11
            ElseIf i <= 93 Then
                .PrefDunk = Int(Rnd() * 5) + 16
            Else
                .PrefDunk = Int(Rnd() * 4) + 21
            End If
            i = Int(Rnd() * 100) + 1

            If i <= 10 Then
                .PrefDrive = Int(Rnd() * 4) + 1
            ElseIf i <= 50 Then
                .PrefDrive = Int(Rnd() * 2) + 5
            ElseIf i <= 65 Then
                .PrefDrive = Int(Rnd() * 3) + 7
            ElseIf i <= 85 Then
                .PrefDrive = Int(Rnd() * 4) + 10
            ElseIf i <= 95 Then
                .PrefDrive = Int(Rnd() * 7) + 14
            Else
                .PrefDrive = Int(Rnd() * 5) + 21
            End If

            j += .PrefDrive

            i = Int(Rnd() * 100) + 1
            If i <= 5 Then
                .PrefPost = Int(Rnd() * 9) + 1
            ElseIf i <= 10 Then
                .PrefPost = Int(Rnd() * 5) + 10
            ElseIf i <= 25 Then
                .PrefPost = Int(Rnd() * 6) + 15
            ElseIf i <= 35 Then
                .PrefPost = Int(Rnd() * 5) + 21
            ElseIf i <= 50 Then
                .PrefPost = Int(Rnd() * 4) + 26
            ElseIf i <= 65 Then
                .PrefPost = Int(Rnd() * 6) + 30
            ElseIf i <= 75 Then
                .PrefPost = Int(Rnd() * 5) + 36
            ElseIf i <= 85 Then
                .PrefPost = Int(Rnd() * 10) + 41
            ElseIf i <= 90 Then
                .PrefPost = Int(Rnd() * 10) + 51
            ElseIf i <= 95 Then
                .PrefPost = Int(Rnd() * 10) + 61
            Else
                .PrefPost = Int(Rnd() * 10) + 71
            End If

            ' A heavy dunker (20 or more) has his post weight capped so the two sum to at most 60.
            ' For example, dunk 22 with post 45 becomes post 38. PrefDunk tops out at 24, so the
            ' cap never goes below 36.
            If .PrefDunk >= 20 Then
                If .PrefPost + .PrefDunk > 60 Then
                    .PrefPost = 60 - .PrefDunk
                End If
            End If

            j += .PrefPost

            ' Jumper weights start at 10, so j is always at least 11 and the division below cannot
            ' hit zero.
            i = Int(Rnd() * 100) + 1
            If i <= 10 Then
                .PrefJumper = Int(Rnd() * 11) + 10
            ElseIf i <= 20 Then
                .PrefJumper = Int(Rnd() * 10) + 21
            ElseIf i <= 30 Then
                .PrefJumper = Int(Rnd() * 10) + 31
            ElseIf i <= 50 Then
                .PrefJumper = Int(Rnd() * 10) + 41
            ElseIf i <= 62 Then
                .PrefJumper = Int(Rnd() * 3) + 51
            ElseIf i <= 73 Then
                .PrefJumper = Int(Rnd() * 3) + 54
            ElseIf i <= 84 Then
                .PrefJumper = Int(Rnd() * 6) + 57
            ElseIf i <= 95 Then
                .PrefJumper = Int(Rnd() * 8) + 63
            Else
                .PrefJumper = Int(Rnd() * 11) + 70
            End If

            j += .PrefJumper

            i = Int(Rnd() * 100) + 1

            If i <= 50 Then
                .PrefPerim = 0
            ElseIf i <= 70 Then
                .PrefPerim = Int(Rnd() * 2) + 1
            ElseIf i <= 85 Then
                .PrefPerim = Int(Rnd() * 8) + 3
            ElseIf i <= 90 Then
                .PrefPerim = Int(Rnd() * 10) + 11
            ElseIf i <= 95 Then
                .PrefPerim = Int(Rnd() * 10) + 21
            Else
                .PrefPerim = Int(Rnd() * 10) + 31
            End If

            j += .PrefPerim

            ' Each weight becomes its share of j times the room left after dunking, truncated by
            ' Int. Jumper takes the remainder, so the five tendencies sum to exactly 100. Example:
            ' dunk 10, drive 5, post 30, jumper 45, perim 0 gives j = 80. Drive becomes Int(5.625)
            ' = 5, post becomes Int(33.75) = 33, perim stays 0, and jumper becomes 52.
            .PrefDrive = Int(.PrefDrive / j * (100 - .PrefDunk))
            .PrefPost = Int(.PrefPost / j * (100 - .PrefDunk))
            .PrefPerim = Int(.PrefPerim / j * (100 - .PrefDunk))
            .PrefJumper = 100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim

            ' Only recruits with some dunk tendency get a high dunk percentage: 80 to 89 with a
            ' 35% chance, otherwise 90 to 98. Everyone else is fixed at 70.
            If .PrefDunk > 0 Then
                i = Int(Rnd() * 100) + 1
                If i <= 35 Then
                    .SetFGD(Int(Rnd() * 10) + 80, 2)
                Else
                    .SetFGD(Int(Rnd() * 9) + 90, 2)
                End If
            Else
                .SetFGD(70, 2)
            End If

            i = Int(Rnd() * 100) + 1

            ' Inside shooting draws land from 35 up to 66. The bands for 55–59, 57–61 and 60–64
            ' overlap.
            If i <= 1 Then
                .SetFGI(Int(Rnd() * 5) + 35, 2)
            ElseIf i <= 6 Then
                .SetFGI(Int(Rnd() * 5) + 40, 2)
            ElseIf i <= 20 Then
                .SetFGI(Int(Rnd() * 5) + 45, 2)
            ElseIf i <= 62 Then
                .SetFGI(Int(Rnd() * 5) + 55, 2)
            ElseIf i <= 86 Then
                .SetFGI(Int(Rnd() * 5) + 57, 2)
            ElseIf i <= 97 Then
                .SetFGI(Int(Rnd() * 5) + 60, 2)
            Else
                .SetFGI(Int(Rnd() * 2) + 65, 2)
            End If

            i = Int(Rnd() * 100) + 1

            If i <= 3 Then
                .SetFGJ(Int(Rnd() * 5) + 23, 2)
            ElseIf i <= 15 Then
                .SetFGJ(Int(Rnd() * 5) + 28, 2)
            ElseIf i <= 33 Then
                .SetFGJ(Int(Rnd() * 5) + 33, 2)
            ElseIf i <= 66 Then
                .SetFGJ(Int(Rnd() * 5) + 38, 2)
            ElseIf i <= 94 Then
                .SetFGJ(Int(Rnd() * 5) + 41, 2)
            Else
                .SetFGJ(Int(Rnd() * 3) + 43, 2)
            End If
            ' The test uses the rescaled PrefPerim, so a small raw weight can truncate to 0 and
            ' fall into the 1–3 branch. For example, raw perim 1 with j = 100 and dunk 20 gives
            ' Int(0.8) = 0.
            If .PrefPerim > 0 Then
                i = Int(Rnd() * 100) + 1

                If i <= 0 Then
                    .SetFG3(Int(Rnd() * 5) + 1, 2)
                ElseIf i <= 4 Then
                    .SetFG3(Int(Rnd() * 5) + 5, 2)
                ElseIf i <= 12 Then
                    .SetFG3(Int(Rnd() * 5) + 10, 2)
                ElseIf i <= 24 Then
                    .SetFG3(Int(Rnd() * 5) + 15, 2)
                ElseIf i <= 32 Then
                    .SetFG3(Int(Rnd() * 5) + 20, 2)
                ElseIf i <= 50 Then
                    .SetFG3(Int(Rnd() * 5) + 25, 2)
                ElseIf i <= 82 Then
                    .SetFG3(Int(Rnd() * 5) + 30, 2)
                ElseIf i <= 96 Then
                    .SetFG3(Int(Rnd() * 5) + 35, 2)
                Else
                    .SetFG3(Int(Rnd() * 3) + 37, 2)
                End If
            Else
                .SetFG3(Int(Rnd() * 3) + 1, 2)
            End If

            i = Int(Rnd() * 100) + 1

            ' Free throw ratings run from 40 to 89. Most draws land in the 65–79 bands.
            If i <= 1 Then
                .SetFT(Int(Rnd() * 5) + 40, 2)
            ElseIf i <= 3 Then
                .SetFT(Int(Rnd() * 5) + 45, 2)
            ElseIf i <= 6 Then
                .SetFT(Int(Rnd() * 5) + 50, 2)
            ElseIf i <= 11 Then
                .SetFT(Int(Rnd() * 5) + 55, 2)
            ElseIf i <= 21 Then
                .SetFT(Int(Rnd() * 5) + 60, 2)
            ElseIf i <= 40 Then
                .SetFT(Int(Rnd() * 5) + 65, 2)
            ElseIf i <= 71 Then
                .SetFT(Int(Rnd() * 5) + 70, 2)
            ElseIf i <= 91 Then
                .SetFT(Int(Rnd() * 5) + 75, 2)
            ElseIf i <= 96 Then
                .SetFT(Int(Rnd() * 5) + 80, 2)
            Else
                .SetFT(Int(Rnd() * 5) + 85, 2)
            End If

            ' o(6) is accumulated with +=, so it must start at zero.
            For e = 1 To 6
                o(e) = 0
            Next e

            ' The raw weights for offensive rebound, defensive rebound, block, steal and passing
            ' span 10–31, 34–61, 1–20, 3–13 and 3–37. Their total is at least 51, so the division
            ' below is safe.
            o(1) = Int(Rnd() * 22) + 10
            o(2) = Int(Rnd() * 28) + 34
            o(3) = Int(Rnd() * 20) + 1
            o(4) = Int(Rnd() * 11) + 3
            o(5) = Int(Rnd() * 35) + 3

            For e = 1 To 5
                o(6) += o(e)
            Next e

            ' Each weight becomes a truncated whole percentage of the total, so the five shares
            ' sum to 100 or slightly less.
            For e = 1 To 5
                o(e) = Int(o(e) / o(6) * 100)
            Next e

            ' A zero share maps to the floor of 30. The share grows by positionStatScale over a
            ' per-rating divisor, times 70. Example: o(1) = 20 with positionStatScale 4.5 gives
            ' Int(0.2*1*70+30) = 44.
            .SetOReb(Int(o(1) / 100 * positionStatScale / 4.5 * 70 + 30), 2)
            ' For defensive rebounding with positionStatScale 4.5, a 50% share gives Int(0.5 * 4.5
            ' / 11 * 70 + 30) = 44.
            .SetDReb(Int(o(2) / 100 * positionStatScale / 11 * 70 + 30), 2)
            .SetBlock(Int(o(3) / 100 * positionStatScale / 3.5 * 70 + 30), 2)
            .SetSteal(Int(o(4) / 100 * positionStatScale / 2.5 * 70 + 30), 2)
            .SetPassing(Int(o(5) / 100 * positionStatScale / 11 * 70 + 30), 2)

            ' Only ratings sitting exactly on the floor of 30 are re-rolled: 15–29 for "0star" and
            ' 25–34 for "1star". Any other RecruitStars string leaves them at 30.
            If RecruitStars = "0star" Then
                ' A rating reads back as exactly 30 whenever its scaled term is below 1, not only
                ' when its share is zero. For example, a block share of 1 with positionStatScale
                ' 4.5 adds 0.9, and Int(30.9) is 30.
                If .GetOReb(2) = 30 Then
                    .SetOReb(Int(Rnd() * 15) + 15, 2)
                End If
                If .GetDReb(2) = 30 Then
                    .SetDReb(Int(Rnd() * 15) + 15, 2)
                End If
                If .GetBlock(2) = 30 Then
                    .SetBlock(Int(Rnd() * 15) + 15, 2)
                End If
                If .GetSteal(2) = 30 Then
                    .SetSteal(Int(Rnd() * 15) + 15, 2)
                End If
                If .GetPassing(2) = 30 Then
                    .SetPassing(Int(Rnd() * 15) + 15, 2)
                End If
            ElseIf RecruitStars = "1star" Then
                ' Here the re-roll can land on either side of the old value of 30.
                If .GetOReb(2) = 30 Then
                    .SetOReb(Int(Rnd() * 10) + 25, 2)
                End If
                If .GetDReb(2) = 30 Then
                    .SetDReb(Int(Rnd() * 10) + 25, 2)
                End If
                If .GetBlock(2) = 30 Then
                    .SetBlock(Int(Rnd() * 10) + 25, 2)
                End If
                If .GetSteal(2) = 30 Then
                    .SetSteal(Int(Rnd() * 10) + 25, 2)
                End If
                If .GetPassing(2) = 30 Then
                    .SetPassing(Int(Rnd() * 10) + 25, 2)
                End If
            End If

            ' Ball handling ranges from 36 to 62, with the most weight on 43 to 50.
            i = Int(Rnd() * 100) + 1
            If i <= 5 Then
                .SetHandling(Int(Rnd() * 3) + 36, 2)
            ElseIf i <= 15 Then
                .SetHandling(Int(Rnd() * 2) + 39, 2)
            ElseIf i <= 20 Then
                .SetHandling(Int(Rnd() * 2) + 41, 2)
            ElseIf i <= 30 Then
                .SetHandling(Int(Rnd() * 2) + 43, 2)
            ElseIf i <= 50 Then
                .SetHandling(Int(Rnd() * 2) + 45, 2)
            ElseIf i <= 65 Then
                .SetHandling(Int(Rnd() * 2) + 47, 2)
            ElseIf i <= 80 Then
                .SetHandling(Int(Rnd() * 2) + 49, 2)
            ElseIf i <= 85 Then
                .SetHandling(Int(Rnd() * 3) + 51, 2)
            ElseIf i <= 90 Then
                .SetHandling(Int(Rnd() * 4) + 54, 2)
            Else
                .SetHandling(Int(Rnd() * 5) + 58, 2)
            End If

            ' Draw-foul ratings run from 5 to 25. About 91% fall at 19 or below.
            i = Int(Rnd() * 100) + 1
            If i <= 25 Then
                .SetDrawFoul(Int(Rnd() * 5) + 5, 2)
            ElseIf i <= 60 Then
                .SetDrawFoul(Int(Rnd() * 5) + 10, 2)
            ElseIf i <= 91 Then
                .SetDrawFoul(Int(Rnd() * 5) + 15, 2)
            Else
                .SetDrawFoul(Int(Rnd() * 6) + 20, 2)
            End If

            ' A 3% chance opens the full 30–99 range. Otherwise discipline stays between 50 and
            ' 74.
            i = Int(Rnd() * 100) + 1
            If i <= 3 Then
                .SetDiscipline(Int(Rnd() * 70) + 30, 2)
            Else
                .SetDiscipline(Int(Rnd() * 25) + 50, 2)
            End If

            ' Athletic bands overlap at their edges: 90 appears in the top two bands and 65 in the
            ' bottom two. The overall range is 40 to 99.
            i = Int(Rnd() * 100) + 1
            If i <= 2 Then
                .SetAthletic(Int(Rnd() * 10) + 90, 2)
            ElseIf i <= 35 Then
                .SetAthletic(Int(Rnd() * 16) + 75, 2)
            ElseIf i <= 80 Then
                .SetAthletic(Int(Rnd() * 16) + 65, 2)
            Else
                .SetAthletic(Int(Rnd() * 26) + 40, 2)
            End If

        End With
    End Sub
End Module
