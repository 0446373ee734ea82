' Fills in the current player's shot-selection preferences and skill ratings from random rolls.
' Almost every value comes from a roll of 1 to 100 that picks a tier from a cumulative table, then
' a uniform draw inside that tier. The four raw preference weights are scaled so that, with the
' dunk share, they total exactly 100. Five counting-stat ratings split the module-level
' mPerGameValue by random shares, and PlayerStar changes how a zero result is handled. The
' draw-foul rating reads the player's existing scoring rating, so that rating must already be set
' before this routine runs.
Option Strict Off
Option Explicit On
Partial Module modCreatePlayers
    Private Sub GenerateSkills()
        Dim idx As Short
        Dim roll As Short
        Dim prefTotal As Short
        ' Elements 1 to 5 hold the five stat shares and element 6 accumulates their total; element
        ' 0 is unused.
        Dim shares(6) As Short
        With CurrentPlayer
            prefTotal = 0
            ' Players 74 or shorter never get a dunk share. Taller players draw 0 to 4, so a tall
            ' player can still end up with none.
            If .Height <= 74 Then
                .PrefDunk = 0
            Else
                .PrefDunk = Int (Rnd * 5)
            End If
            ' Tiers are cumulative. For example, a roll of 1 to 5 is a 5% tier, 6 to 20 a 15%
            ' tier, and so on. Int(Rnd * n) + base yields base to base + n - 1, so a roll of 50
            ' lands in the 41 to 55 tier and gives a drive weight of 18 or 19.
            roll = Int (Rnd * 100) + 1
            If roll <= 5 Then
                .PrefDrive = Int (Rnd * 5) + 6
            ElseIf roll <= 20 Then
                .PrefDrive = Int (Rnd * 5) + 8
            ElseIf roll <= 30 Then
                .PrefDrive = Int (Rnd * 4) + 11
            ElseIf roll <= 40 Then
                .PrefDrive = Int (Rnd * 3) + 15
            ElseIf roll <= 55 Then
                .PrefDrive = Int (Rnd * 2) + 18
            ElseIf roll <= 65 Then
                .PrefDrive = Int (Rnd * 3) + 20
            ElseIf roll <= 75 Then
                .PrefDrive = Int (Rnd * 3) + 23
            ElseIf roll <= 80 Then
                .PrefDrive = Int (Rnd * 4) + 26
            ElseIf roll <= 90 Then
                .PrefDrive = Int (Rnd * 4) + 30
            ElseIf roll <= 95 Then
                .PrefDrive = Int (Rnd * 3) + 34
            Else
                .PrefDrive = Int (Rnd * 4) + 37
            End If
            prefTotal = prefTotal + .PrefDrive
            roll = Int (Rnd * 100) + 1
            ' There is a 60% chance of no post weight at all.
            If roll <= 60 Then
                .PrefPost = 0
            ElseIf roll <= 85 Then
                .PrefPost = Int (Rnd * 5) + 1
            ElseIf roll <= 90 Then
                .PrefPost = Int (Rnd * 5) + 6
            ElseIf roll <= 95 Then
                .PrefPost = Int (Rnd * 10) + 11
            ElseIf roll <= 98 Then
                .PrefPost = Int (Rnd * 10) + 21
            Else
                .PrefPost = Int (Rnd * 5) + 31
            End If
            prefTotal = prefTotal + .PrefPost
            roll = Int (Rnd * 100) + 1
            ' Jumper weights run highest (15 to 80), so jump shots usually dominate the mix before
            ' scaling.
            If roll <= 2 Then
                .PrefJumper = Int (Rnd * 16) + 15
            ElseIf roll <= 15 Then
                .PrefJumper = Int (Rnd * 4) + 30
            ElseIf roll <= 25 Then
                .PrefJumper = Int (Rnd * 6) + 34
            ElseIf roll <= 35 Then
                .PrefJumper = Int (Rnd * 3) + 40
            ElseIf roll <= 50 Then
                .PrefJumper = Int (Rnd * 3) + 43
            ElseIf roll <= 55 Then
                .PrefJumper = Int (Rnd * 5) + 46
            ElseIf roll <= 60 Then
                .PrefJumper = Int (Rnd * 4) + 51
            ElseIf roll <= 65 Then
                .PrefJumper = Int (Rnd * 2) + 55
            ElseIf roll <= 70 Then
                .PrefJumper = Int (Rnd * 3) + 57
            ElseIf roll <= 80 Then
                .PrefJumper = Int (Rnd * 3) + 60
            ElseIf roll <= 90 Then
                .PrefJumper = Int (Rnd * 6) + 63
            ElseIf roll <= 95 Then
                .PrefJumper = Int (Rnd * 4) + 69
            Else
                .PrefJumper = Int (Rnd * 9) + 72
            End If
            prefTotal = prefTotal + .PrefJumper
            roll = Int (Rnd * 100) + 1
            If roll <= 10 Then
                .PrefPerim = Int (Rnd * 5) + 1
            ElseIf roll <= 20 Then
                .PrefPerim = Int (Rnd * 5) + 6
            ElseIf roll <= 30 Then
                .PrefPerim = Int (Rnd * 5) + 11
            ElseIf roll <= 40 Then
                .PrefPerim = Int (Rnd * 5) + 16
            ElseIf roll <= 50 Then
                .PrefPerim = Int (Rnd * 3) + 21
            ElseIf roll <= 60 Then
                .PrefPerim = Int (Rnd * 6) + 24
            ElseIf roll <= 70 Then
                .PrefPerim = Int (Rnd * 2) + 30
            ElseIf roll <= 85 Then
                .PrefPerim = Int (Rnd * 4) + 32
            ElseIf roll <= 90 Then
                .PrefPerim = Int (Rnd * 6) + 36
            ElseIf roll <= 95 Then
                .PrefPerim = Int (Rnd * 9) + 42
            Else
                .PrefPerim = Int (Rnd * 10) + 51
            End If
            prefTotal = prefTotal + .PrefPerim
            ' prefTotal is at least 6 + 0 + 15 + 1 = 22, so the division is never by zero.
            ' Example: drive 20, post 0, jumper 45, perimeter 35 give a total of 100. With dunk 2,
            ' drive becomes Int(19.6) = 19 and perimeter becomes Int(34.3) = 34.
            .PrefDrive = Int (.PrefDrive / prefTotal * (100 - .PrefDunk))
            .PrefPost = Int (.PrefPost / prefTotal * (100 - .PrefDunk))
            .PrefPerim = Int (.PrefPerim / prefTotal * (100 - .PrefDunk))
            ' The jumper share is computed last as the remainder, so it absorbs every truncation
            ' loss and the five preferences always sum to 100. In the example above it comes out
            ' as 100 - 2 - 19 - 0 - 34 = 45.
            .PrefJumper = 100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim
            ' Players with any dunk share get a dunk percentage of 80 to 98. Players with no dunk
            ' share get a flat 70.
            If .PrefDunk > 0 Then
                roll = Int (Rnd * 100) + 1
                If roll <= 35 Then
                    .SetFGD(Int (Rnd * 10) + 80, 2)
                Else
                    .SetFGD(Int (Rnd * 9) + 90, 2)
                End If
            Else
                .SetFGD(70, 2)
            End If
            roll = Int (Rnd * 100) + 1
            If roll <= 2 Then
                .SetFGI(Int (Rnd * 5) + 40, 2)
            ElseIf roll <= 22 Then
                .SetFGI(Int (Rnd * 5) + 45, 2)
            ElseIf roll <= 54 Then
                .SetFGI(Int (Rnd * 5) + 50, 2)
            ElseIf roll <= 79 Then
                .SetFGI(Int (Rnd * 5) + 55, 2)
            ElseIf roll <= 95 Then
                .SetFGI(Int (Rnd * 5) + 60, 2)
            Else
                .SetFGI(Int (Rnd * 2) + 65, 2)
            End If
            roll = Int (Rnd * 100) + 1
            If roll <= 5 Then
                .SetFGJ(Int (Rnd * 5) + 30, 2)
            ElseIf roll <= 53 Then
                .SetFGJ(Int (Rnd * 5) + 35, 2)
            ElseIf roll <= 95 Then
                .SetFGJ(Int (Rnd * 5) + 40, 2)
            Else
                .SetFGJ(Int (Rnd * 6) + 42, 2)
            End If
            ' The scaled perimeter share can truncate to 0 even though the raw weight was at least
            ' 1. For example, a raw weight of 1 out of a total of 120 with no dunk share gives
            ' Int(0.83) = 0. Such players get only a 1 to 3 three-point rating.
            If .PrefPerim > 0 Then
                roll = Int (Rnd * 100) + 1
                If roll <= 7 Then
                    .SetFG3(Int (Rnd * 5) + 20, 2)
                ElseIf roll <= 16 Then
                    .SetFG3(Int (Rnd * 5) + 25, 2)
                ElseIf roll <= 49 Then
                    .SetFG3(Int (Rnd * 5) + 30, 2)
                ElseIf roll <= 97 Then
                    .SetFG3(Int (Rnd * 5) + 35, 2)
                Else
                    .SetFG3(Int (Rnd * 5) + 38, 2)
                End If
            Else
                .SetFG3(Int (Rnd * 3) + 1, 2)
            End If
            roll = Int (Rnd * 100) + 1
            If roll <= 4 Then
                .SetFT(Int (Rnd * 5) + 60, 2)
            ElseIf roll <= 8 Then
                .SetFT(Int (Rnd * 5) + 65, 2)
            ElseIf roll <= 25 Then
                .SetFT(Int (Rnd * 5) + 70, 2)
            ElseIf roll <= 51 Then
                .SetFT(Int (Rnd * 5) + 75, 2)
            ElseIf roll <= 82 Then
                .SetFT(Int (Rnd * 5) + 80, 2)
            ElseIf roll <= 98 Then
                .SetFT(Int (Rnd * 5) + 85, 2)
            Else
                .SetFT(Int (Rnd * 5) + 90, 2)
            End If
            ' Clearing the array matters mainly for shares(6), which is summed into below and
            ' would otherwise keep an earlier value.
            For idx = 1 To 6
                shares(idx) = 0
            Next
            shares(1) = Int (Rnd * 15) + 3
            shares(2) = Int (Rnd * 32) + 10
            ' Block is the only share whose minimum is 0, so a player can draw no block share.
            shares(3) = Int (Rnd * 12) + 0
            shares(4) = Int (Rnd * 18) + 4
            shares(5) = Int (Rnd * 38) + 40
            ' The minimum total is 3 + 10 + 0 + 4 + 40 = 57, so the percentage step below never
            ' divides by zero.
            For idx = 1 To 5
                shares(6) = shares(6) + shares(idx)
            Next
            For idx = 1 To 5
                ' Each share becomes a truncated percentage of the total, so the five values can
                ' sum to slightly under 100.
                shares(idx) = Int (shares(idx) / shares(6) * 100)
            Next
            ' Rating = 30 + 70 * (share% * mPerGameValue / divisor). Example: share 10 and mPerGameValue
            ' 45 give 0.1 * 45 / 4.5 = 1, so the rating is 100. A zero share or zero mPerGameValue
            ' leaves the base of 30.
            .SetOReb(Int ((shares(1) / 100 * mPerGameValue / 4.5) * 70 + 30), 2)
            .SetDReb(Int ((shares(2) / 100 * mPerGameValue / 11) * 70 + 30), 2)
            .SetBlock(Int ((shares(3) / 100 * mPerGameValue / 3.5) * 70 + 30), 2)
            .SetSteal(Int ((shares(4) / 100 * mPerGameValue / 2.5) * 70 + 30), 2)
            .SetPassing(Int ((shares(5) / 100 * mPerGameValue / 11) * 70 + 30), 2)
            ' In the three lowest star tiers, a rating left exactly at the base of 30 is replaced
            ' by a lower random value. The ranges are 10 to 19 for sub0star, 15 to 29 for 0star,
            ' and 25 to 34 for 1star. Any other PlayerStar value keeps 30. A small nonzero
            ' contribution that truncates to 30 is replaced as well.
            If PlayerStar = "sub0star" Then
                If .GetOReb(2) = 30 Then .SetOReb(Int (10 * Rnd) + 10, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int (10 * Rnd) + 10, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int (10 * Rnd) + 10, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int (10 * Rnd) + 10, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int (10 * Rnd) + 10, 2)
            ElseIf PlayerStar = "0star" Then
                If .GetOReb(2) = 30 Then .SetOReb(Int (15 * Rnd) + 15, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int (15 * Rnd) + 15, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int (15 * Rnd) + 15, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int (15 * Rnd) + 15, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int (15 * Rnd) + 15, 2)
            ElseIf PlayerStar = "1star" Then
                If .GetOReb(2) = 30 Then .SetOReb(Int (10 * Rnd) + 25, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int (10 * Rnd) + 25, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int (10 * Rnd) + 25, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int (10 * Rnd) + 25, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int (10 * Rnd) + 25, 2)
            End If
            ' Handling always falls between 50 and 77. The 26 to 55 tier alone takes 30% of rolls
            ' and gives 68 or 69.
            roll = Int (Rnd * 100) + 1
            If roll <= 10 Then
                .SetHandling(Int (Rnd * 6) + 50, 2)
            ElseIf roll <= 15 Then
                .SetHandling(Int (Rnd * 10) + 56, 2)
            ElseIf roll <= 25 Then
                .SetHandling(Int (Rnd * 2) + 66, 2)
            ElseIf roll <= 55 Then
                .SetHandling(Int (Rnd * 2) + 68, 2)
            ElseIf roll <= 70 Then
                .SetHandling(Int (Rnd * 2) + 70, 2)
            ElseIf roll <= 85 Then
                .SetHandling(Int (Rnd * 3) + 72, 2)
            Else
                .SetHandling(Int (Rnd * 3) + 75, 2)
            End If
            ' This uses the scoring rating already stored on the player. A rating of 80 or more
            ' gives a draw-foul rating of 9 to 15, 65 to 79 gives 7 to 15, and anything lower
            ' gives 2 to 10.
            If .GetScoring(2) >= 80 Then
                .SetDrawFoul(Int (Rnd * 7) + 9, 2)
            ElseIf .GetScoring(2) >= 65 Then
                .SetDrawFoul(Int (Rnd * 9) + 7, 2)
            Else
                .SetDrawFoul(Int (Rnd * 9) + 2, 2)
            End If
            roll = Int (Rnd * 100) + 1
            ' There is a 3% chance of a wide discipline range of 30 to 99. Otherwise discipline
            ' stays in the narrow band of 70 to 84.
            If roll <= 3 Then
                .SetDiscipline(Int (Rnd * 70) + 30, 2)
            Else
                .SetDiscipline(Int (Rnd * 15) + 70, 2)
            End If
            roll = Int (Rnd * 100) + 1
            ' Athletic ratings fall from 90 to 99 for 5% of players, 75 to 90 for 60%, 65 to 80
            ' for 30%, and 40 to 65 for the last 5%. Adjacent tiers overlap at their edges.
            If roll <= 5 Then
                .SetAthletic(Int (Rnd * 10) + 90, 2)
            ElseIf roll <= 65 Then
                .SetAthletic(Int (Rnd * 16) + 75, 2)
            ElseIf roll <= 95 Then
                .SetAthletic(Int (Rnd * 16) + 65, 2)
            Else
                .SetAthletic(Int (Rnd * 26) + 40, 2)
            End If
        End With
    End Sub

End Module
