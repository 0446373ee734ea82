' Builds one recruit's shot mix and skill ratings from a chain of weighted tables. Each table
' rolls a percentile and then draws evenly inside the range of the band it lands in. The four
' non-dunk shot weights are first drawn raw, then rescaled so that they fill whatever share the
' dunk weight leaves, making the five shares total 100. The rescaled dunk and perimeter shares
' then choose which tables the dunk and three-point percentages use. Rebounding, block, steal and
' passing come from one random split of 100, and the foul-drawing rating depends on the scoring
' value the recruit already holds.
Partial Module modCreateRecruits

    ''' <summary>
    ''' Fills recruit r's shot preferences, shooting values and ratings, always passing 2 as the
    ''' second argument. It reads the module fields RecruitStars and positionStatScale, which must be set before the call.
    ''' Each table rolls tempi from 1 to 100, so a test such as "tempi &lt;= 15" is a 15 percent
    ''' band.
    ''' </summary>
    Private Sub r_setdef(ByVal r As clsRecruit)
        ' Only slots 1 to 5 hold the raw weights for offensive rebound, defensive rebound, block,
        ' steal and passing, and slot 6 holds their sum; slot 0 is never read.
        Dim tempa(0 To 6) As Short

        With r
            Dim tempi, tempj As Short

            ' tempj adds up the raw drive, post, jumper and perimeter weights but not the dunk
            ' weight, and it becomes the divisor for the rescaling below.
            tempj = 0

            ' The roll is made even for short recruits, so every recruit uses the same number of
            ' Rnd calls before the drive table. A recruit of height 74 or less never dunks, and
            ' taller ones get 0 (15%), 1–2 (40%), 3–5 (26%), 6–8 (11%), 9–10 (5%) or 11–15 (3%),
            ' so PrefDunk is at most 15.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If .Height <= 74 Then
                .PrefDunk = 0
            Else
                If tempi <= 15 Then
                    .PrefDunk = 0
                Else
                    If tempi <= 55 Then
                        .PrefDunk = CShort(Int(Rnd() * 2) + 1)
                    Else
                        If tempi <= 81 Then
                            .PrefDunk = CShort(Int(Rnd() * 3) + 3)
                        Else
                            If tempi <= 92 Then
                                .PrefDunk = CShort(Int(Rnd() * 3) + 6)
                            Else
                                If tempi <= 97 Then
                                    .PrefDunk = CShort(Int(Rnd() * 2) + 9)
                                Else
                                    .PrefDunk = CShort(Int(Rnd() * 5) + 11)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Raw drive weight runs from 6 to 40 and is never zero; the 5% top band reaches 33–40.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 5 Then
                .PrefDrive = CShort(Int(Rnd() * 5) + 6)
            Else
                If tempi <= 20 Then
                    .PrefDrive = CShort(Int(Rnd() * 5) + 10)
                Else
                    If tempi <= 35 Then
                        .PrefDrive = CShort(Int(Rnd() * 4) + 13)
                    Else
                        If tempi <= 45 Then
                            .PrefDrive = CShort(Int(Rnd() * 3) + 17)
                        Else
                            If tempi <= 55 Then
                                .PrefDrive = CShort(Int(Rnd() * 2) + 20)
                            Else
                                If tempi <= 75 Then
                                    .PrefDrive = CShort(Int(Rnd() * 3) + 22)
                                Else
                                    If tempi <= 90 Then
                                        .PrefDrive = CShort(Int(Rnd() * 3) + 25)
                                    Else
                                        If tempi <= 95 Then
                                            .PrefDrive = CShort(Int(Rnd() * 4) + 29)
                                        Else
                                            .PrefDrive = CShort(Int(Rnd() * 8) + 33)
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            tempj = CShort(tempj + .PrefDrive)

            ' Raw post weight is 0 a quarter of the time and otherwise runs from 1 to 35, with the
            ' widest band (16–35) kept for the top 2%.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 25 Then
                .PrefPost = 0
            Else
                If tempi <= 60 Then
                    .PrefPost = CShort(Int(Rnd() * 2) + 1)
                Else
                    If tempi <= 80 Then
                        .PrefPost = CShort(Int(Rnd() * 2) + 3)
                    Else
                        If tempi <= 90 Then
                            .PrefPost = CShort(Int(Rnd() * 2) + 5)
                        Else
                            If tempi <= 95 Then
                                .PrefPost = CShort(Int(Rnd() * 4) + 7)
                            Else
                                If tempi <= 98 Then
                                    .PrefPost = CShort(Int(Rnd() * 4) + 11)
                                Else
                                    .PrefPost = CShort(Int(Rnd() * 20) + 16)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            tempj = CShort(tempj + .PrefPost)

            ' Raw jumper weight is 20 to 75 and has the smallest minimum of any weight that can't
            ' be zero, so tempj is at least 6 + 0 + 20 + 1 = 27 and the division below can't be by
            ' zero.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 5 Then
                .PrefJumper = CShort(Int(Rnd() * 5) + 20)
            Else
                If tempi <= 10 Then
                    .PrefJumper = CShort(Int(Rnd() * 5) + 25)
                Else
                    If tempi <= 15 Then
                        .PrefJumper = CShort(Int(Rnd() * 5) + 30)
                    Else
                        If tempi <= 25 Then
                            .PrefJumper = CShort(Int(Rnd() * 5) + 35)
                        Else
                            If tempi <= 40 Then
                                .PrefJumper = CShort(Int(Rnd() * 6) + 40)
                            Else
                                If tempi <= 55 Then
                                    .PrefJumper = CShort(Int(Rnd() * 5) + 46)
                                Else
                                    If tempi <= 65 Then
                                        .PrefJumper = CShort(Int(Rnd() * 4) + 51)
                                    Else
                                        If tempi <= 75 Then
                                            .PrefJumper = CShort(Int(Rnd() * 5) + 55)
                                        Else
                                            If tempi <= 85 Then
                                                .PrefJumper = CShort(Int(Rnd() * 4) + 60)
                                            Else
                                                If tempi <= 90 Then
                                                    .PrefJumper = CShort(Int(Rnd() * 5) + 64)
                                                Else
                                                    If tempi <= 95 Then
                                                        .PrefJumper = CShort(Int(Rnd() * 3) + 69)
                                                    Else
                                                        .PrefJumper = CShort(Int(Rnd() * 4) + 72)
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            tempj = CShort(tempj + .PrefJumper)

            ' Raw perimeter weight runs from 1 to 50 and is never zero before rescaling.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 5 Then
                .PrefPerim = CShort(Int(Rnd() * 5) + 1)
            Else
                If tempi <= 15 Then
                    .PrefPerim = CShort(Int(Rnd() * 4) + 6)
                Else
                    If tempi <= 25 Then
                        .PrefPerim = CShort(Int(Rnd() * 6) + 10)
                    Else
                        If tempi <= 35 Then
                            .PrefPerim = CShort(Int(Rnd() * 5) + 16)
                        Else
                            If tempi <= 45 Then
                                .PrefPerim = CShort(Int(Rnd() * 4) + 21)
                            Else
                                If tempi <= 55 Then
                                    .PrefPerim = CShort(Int(Rnd() * 4) + 24)
                                Else
                                    If tempi <= 65 Then
                                        .PrefPerim = CShort(Int(Rnd() * 3) + 28)
                                    Else
                                        If tempi <= 80 Then
                                            .PrefPerim = CShort(Int(Rnd() * 5) + 31)
                                        Else
                                            If tempi <= 90 Then
                                                .PrefPerim = CShort(Int(Rnd() * 5) + 36)
                                            Else
                                                .PrefPerim = CShort(Int(Rnd() * 10) + 41)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            tempj = CShort(tempj + .PrefPerim)

            ' Each share is weight / tempj * (100 - PrefDunk), truncated. Example: dunk 4, drive
            ' 20, post 2, jumper 50 and perimeter 28 give tempj 100, so drive = Int(19.2) = 19,
            ' post = Int(1.92) = 1 and perimeter = Int(26.88) = 26.
            .PrefDrive = CShort(Int(.PrefDrive / tempj * (100 - .PrefDunk)))
            .PrefPost = CShort(Int(.PrefPost / tempj * (100 - .PrefDunk)))
            .PrefPerim = CShort(Int(.PrefPerim / tempj * (100 - .PrefDunk)))
            ' Jumper takes the remainder, so it collects every truncation loss and the five shares
            ' always total exactly 100; in the example it is 100 - 4 - 19 - 1 - 26 = 50. It is
            ' never below its own proportional share, so it can't go negative.
            .PrefJumper = CShort(100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim)

            'finishing
            If .PrefDunk > 0 Then
                ' A recruit with any dunk share gets a dunk percentage of 80–89 (35%) or 90–98
                ' (65%); a zero dunk share gets a flat 70.
                tempi = CShort(Int(Rnd() * 100) + 1)
                If tempi <= 35 Then
                    .SetFGD(CShort(Int(Rnd() * 10) + 80), 2)
                Else
                    .SetFGD(CShort(Int(Rnd() * 9) + 90), 2)
                End If
            Else
                .SetFGD(70, 2)
            End If

            ' Inside percentage runs from 45 to 66 in steps of about a quarter of the rolls, with
            ' only 5% reaching 65–66.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 25 Then
                .SetFGI(CShort(Int(Rnd() * 5) + 45), 2)
            Else
                If tempi <= 52 Then
                    .SetFGI(CShort(Int(Rnd() * 5) + 50), 2)
                Else
                    If tempi <= 80 Then
                        .SetFGI(CShort(Int(Rnd() * 5) + 55), 2)
                    Else
                        If tempi <= 95 Then
                            .SetFGI(CShort(Int(Rnd() * 5) + 60), 2)
                        Else
                            .SetFGI(CShort(Int(Rnd() * 2) + 65), 2)
                        End If
                    End If
                End If
            End If

            ' Jump-shot percentage runs from 30 to 47, and the top band (42–47) overlaps the 40–44
            ' band below it.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 2 Then
                .SetFGJ(CShort(Int(Rnd() * 5) + 30), 2)
            Else
                If tempi <= 38 Then
                    .SetFGJ(CShort(Int(Rnd() * 5) + 35), 2)
                Else
                    If tempi <= 92 Then
                        .SetFGJ(CShort(Int(Rnd() * 5) + 40), 2)
                    Else
                        .SetFGJ(CShort(Int(Rnd() * 6) + 42), 2)
                    End If
                End If
            End If

            ' The test reads the rescaled perimeter share, which can truncate to 0 even though the
            ' raw weight is at least 1. For example, raw 1 with tempj 150 and dunk 10 gives
            ' Int(0.6) = 0, and that recruit gets a three-point percentage of only 1 to 3.
            If .PrefPerim > 0 Then
                ' With a nonzero perimeter share the three-point percentage is 20–42, mostly 30–39
                ' (84% of rolls), and the 38–42 top band overlaps the 35–39 band.
                tempi = CShort(Int(Rnd() * 100) + 1)
                If tempi <= 2 Then
                    .SetFG3(CShort(Int(Rnd() * 5) + 20), 2)
                Else
                    If tempi <= 8 Then
                        .SetFG3(CShort(Int(Rnd() * 5) + 25), 2)
                    Else
                        If tempi <= 42 Then
                            .SetFG3(CShort(Int(Rnd() * 5) + 30), 2)
                        Else
                            If tempi <= 92 Then
                                .SetFG3(CShort(Int(Rnd() * 5) + 35), 2)
                            Else
                                .SetFG3(CShort(Int(Rnd() * 5) + 38), 2)
                            End If
                        End If
                    End If
                End If
            Else
                .SetFG3(CShort(Int(Rnd() * 3) + 1), 2)
            End If

            ' Free-throw percentage runs from 60 to 94; 80–84 is the most common band at 33%, and
            ' 90–94 needs a roll of 99 or 100.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 3 Then
                .SetFT(CShort(Int(Rnd() * 5) + 60), 2)
            Else
                If tempi <= 6 Then
                    .SetFT(CShort(Int(Rnd() * 5) + 65), 2)
                Else
                    If tempi <= 26 Then
                        .SetFT(CShort(Int(Rnd() * 5) + 70), 2)
                    Else
                        If tempi <= 50 Then
                            .SetFT(CShort(Int(Rnd() * 5) + 75), 2)
                        Else
                            If tempi <= 83 Then
                                .SetFT(CShort(Int(Rnd() * 5) + 80), 2)
                            Else
                                If tempi <= 98 Then
                                    .SetFT(CShort(Int(Rnd() * 5) + 85), 2)
                                Else
                                    .SetFT(CShort(Int(Rnd() * 5) + 90), 2)
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Slot 6 must start at zero because the next loop adds into it.
            For i As Short = 1 To 6 : tempa(i) = 0 : Next
            ' Raw ranges are 3–30, 23–55, 1–15, 4–22 and 15–60, so the sum is 46 to 182 and never
            ' zero.
            tempa(1) = CShort(Int(Rnd() * 28) + 3)
            tempa(2) = CShort(Int(Rnd() * 33) + 23)
            tempa(3) = CShort(Int(Rnd() * 15) + 1)
            tempa(4) = CShort(Int(Rnd() * 19) + 4)
            tempa(5) = CShort(Int(Rnd() * 46) + 15)
            For i As Short = 1 To 5 : tempa(6) += tempa(i) : Next
            ' Each slot becomes a truncated percent of the sum, so the five shares total 100 or
            ' slightly less. Example: raw 10, 40, 5, 10, 35 sum to 100 and stay 10, 40, 5, 10, 35,
            ' while raw 10, 40, 5, 10, 36 (sum 101) give 9, 39, 4, 9, 35.
            For i As Short = 1 To 5 : tempa(i) = CShort(Int((tempa(i) / tempa(6)) * 100)) : Next

            ' Each rating is share / 100 * positionStatScale / divisor * 70 + 30, truncated. Any product from 0
            ' up to just under 1 lands on exactly 30. Example: a DReb share of 40 with positionStatScale 11
            ' gives 0.4 * 11 / 11 * 70 + 30 = 58.
            .SetOReb(CShort(Int(tempa(1) / 100 * positionStatScale / 4.5 * 70 + 30)), 2)
            ' Each stat has its own divisor (4.5, 11, 3.5, 2.5, 11), so the same share gives a
            ' higher rating against a smaller divisor.
            .SetDReb(CShort(Int(tempa(2) / 100 * positionStatScale / 11 * 70 + 30)), 2)
            .SetBlock(CShort(Int(tempa(3) / 100 * positionStatScale / 3.5 * 70 + 30)), 2)
            ' Steal has the smallest divisor: a share of 10 with positionStatScale 11 gives
            ' Int(0.1 * 11 / 2.5 * 70 + 30) = Int(60.8) = 60, while a defensive rebound share of
            ' 10 gives only Int(37) = 37.
            .SetSteal(CShort(Int(tempa(4) / 100 * positionStatScale / 2.5 * 70 + 30)), 2)
            .SetPassing(CShort(Int(tempa(5) / 100 * positionStatScale / 11 * 70 + 30)), 2)

            ' Only ratings that landed exactly on 30 are redrawn: "0star" gives 15 to 29 and
            ' "1star" gives 25 to 34. Any other RecruitStars value leaves them at 30, and a rating above 30
            ' is never lowered.
            If RecruitStars = "0star" Then
                If .GetOReb(2) = 30 Then .SetOReb(CShort(Int(15 * Rnd()) + 15), 2)
                If .GetDReb(2) = 30 Then .SetDReb(CShort(Int(15 * Rnd()) + 15), 2)
                If .GetBlock(2) = 30 Then .SetBlock(CShort(Int(15 * Rnd()) + 15), 2)
                If .GetSteal(2) = 30 Then .SetSteal(CShort(Int(15 * Rnd()) + 15), 2)
                If .GetPassing(2) = 30 Then .SetPassing(CShort(Int(15 * Rnd()) + 15), 2)
            Else
                If RecruitStars = "1star" Then
                    If .GetOReb(2) = 30 Then .SetOReb(CShort(Int(10 * Rnd()) + 25), 2)
                    If .GetDReb(2) = 30 Then .SetDReb(CShort(Int(10 * Rnd()) + 25), 2)
                    If .GetBlock(2) = 30 Then .SetBlock(CShort(Int(10 * Rnd()) + 25), 2)
                    If .GetSteal(2) = 30 Then .SetSteal(CShort(Int(10 * Rnd()) + 25), 2)
                    If .GetPassing(2) = 30 Then .SetPassing(CShort(Int(10 * Rnd()) + 25), 2)
                End If
            End If

            ' Handling runs from 44 to 76 across ten bands; the middle bands (53–61) cover rolls
            ' 31 to 65.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 5 Then
                .SetHandling(CShort(Int(Rnd() * 3) + 44), 2)
            Else
                If tempi <= 15 Then
                    .SetHandling(CShort(Int(Rnd() * 3) + 47), 2)
                Else
                    If tempi <= 30 Then
                        .SetHandling(CShort(Int(Rnd() * 3) + 50), 2)
                    Else
                        If tempi <= 40 Then
                            .SetHandling(CShort(Int(Rnd() * 4) + 53), 2)
                        Else
                            If tempi <= 50 Then
                                .SetHandling(CShort(Int(Rnd() * 2) + 57), 2)
                            Else
                                If tempi <= 65 Then
                                    .SetHandling(CShort(Int(Rnd() * 3) + 59), 2)
                                Else
                                    If tempi <= 75 Then
                                        .SetHandling(CShort(Int(Rnd() * 4) + 62), 2)
                                    Else
                                        If tempi <= 85 Then
                                            .SetHandling(CShort(Int(Rnd() * 3) + 66), 2)
                                        Else
                                            If tempi <= 95 Then
                                                .SetHandling(CShort(Int(Rnd() * 4) + 69), 2)
                                            Else
                                                .SetHandling(CShort(Int(Rnd() * 4) + 73), 2)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' This reads the scoring value the recruit already has, since nothing earlier in this
            ' method sets it. Scoring of 80 or more gives 9–15, 65–79 gives 7–15, and anything
            ' lower gives 3–11, so the three ranges overlap.
            If .GetScoring(2) >= 80 Then
                .SetDrawFoul(CShort(Int(Rnd() * 7) + 9), 2)
            Else
                If .GetScoring(2) >= 65 Then
                    .SetDrawFoul(CShort(Int(Rnd() * 9) + 7), 2)
                Else
                    .SetDrawFoul(CShort(Int(Rnd() * 9) + 3), 2)
                End If
            End If

            ' Most recruits (97%) get discipline of 70–84; the other 3% draw from the much wider
            ' 30–99.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 3 Then
                .SetDiscipline(CShort(Int(Rnd() * 70) + 30), 2)
            Else
                .SetDiscipline(CShort(Int(Rnd() * 15) + 70), 2)
            End If

            ' Athleticism bands overlap: 90–99 (8%), 75–90 (62%), 65–80 (25%) and 40–65 (5%), so a
            ' value such as 78 can come from either of the two middle bands.
            tempi = CShort(Int(Rnd() * 100) + 1)
            If tempi <= 8 Then
                .SetAthletic(CShort(Int(Rnd() * 10) + 90), 2)
            Else
                If tempi <= 70 Then
                    .SetAthletic(CShort(Int(Rnd() * 16) + 75), 2)
                Else
                    If tempi <= 95 Then
                        .SetAthletic(CShort(Int(Rnd() * 16) + 65), 2)
                    Else
                        .SetAthletic(CShort(Int(Rnd() * 26) + 40), 2)
                    End If
                End If
            End If
        End With
    End Sub
End Module
