' Rolls a random center's profile into CurrentPlayer, writing every rating through its Set method
' with index 2. Most attributes use the same pattern: Chance is a 1-100 roll that picks a band,
' then a second Rnd call picks a value inside that band. Shot preferences are rolled first and
' then rescaled so that the five add up to exactly 100, with PrefDunk kept as rolled. Rebounding,
' block, steal and passing are drawn as relative shares and turned into ratings through
' mPerGameValue. PlayerStar can then replace a rating of exactly 30 with a value from that tier's
' floor range.
Partial Module modCreatePlayers

    ''' <summary>
    ''' Fills in the shot preferences and ratings of CurrentPlayer, which must already be set with its Height.
    ''' mPerGameValue scales the rebounding, block, steal and passing ratings, and PlayerStar picks their floors.
    ''' </summary>
    Private Sub AssignCenterAttributes()
        'Offense
        Dim i, Chance, Total As Short
        ' Slots 1 to 5 hold the raw offensive rebound, defensive rebound, block, steal and passing
        ' rolls, and slot 6 accumulates their sum for normalising; slot 0 is never used.
        Dim Rebounds(6) As Short
        'Types of shots: Prefers to drive vs shoot
        'Total = total points to take for normalization to 100
        Total = 0
        With CurrentPlayer
            ' Rnd is in [0,1), so Chance always falls in 1-100 and each Case reads as a cumulative
            ' percentile.
            Chance = Int(Rnd * 100) + 1
            ' Players of height 74 or less never get a dunk preference. Taller players range from
            ' 0 to 32; for example, a Chance of 60 lands in the <=75 band, which gives 11-20.
            If .Height <= 74 Then
                .PrefDunk = 0
            Else
                Select Case Chance
                    Case Is <= 5
                        .PrefDunk = 0
                    Case Is <= 10
                        .PrefDunk = Int(Rnd * 4) + 1
                    Case Is <= 50
                        .PrefDunk = Int(Rnd * 6) + 5
                    Case Is <= 75
                        .PrefDunk = Int(Rnd * 10) + 11
                    Case Is <= 90
                        .PrefDunk = Int(Rnd * 5) + 21
                    Case Is <= 95
                        .PrefDunk = Int(Rnd * 4) + 26
                    Case Else
                        .PrefDunk = Int(Rnd * 3) + 30
                End Select
            End If
            Chance = Int(Rnd * 100) + 1
            Select Case Chance
                Case Is <= 30
                    .PrefDrive = Int(Rnd * 2) + 2
                Case Is <= 70
                    .PrefDrive = Int(Rnd * 2) + 4
                Case Is <= 85
                    .PrefDrive = Int(Rnd * 2) + 6
                Case Is <= 97
                    .PrefDrive = Int(Rnd * 3) + 8
                Case Else
                    .PrefDrive = Int(Rnd * 8) + 11
            End Select
            ' Total collects drive, post, jumper and perimeter but not dunk, because dunk stays
            ' outside the part that is rescaled later.
            Total = Total + .PrefDrive
            Chance = Int(Rnd * 100) + 1
            Select Case Chance
                Case Is <= 5
                    .PrefPost = Int(Rnd * 6) + 14
                Case Is <= 20
                    .PrefPost = Int(Rnd * 10) + 20
                Case Is <= 30
                    .PrefPost = Int(Rnd * 3) + 30
                Case Is <= 40
                    .PrefPost = Int(Rnd * 4) + 33
                Case Is <= 50
                    .PrefPost = Int(Rnd * 4) + 37
                Case Is <= 60
                    .PrefPost = Int(Rnd * 4) + 41
                Case Is <= 70
                    .PrefPost = Int(Rnd * 5) + 45
                Case Is <= 80
                    .PrefPost = Int(Rnd * 6) + 50
                Case Is <= 85
                    .PrefPost = Int(Rnd * 4) + 56
                Case Is <= 90
                    .PrefPost = Int(Rnd * 11) + 60
                Case Else
                    .PrefPost = Int(Rnd * 16) + 71
            End Select 'Post up
            ' For a heavy dunker, post is capped so that dunk plus post is at most 60. For
            ' example, dunk 25 with post 50 becomes post 35. Dunk tops out at 32, so the cap never
            ' goes below 28. This uses the raw rolls, before any rescaling.
            If (.PrefDunk >= 20 AndAlso .PrefPost + .PrefDunk > 60) Then .PrefPost = 60 - .PrefDunk
            Total = Total + .PrefPost
            Chance = Int(Rnd * 100) + 1
            Select Case Chance
                Case Is <= 5
                    .PrefJumper = Int(Rnd * 5) + 5
                Case Is <= 15
                    .PrefJumper = Int(Rnd * 10) + 10
                Case Is <= 25
                    .PrefJumper = Int(Rnd * 6) + 20
                Case Is <= 40
                    .PrefJumper = Int(Rnd * 10) + 26
                Case Is <= 50
                    .PrefJumper = Int(Rnd * 5) + 36
                Case Is <= 60
                    .PrefJumper = Int(Rnd * 4) + 41
                Case Is <= 75
                    .PrefJumper = Int(Rnd * 5) + 45
                Case Is <= 85
                    .PrefJumper = Int(Rnd * 6) + 50
                Case Is <= 95
                    .PrefJumper = Int(Rnd * 10) + 56
                Case Else
                    .PrefJumper = Int(Rnd * 5) + 66
            End Select
            Total = Total + .PrefJumper
            ' Four centers in five get no perimeter preference at all.
            Chance = Int(Rnd * 100) + 1
            Select Case Chance
                Case Is <= 80
                    .PrefPerim = 0
                Case Is <= 90
                    .PrefPerim = Int(Rnd * 3) + 1
                Case Is <= 97
                    .PrefPerim = Int(Rnd * 7) + 4
                Case Is <= 99
                    .PrefPerim = Int(Rnd * 10) + 11
                Case Else
                    .PrefPerim = Int(Rnd * 15) + 21
            End Select
            Total = Total + .PrefPerim
            ' Each share becomes its fraction of Total times the room left after dunks, truncated.
            ' For example, dunk 10, drive 4, post 40, jumper 30 and perim 0 give Total 74, drive
            ' Int(4.86)=4 and post Int(48.6)=48. Jumper is then 100-10-4-48-0=38, so it absorbs
            ' the truncation and the five always sum to 100. Total is never zero because drive
            ' alone is at least 2.
            .PrefDrive = Int(.PrefDrive / Total * (100 - .PrefDunk))
            .PrefPost = Int(.PrefPost / Total * (100 - .PrefDunk))
            .PrefPerim = Int(.PrefPerim / Total * (100 - .PrefDunk))
            .PrefJumper = 100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim


            'Roll offense
            If .PrefDunk > 0 Then
                ' Dunk finishing is rolled only for players with a dunk preference: 80-89 on 35%
                ' of rolls and 90-98 otherwise. Non-dunkers get a flat 70.
                Chance = Int(Rnd * 100) + 1
                If Chance <= 35 Then
                    .SetFGD(Int(Rnd * 10) + 80, 2)
                Else
                    .SetFGD(Int(Rnd * 9) + 90, 2)
                End If
            Else
                .SetFGD(70, 2)
            End If

            ' Inside shooting covers 40-64. The bands for 55-59 and 57-61 overlap.
            Chance = Int(Rnd * 100) + 1
            If Chance <= 1 Then
                .SetFGI(Int(Rnd * 5) + 40, 2)
            ElseIf Chance <= 6 Then
                .SetFGI(Int(Rnd * 5) + 45, 2)
            ElseIf Chance <= 34 Then
                .SetFGI(Int(Rnd * 5) + 50, 2)
            ElseIf Chance <= 72 Then
                .SetFGI(Int(Rnd * 5) + 55, 2)
            ElseIf Chance <= 94 Then
                .SetFGI(Int(Rnd * 5) + 57, 2)
            Else
                .SetFGI(Int(Rnd * 5) + 60, 2)
            End If
            ' Jump shooting covers 23-45, and about 30% of players fall in the top band, 41-45.
            Chance = Int(Rnd * 100) + 1
            If Chance <= 12 Then
                .SetFGJ(Int(Rnd * 5) + 23, 2)
            ElseIf Chance <= 27 Then
                .SetFGJ(Int(Rnd * 5) + 28, 2)
            ElseIf Chance <= 38 Then
                .SetFGJ(Int(Rnd * 5) + 33, 2)
            ElseIf Chance <= 70 Then
                .SetFGJ(Int(Rnd * 5) + 38, 2)
            Else
                .SetFGJ(Int(Rnd * 5) + 41, 2)
            End If
            ' This tests the rescaled PrefPerim, so a small raw roll that truncated to 0 counts as
            ' no perimeter game. Those players get a three-point rating of only 1-3, while the
            ' others spread over 1-39.
            If .PrefPerim > 0 Then
                Chance = Int(Rnd * 100) + 1
                If Chance <= 10 Then
                    .SetFG3(Int(Rnd * 5) + 1, 2)
                ElseIf Chance <= 20 Then
                    .SetFG3(Int(Rnd * 5) + 5, 2)
                ElseIf Chance <= 40 Then
                    .SetFG3(Int(Rnd * 5) + 10, 2)
                ElseIf Chance <= 55 Then
                    .SetFG3(Int(Rnd * 5) + 15, 2)
                ElseIf Chance <= 60 Then
                    .SetFG3(Int(Rnd * 5) + 20, 2)
                ElseIf Chance <= 75 Then
                    .SetFG3(Int(Rnd * 5) + 25, 2)
                ElseIf Chance <= 90 Then
                    .SetFG3(Int(Rnd * 5) + 30, 2)
                Else
                    .SetFG3(Int(Rnd * 5) + 35, 2)
                End If
            Else
                .SetFG3(Int(Rnd * 3) + 1, 2)
            End If
            ' Free throws run from 40 to 89 in ten cumulative bands, and the bulk of players land
            ' between 60 and 79.
            Chance = Int(Rnd * 100) + 1
            If Chance <= 2 Then
                .SetFT(Int(Rnd * 5) + 40, 2)
            ElseIf Chance <= 6 Then
                .SetFT(Int(Rnd * 5) + 45, 2)
            ElseIf Chance <= 21 Then
                .SetFT(Int(Rnd * 5) + 50, 2)
            ElseIf Chance <= 30 Then
                .SetFT(Int(Rnd * 5) + 55, 2)
            ElseIf Chance <= 47 Then
                .SetFT(Int(Rnd * 5) + 60, 2)
            ElseIf Chance <= 67 Then
                .SetFT(Int(Rnd * 5) + 65, 2)
            ElseIf Chance <= 83 Then
                .SetFT(Int(Rnd * 5) + 70, 2)
            ElseIf Chance <= 94 Then
                .SetFT(Int(Rnd * 5) + 75, 2)
            ElseIf Chance <= 99 Then
                .SetFT(Int(Rnd * 5) + 80, 2)
            Else
                .SetFT(Int(Rnd * 5) + 85, 2)
            End If
            'Teamplay aspect and Rebounding/playmaking roll
            'Reblock ranges from 14-33 O, 34-66 D, 4-28 B, 1-11 R
            'and a little bit of playmaking 2-37 P
            For i = 1 To 6
                ' Slot 6 is a running sum below, so it must start at zero.
                Rebounds(i) = 0
            Next
            Rebounds(1) = Int(Rnd * 20) + 14
            Rebounds(2) = Int(Rnd * 33) + 34
            Rebounds(3) = Int(Rnd * 25) + 4
            Rebounds(4) = Int(Rnd * 11) + 1
            Rebounds(5) = Int(Rnd * 36) + 2
            ' The sum ranges from 14+34+4+1+2=55 up to 33+66+28+11+37=175, so it is never zero for
            ' the division that follows.
            For i = 1 To 5
                Rebounds(6) = Rebounds(6) + Rebounds(i)
            Next
            For i = 1 To 5 'convert to ~100 basis
                ' Each share is the percentage of the sum, truncated, so the five shares add to
                ' 100 or slightly less. For example, rolls of 14, 34, 4, 1 and 2 (sum 55) become
                ' 25, 61, 7, 1 and 3.
                Rebounds(i) = Int(Rebounds(i) / Rebounds(6) * 100)
            Next
            ' Each rating is share/100 * mPerGameValue / divisor * 70 + 30. With mPerGameValue 4.5 and an offensive
            ' share of 20 this gives 0.2 * 1 * 70 + 30 = 44. For any mPerGameValue of 0 or more the result
            ' is never below 30.
            .SetOReb(Int(Rebounds(1) / 100 * mPerGameValue / 4.5 * 70 + 30), 2)
            ' Defensive rebounds and passing both divide by 11. For example, a share of 50 with
            ' mPerGameValue 11 gives 0.5*1*70+30=65.
            .SetDReb(Int(Rebounds(2) / 100 * mPerGameValue / 11 * 70 + 30), 2)
            .SetBlock(Int(Rebounds(3) / 100 * mPerGameValue / 3.5 * 70 + 30), 2)
            .SetSteal(Int(Rebounds(4) / 100 * mPerGameValue / 2.5 * 70 + 30), 2)
            .SetPassing(Int(Rebounds(5) / 100 * mPerGameValue / 11 * 70 + 30), 2)
            ' Only a rating that landed on exactly 30 is re-rolled to the tier's floor. In
            ' "sub0star" that is 10-19, in "0star" 15-29 and in "1star" 25-34. Any other PlayerStar
            ' value keeps the 30.
            If PlayerStar = "sub0star" Then
                ' The sub0star floor range, Int(10*Rnd)+10, gives 10-19, so a flat 30 drops below
                ' the usual minimum.
                If .GetOReb(2) = 30 Then .SetOReb(Int(10 * Rnd) + 10, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int(10 * Rnd) + 10, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int(10 * Rnd) + 10, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int(10 * Rnd) + 10, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int(10 * Rnd) + 10, 2)
            ElseIf PlayerStar = "0star" Then
                ' The 0star floor range, Int(15*Rnd)+15, gives 15-29.
                If .GetOReb(2) = 30 Then .SetOReb(Int(15 * Rnd) + 15, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int(15 * Rnd) + 15, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int(15 * Rnd) + 15, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int(15 * Rnd) + 15, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int(15 * Rnd) + 15, 2)
            ElseIf PlayerStar = "1star" Then
                ' The 1star floor range, Int(10*Rnd)+25, gives 25-34, so a flat 30 can end up
                ' slightly higher.
                If .GetOReb(2) = 30 Then .SetOReb(Int(10 * Rnd) + 25, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int(10 * Rnd) + 25, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int(10 * Rnd) + 25, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int(10 * Rnd) + 25, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int(10 * Rnd) + 25, 2)
            End If

            ' Handling runs from 30 to 64, and the bands get narrower (two to four values) in the
            ' middle, where most rolls land.
            Chance = Int(Rnd * 100) + 1
            Select Case Chance
                Case Is <= 5
                    .SetHandling(Int(Rnd * 6) + 30, 2)
                Case Is <= 10
                    .SetHandling(Int(Rnd * 2) + 36, 2)
                Case Is <= 25
                    .SetHandling(Int(Rnd * 2) + 38, 2)
                Case Is <= 40
                    .SetHandling(Int(Rnd * 3) + 40, 2)
                Case Is <= 55
                    .SetHandling(Int(Rnd * 3) + 43, 2)
                Case Is <= 65
                    .SetHandling(Int(Rnd * 3) + 46, 2)
                Case Is <= 75
                    .SetHandling(Int(Rnd * 4) + 49, 2)
                Case Is <= 90
                    .SetHandling(Int(Rnd * 4) + 53, 2)
                Case Is <= 95
                    .SetHandling(Int(Rnd * 3) + 57, 2)
                Case Else
                    .SetHandling(Int(Rnd * 5) + 60, 2)
            End Select

            ' Drawing fouls ranges from 5 to 26, and only the top 15% of rolls can reach 20 or
            ' more.
            Chance = Int(Rnd * 100) + 1
            Select Case Chance
                Case Is <= 15
                    .SetDrawFoul(Int(Rnd * 5) + 5, 2)
                Case Is <= 45
                    .SetDrawFoul(Int(Rnd * 5) + 10, 2)
                Case Is <= 85
                    .SetDrawFoul(Int(Rnd * 5) + 15, 2)
                Case Else
                    .SetDrawFoul(Int(Rnd * 7) + 20, 2)
            End Select

            Chance = Int(Rnd * 100) + 1
            ' Discipline gets a wide 30-99 range on 3% of rolls; otherwise it stays in 45-64.
            If Chance <= 3 Then
                .SetDiscipline(Int(Rnd * 70) + 30, 2)
            Else
                .SetDiscipline(Int(Rnd * 20) + 45, 2)
            End If
            Chance = Int(Rnd * 100) + 1
            ' Athleticism covers 40-94. The bands overlap at their edges: 85-94, 75-89, 60-75 and
            ' 40-60.
            If Chance <= 1 Then
                .SetAthletic(Int(Rnd * 10) + 85, 2)
            ElseIf Chance <= 15 Then
                .SetAthletic(Int(Rnd * 15) + 75, 2)
            ElseIf Chance <= 60 Then
                .SetAthletic(Int(Rnd * 16) + 60, 2)
            Else
                .SetAthletic(Int(Rnd * 21) + 40, 2)
            End If

        End With
    End Sub
End Module
