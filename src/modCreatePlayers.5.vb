' Rolls a random scoring and skill profile onto CurrentPlayer. For each attribute it draws a
' percentile Q from 1 to 100 and maps it through fixed tiers to a value range. The four raw shot
' preferences are then turned into percentages that, with the dunk preference, total 100.
' Rebounding, blocks, steals and passing come from five random weights turned into shares and
' scaled by mPerGameValue, while the other ratings use their own tier tables. Three values set
' elsewhere in the module are used: CurrentPlayer receives every result, PlayerStar picks how
' floor ratings are rerolled, and the existing GetScoring(2) value picks the draw-foul tier.
Partial Module modCreatePlayers
    ''' <summary>
    ''' mPerGameValue multiplies every share in the rebound, block, steal and passing formulas, so
    ''' larger values raise all five ratings together.
    ''' </summary>

    Private Sub RollPlayerProfile()

        ' Q holds each 1-to-100 percentile roll and is reused for every attribute; PrefTotal sums
        ' the four raw non-dunk preferences for the percentage step.
        Dim I, Q, PrefTotal As Short
        ' Z(1) to Z(5) are raw weights for offensive rebound, defensive rebound, block, steal and
        ' passing, and Z(6) is their sum; Z(0) is not used.
        Dim Z(6) As Short

        With CurrentPlayer

            PrefTotal = 0

            'roll for dunk
            Q = Int(Rnd() * 100) + 1
            ' Int(Rnd() * n) + k yields k to k + n - 1, and Q is 1 to 100, so each ElseIf bound is
            ' a cumulative percentage. Players 74 or shorter never dunk; taller ones have a 15%
            ' chance of 0 and a 3% chance of 11 to 15.
            If .Height <= 74 Then
                .PrefDunk = 0
            ElseIf Q <= 15 Then
                .PrefDunk = 0
            ElseIf Q <= 55 Then
                .PrefDunk = Int(Rnd() * 2) + 1
            ElseIf Q <= 81 Then
                .PrefDunk = Int(Rnd() * 3) + 3
            ElseIf Q <= 92 Then
                .PrefDunk = Int(Rnd() * 3) + 6
            ElseIf Q <= 97 Then
                .PrefDunk = Int(Rnd() * 2) + 9
            Else
                .PrefDunk = Int(Rnd() * 5) + 11
            End If

            'roll for drive
            Q = Int(Rnd() * 100) + 1
            If Q <= 5 Then
                .PrefDrive = Int(Rnd() * 5) + 6
            ElseIf Q <= 20 Then
                .PrefDrive = Int(Rnd() * 5) + 10
            ElseIf Q <= 35 Then
                .PrefDrive = Int(Rnd() * 4) + 13
            ElseIf Q <= 45 Then
                .PrefDrive = Int(Rnd() * 3) + 17
            ElseIf Q <= 55 Then
                .PrefDrive = Int(Rnd() * 2) + 20
            ElseIf Q <= 75 Then
                .PrefDrive = Int(Rnd() * 3) + 22
            ElseIf Q <= 90 Then
                .PrefDrive = Int(Rnd() * 3) + 25
            ElseIf Q <= 95 Then
                .PrefDrive = Int(Rnd() * 4) + 29
            Else
                .PrefDrive = Int(Rnd() * 8) + 33
            End If
            ' PrefDunk is left out of PrefTotal because it is taken off 100 before the other
            ' preferences are scaled.
            PrefTotal = PrefTotal + .PrefDrive

            'roll for post
            Q = Int(Rnd() * 100) + 1
            If Q <= 25 Then
                .PrefPost = 0
            ElseIf Q <= 60 Then
                .PrefPost = Int(Rnd() * 2) + 1
            ElseIf Q <= 80 Then
                .PrefPost = Int(Rnd() * 2) + 3
            ElseIf Q <= 90 Then
                .PrefPost = Int(Rnd() * 2) + 5
            ElseIf Q <= 95 Then
                .PrefPost = Int(Rnd() * 4) + 7
            ElseIf Q <= 98 Then
                .PrefPost = Int(Rnd() * 4) + 11
            Else
                .PrefPost = Int(Rnd() * 20) + 16
            End If
            PrefTotal = PrefTotal + .PrefPost

            'roll for jumper
            Q = Int(Rnd() * 100) + 1
            If Q <= 5 Then
                .PrefJumper = Int(Rnd() * 5) + 20
            ElseIf Q <= 10 Then
                .PrefJumper = Int(Rnd() * 5) + 25
            ElseIf Q <= 15 Then
                .PrefJumper = Int(Rnd() * 5) + 30
            ElseIf Q <= 25 Then
                .PrefJumper = Int(Rnd() * 5) + 35
            ElseIf Q <= 40 Then
                .PrefJumper = Int(Rnd() * 6) + 40
            ElseIf Q <= 55 Then
                .PrefJumper = Int(Rnd() * 5) + 46
            ElseIf Q <= 65 Then
                .PrefJumper = Int(Rnd() * 4) + 51
            ElseIf Q <= 75 Then
                .PrefJumper = Int(Rnd() * 5) + 55
            ElseIf Q <= 85 Then
                .PrefJumper = Int(Rnd() * 4) + 60
            ElseIf Q <= 90 Then
                .PrefJumper = Int(Rnd() * 5) + 64
            ElseIf Q <= 95 Then
                .PrefJumper = Int(Rnd() * 3) + 69
            Else
                .PrefJumper = Int(Rnd() * 4) + 72
            End If
            PrefTotal = PrefTotal + .PrefJumper

            'roll for perimeter shoot
            Q = Int(Rnd() * 100) + 1
            If Q <= 5 Then
                .PrefPerim = Int(Rnd() * 5) + 1
            ElseIf Q <= 15 Then
                .PrefPerim = Int(Rnd() * 4) + 6
            ElseIf Q <= 25 Then
                .PrefPerim = Int(Rnd() * 6) + 10
            ElseIf Q <= 35 Then
                .PrefPerim = Int(Rnd() * 5) + 16
            ElseIf Q <= 45 Then
                .PrefPerim = Int(Rnd() * 4) + 21
            ElseIf Q <= 55 Then
                .PrefPerim = Int(Rnd() * 4) + 24
            ElseIf Q <= 65 Then
                .PrefPerim = Int(Rnd() * 3) + 28
            ElseIf Q <= 80 Then
                .PrefPerim = Int(Rnd() * 5) + 31
            ElseIf Q <= 90 Then
                .PrefPerim = Int(Rnd() * 5) + 36
            Else
                .PrefPerim = Int(Rnd() * 10) + 41
            End If
            PrefTotal = PrefTotal + .PrefPerim

            'finalize percentages
            .PrefDrive = Int((.PrefDrive / PrefTotal) * (100 - .PrefDunk))
            .PrefPost = Int((.PrefPost / PrefTotal) * (100 - .PrefDunk))
            .PrefPerim = Int((.PrefPerim / PrefTotal) * (100 - .PrefDunk))
            ' Jumper takes the remainder, so it absorbs every truncation loss and the five
            ' preferences always sum to 100. Example: dunk 4, drive 20, post 2, jumper 50,
            ' perimeter 28 give PrefTotal 100, then drive Int(19.2) = 19, post Int(1.92) = 1,
            ' perimeter Int(26.88) = 26, and jumper 100 - 4 - 19 - 1 - 26 = 50.
            .PrefJumper = 100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim

            'roll for FGD
            If .PrefDunk > 0 Then
                Q = Int(Rnd() * 100) + 1
                If Q <= 35 Then
                    .SetFGD(Int(Rnd() * 10) + 80, 2)
                Else
                    .SetFGD(Int(Rnd() * 9) + 90, 2)
                End If
            Else
                .SetFGD(70, 2)
            End If

            'roll for FGI
            Q = Int(Rnd() * 100) + 1
            ' Unlike FGD and FG3, inside shooting ignores the preference results; its bands run
            ' from 45 to 66.
            If Q <= 25 Then
                .SetFGI(Int(Rnd() * 5) + 45, 2)
            ElseIf Q <= 52 Then
                .SetFGI(Int(Rnd() * 5) + 50, 2)
            ElseIf Q <= 80 Then
                .SetFGI(Int(Rnd() * 5) + 55, 2)
            ElseIf Q <= 95 Then
                .SetFGI(Int(Rnd() * 5) + 60, 2)
            Else
                .SetFGI(Int(Rnd() * 2) + 65, 2)
            End If

            'roll for FGJ
            Q = Int(Rnd() * 100) + 1
            If Q <= 2 Then
                .SetFGJ(Int(Rnd() * 5) + 30, 2)
            ElseIf Q <= 38 Then
                .SetFGJ(Int(Rnd() * 5) + 35, 2)
            ElseIf Q <= 92 Then
                .SetFGJ(Int(Rnd() * 5) + 40, 2)
            Else
                .SetFGJ(Int(Rnd() * 6) + 42, 2)
            End If

            'roll for FG3
            If .PrefPerim > 0 Then
                Q = Int(Rnd() * 100) + 1
                If Q <= 2 Then
                    .SetFG3(Int(Rnd() * 5) + 20, 2)
                ElseIf Q <= 8 Then
                    .SetFG3(Int(Rnd() * 5) + 25, 2)
                ElseIf Q <= 42 Then
                    .SetFG3(Int(Rnd() * 5) + 30, 2)
                ElseIf Q <= 92 Then
                    .SetFG3(Int(Rnd() * 5) + 35, 2)
                Else
                    .SetFG3(Int(Rnd() * 5) + 38, 2)
                End If
            Else
                .SetFG3(Int(Rnd() * 3) + 1, 2)
            End If

            'roll for free throw
            Q = Int(Rnd() * 100) + 1
            ' Free throws span 60 to 94, with 57% of players between 75 and 84.
            If Q <= 3 Then
                .SetFT(Int(Rnd() * 5) + 60, 2)
            ElseIf Q <= 6 Then
                .SetFT(Int(Rnd() * 5) + 65, 2)
            ElseIf Q <= 26 Then
                .SetFT(Int(Rnd() * 5) + 70, 2)
            ElseIf Q <= 50 Then
                .SetFT(Int(Rnd() * 5) + 75, 2)
            ElseIf Q <= 83 Then
                .SetFT(Int(Rnd() * 5) + 80, 2)
            ElseIf Q <= 98 Then
                .SetFT(Int(Rnd() * 5) + 85, 2)
            Else
                .SetFT(Int(Rnd() * 5) + 90, 2)
            End If

            'roll for reb/pass/block/steal percentages
            For I = 1 To 6 : Z(I) = 0 : Next I
            ' The ranges differ per stat, so defensive rebound (23 to 55) and passing (15 to 60)
            ' usually take the largest shares and block (1 to 15) the smallest.
            Z(1) = Int(Rnd() * 28) + 3
            Z(2) = Int(Rnd() * 33) + 23
            Z(3) = Int(Rnd() * 15) + 1
            Z(4) = Int(Rnd() * 19) + 4
            Z(5) = Int(Rnd() * 46) + 15
            For I = 1 To 5 : Z(6) = Z(6) + Z(I) : Next I
            ' Each weight becomes its truncated percentage of the total, so the five shares sum to
            ' at most 100. The total is at least 46 (3 + 23 + 1 + 4 + 15), never zero. Example:
            ' weights 10, 40, 5, 10, 35 total 100 and keep those values as shares.
            For I = 1 To 5 : Z(I) = Int(Z(I) / Z(6) * 100) : Next I
            ' Each rating is 30 plus up to 70, scaled by share times mPerGameValue over a per-stat
            ' divisor. OReb reaches 100 when Z(1) times mPerGameValue divided by 100 equals 4.5.
            .SetOReb(Int(Z(1) / 100 * mPerGameValue / 4.5 * 70 + 30), 2)
            ' With the defensive rebound share of 40 from that example and an mPerGameValue of 11,
            ' the rating is Int(0.4 * 11 / 11 * 70 + 30) = 58.
            .SetDReb(Int(Z(2) / 100 * mPerGameValue / 11 * 70 + 30), 2)
            .SetBlock(Int(Z(3) / 100 * mPerGameValue / 3.5 * 70 + 30), 2)
            .SetSteal(Int(Z(4) / 100 * mPerGameValue / 2.5 * 70 + 30), 2)
            .SetPassing(Int(Z(5) / 100 * mPerGameValue / 11 * 70 + 30), 2)

            'adjusts star players boxscore stat averages downwards
            If PlayerStar = "sub0star" Then
                ' A rating of exactly 30 means the scaled term came out below one point. Only
                ' those floor ratings are rerolled: 10 to 19 here, 15 to 29 for 0star, and 25 to
                ' 34 for 1star, so a 1star player can end above 30. Any other PlayerStar keeps the
                ' 30.
                If .GetOReb(2) = 30 Then .SetOReb(Int(10 * Rnd()) + 10, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int(10 * Rnd()) + 10, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int(10 * Rnd()) + 10, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int(10 * Rnd()) + 10, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int(10 * Rnd()) + 10, 2)
            ElseIf PlayerStar = "0star" Then
                If .GetOReb(2) = 30 Then .SetOReb(Int(15 * Rnd()) + 15, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int(15 * Rnd()) + 15, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int(15 * Rnd()) + 15, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int(15 * Rnd()) + 15, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int(15 * Rnd()) + 15, 2)
            ElseIf PlayerStar = "1star" Then
                If .GetOReb(2) = 30 Then .SetOReb(Int(10 * Rnd()) + 25, 2)
                If .GetDReb(2) = 30 Then .SetDReb(Int(10 * Rnd()) + 25, 2)
                If .GetBlock(2) = 30 Then .SetBlock(Int(10 * Rnd()) + 25, 2)
                If .GetSteal(2) = 30 Then .SetSteal(Int(10 * Rnd()) + 25, 2)
                If .GetPassing(2) = 30 Then .SetPassing(Int(10 * Rnd()) + 25, 2)
            End If

            'roll for handling
            Q = Int(Rnd() * 100) + 1
            ' Handling ignores every earlier roll; its bands run from 44 to 76.
            If Q <= 5 Then
                .SetHandling(Int(Rnd() * 3) + 44, 2)
            ElseIf Q <= 15 Then
                .SetHandling(Int(Rnd() * 3) + 47, 2)
            ElseIf Q <= 30 Then
                .SetHandling(Int(Rnd() * 3) + 50, 2)
            ElseIf Q <= 40 Then
                .SetHandling(Int(Rnd() * 4) + 53, 2)
            ElseIf Q <= 50 Then
                .SetHandling(Int(Rnd() * 2) + 57, 2)
            ElseIf Q <= 65 Then
                .SetHandling(Int(Rnd() * 3) + 59, 2)
            ElseIf Q <= 75 Then
                .SetHandling(Int(Rnd() * 4) + 62, 2)
            ElseIf Q <= 85 Then
                .SetHandling(Int(Rnd() * 3) + 66, 2)
            ElseIf Q <= 95 Then
                .SetHandling(Int(Rnd() * 4) + 69, 2)
            Else
                .SetHandling(Int(Rnd() * 4) + 73, 2)
            End If

            'roll for draw foul
            If .GetScoring(2) >= 80 Then
                .SetDrawFoul(Int(Rnd() * 7) + 9, 2)
            ElseIf .GetScoring(2) >= 65 Then
                .SetDrawFoul(Int(Rnd() * 9) + 7, 2)
            Else
                .SetDrawFoul(Int(Rnd() * 9) + 3, 2)
            End If

            'roll for discipline
            Q = Int(Rnd() * 100) + 1
            ' Three percent of players get a wide 30 to 99 discipline; the rest fall in the narrow
            ' 70 to 84 band.
            If Q <= 3 Then
                .SetDiscipline(Int(Rnd() * 70) + 30, 2)
            Else
                .SetDiscipline(Int(Rnd() * 15) + 70, 2)
            End If

            'roll for athletic
            Q = Int(Rnd() * 100) + 1
            ' The tiers give 8% of players 90 to 99, 62% 75 to 90, 25% 65 to 80 and 5% 40 to 65,
            ' so adjacent bands overlap at their edges.
            If Q <= 8 Then
                .SetAthletic(Int(Rnd() * 10) + 90, 2)
            ElseIf Q <= 70 Then
                .SetAthletic(Int(Rnd() * 16) + 75, 2)
            ElseIf Q <= 95 Then
                .SetAthletic(Int(Rnd() * 16) + 65, 2)
            Else
                .SetAthletic(Int(Rnd() * 26) + 40, 2)
            End If

        End With

    End Sub

End Module
