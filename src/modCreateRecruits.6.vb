' Randomly rolls a recruit's shot-selection preferences and skill ratings, writing each through
' the recruit's setters. Most sections draw a percentile roll from 1 to 100, choose a band by
' where it falls, then draw a value inside that band, so each band's width is its percent chance.
' The four non-dunk preferences are rescaled to share whatever the dunk preference leaves, so all
' five sum to 100. Rebounding, blocking, steals and passing come from random weights turned into
' percentage shares and scaled by the module-level positionStatScale, then adjusted by the
' module-level RecruitStars. Draw-foul reads the recruit's scoring rating, so positionStatScale,
' RecruitStars and that rating must be set before this runs.
Option Strict Off
Option Explicit On
Partial Module modCreateRecruits

    
    Private Sub SetRecruitRatings(ByVal recruit As clsRecruit)

        Dim e As Short
        Dim i As Short
        Dim j As Short
        ' Only indexes 1 to 6 are used: o(1) to o(5) hold raw weights for offensive rebounding,
        ' defensive rebounding, blocking, steals and passing, and o(6) holds their sum.
        Dim o(6) As Short
        Dim rec As clsRecruit
        rec = recruit

        '*** DUNK PLAYERS
        j = 0
        ' Percentile roll from 1 to 100. A height of 74 or less forces a dunk preference of 0
        ' whatever the roll.
        i = Int(Rnd() * 100) + 1
        If rec.Height <= 74 Then
            rec.PrefDunk = 0
        ElseIf i <= 10 Then
            rec.PrefDunk = 0
        ElseIf i <= 35 Then
            rec.PrefDunk = Int(Rnd() * 2) + 1
        ElseIf i <= 70 Then
            rec.PrefDunk = Int(Rnd() * 3) + 3
        ElseIf i <= 90 Then
            rec.PrefDunk = Int(Rnd() * 3) + 6
        ElseIf i <= 95 Then
            rec.PrefDunk = Int(Rnd() * 2) + 9
        Else
            ' The top 5% of rolls give 11 to 20, the widest dunk range.
            rec.PrefDunk = Int(Rnd() * 10) + 11
        End If

        '*** DRIVE PLAYERS
        i = Int(Rnd() * 100) + 1
        If i <= 10 Then
            rec.PrefDrive = Int(Rnd() * 5) + 6
        ElseIf i <= 25 Then
            rec.PrefDrive = Int(Rnd() * 5) + 8
        ElseIf i <= 40 Then
            rec.PrefDrive = Int(Rnd() * 4) + 11
        ElseIf i <= 55 Then
            rec.PrefDrive = Int(Rnd() * 3) + 15
        ElseIf i <= 60 Then
            rec.PrefDrive = Int(Rnd() * 2) + 18
        ElseIf i <= 75 Then
            rec.PrefDrive = Int(Rnd() * 3) + 20
        ElseIf i <= 85 Then
            rec.PrefDrive = Int(Rnd() * 4) + 23
        ElseIf i <= 95 Then
            rec.PrefDrive = Int(Rnd() * 4) + 27
        Else
            rec.PrefDrive = Int(Rnd() * 6) + 31
        End If
        ' j sums the raw drive, post, jumper and perimeter weights; the dunk value is left out
        ' because it keeps its own size in the rescaling below.
        j = j + rec.PrefDrive

        '*** POST PLAYERS
        i = Int(Rnd() * 100) + 1
        If i <= 5 Then
            rec.PrefPost = Int(Rnd() * 3) + 1
        ElseIf i <= 35 Then
            rec.PrefPost = Int(Rnd() * 5) + 1
        ElseIf i <= 55 Then
            rec.PrefPost = Int(Rnd() * 7) + 3
        ElseIf i <= 70 Then
            rec.PrefPost = Int(Rnd() * 4) + 8
        ElseIf i <= 80 Then
            rec.PrefPost = Int(Rnd() * 6) + 12
        ElseIf i <= 85 Then
            rec.PrefPost = Int(Rnd() * 5) + 18
        ElseIf i <= 90 Then
            rec.PrefPost = Int(Rnd() * 5) + 23
        ElseIf i <= 95 Then
            rec.PrefPost = Int(Rnd() * 10) + 28
        Else
            rec.PrefPost = Int(Rnd() * 10) + 38
        End If
        j = j + rec.PrefPost

        '*** JUMPER SELECTIONS
        i = Int(Rnd() * 100) + 1
        If i <= 5 Then
            rec.PrefJumper = Int(Rnd() * 8) + 22
        ElseIf i <= 10 Then
            rec.PrefJumper = Int(Rnd() * 5) + 30
        ElseIf i <= 20 Then
            rec.PrefJumper = Int(Rnd() * 5) + 35
        ElseIf i <= 40 Then
            rec.PrefJumper = Int(Rnd() * 6) + 40
        ElseIf i <= 55 Then
            rec.PrefJumper = Int(Rnd() * 5) + 46
        ElseIf i <= 70 Then
            rec.PrefJumper = Int(Rnd() * 4) + 51
        ElseIf i <= 80 Then
            rec.PrefJumper = Int(Rnd() * 5) + 55
        ElseIf i <= 90 Then
            rec.PrefJumper = Int(Rnd() * 4) + 60
        ElseIf i <= 95 Then
            rec.PrefJumper = Int(Rnd() * 5) + 64
        Else
            rec.PrefJumper = Int(Rnd() * 4) + 69
        End If
        j = j + rec.PrefJumper

        '*** PERIMETER PLAYERS
        i = Int(Rnd() * 100) + 1
        If i <= 15 Then
            rec.PrefPerim = Int(Rnd() * 6) + 0
        ElseIf i <= 25 Then
            rec.PrefPerim = Int(Rnd() * 4) + 6
        ElseIf i <= 40 Then
            rec.PrefPerim = Int(Rnd() * 6) + 10
        ElseIf i <= 50 Then
            rec.PrefPerim = Int(Rnd() * 5) + 16
        ElseIf i <= 60 Then
            rec.PrefPerim = Int(Rnd() * 4) + 21
        ElseIf i <= 70 Then
            rec.PrefPerim = Int(Rnd() * 8) + 24
        ElseIf i <= 85 Then
            rec.PrefPerim = Int(Rnd() * 4) + 32
        ElseIf i <= 90 Then
            rec.PrefPerim = Int(Rnd() * 5) + 36
        ElseIf i <= 98 Then
            rec.PrefPerim = Int(Rnd() * 10) + 36
        Else
            rec.PrefPerim = Int(Rnd() * 16) + 46
        End If
        j = j + rec.PrefPerim

        ' Each weight becomes its share of j times what the dunk value leaves, truncated. Example:
        ' dunk 4, drive 10, post 5, jumper 45, perimeter 20 give j = 80 and 96 to share: drive 12,
        ' post 6, perimeter 24, jumper 100 - 4 - 12 - 6 - 24 = 54. Jumper takes the truncation
        ' remainder so the total is exactly 100. The smallest possible weights still give j = 29,
        ' so j is never zero.
        rec.PrefDrive = Int(rec.PrefDrive / j * (100 - rec.PrefDunk))
        rec.PrefPost = Int(rec.PrefPost / j * (100 - rec.PrefDunk))
        rec.PrefPerim = Int(rec.PrefPerim / j * (100 - rec.PrefDunk))
        rec.PrefJumper = 100 - rec.PrefDunk - rec.PrefDrive - rec.PrefPost - rec.PrefPerim

        '*** FGD
        If rec.PrefDunk > 0 Then
            i = Int(Rnd() * 100) + 1
            If i <= 35 Then
                rec.SetFGD(Int(Rnd() * 10) + 80, 2)
            Else
                rec.SetFGD(Int(Rnd() * 9) + 90, 2)
            End If
        Else
            rec.SetFGD(70, 2)
        End If

        '*** FGI
        i = Int(Rnd() * 100) + 1
        If i <= 3 Then
            rec.SetFGI(Int(Rnd() * 5) + 40, 2)
        ElseIf i <= 20 Then
            rec.SetFGI(Int(Rnd() * 5) + 45, 2)
        ElseIf i <= 55 Then
            rec.SetFGI(Int(Rnd() * 5) + 50, 2)
        ElseIf i <= 81 Then
            rec.SetFGI(Int(Rnd() * 5) + 55, 2)
        Else
            rec.SetFGI(Int(Rnd() * 6) + 60, 2)
        End If

        '*** FGJ
        i = Int(Rnd() * 100) + 1
        If i <= 10 Then
            rec.SetFGJ(Int(Rnd() * 5) + 30, 2)
        ElseIf i <= 50 Then
            rec.SetFGJ(Int(Rnd() * 5) + 35, 2)
        ElseIf i <= 90 Then
            rec.SetFGJ(Int(Rnd() * 5) + 40, 2)
        Else
            ' The top 10% band, 42 to 47, overlaps the 40 to 44 band below it.
            rec.SetFGJ(Int(Rnd() * 6) + 42, 2)
        End If

        '*** FG3
        If rec.PrefPerim > 0 Then
            i = Int(Rnd() * 100) + 1
            If i <= 2 Then
                rec.SetFG3(Int(Rnd() * 5) + 10, 2)
            ElseIf i <= 4 Then
                rec.SetFG3(Int(Rnd() * 5) + 15, 2)
            ElseIf i <= 10 Then
                rec.SetFG3(Int(Rnd() * 5) + 20, 2)
            ElseIf i <= 25 Then
                rec.SetFG3(Int(Rnd() * 5) + 25, 2)
            ElseIf i <= 55 Then
                rec.SetFG3(Int(Rnd() * 5) + 30, 2)
            ElseIf i <= 95 Then
                rec.SetFG3(Int(Rnd() * 5) + 35, 2)
            Else
                rec.SetFG3(Int(Rnd() * 5) + 38, 2)
            End If
        Else
            ' Reached when the rescaled perimeter share truncated to 0, giving an FG3 of 1 to 3.
            rec.SetFG3(Int(Rnd() * 3) + 1, 2)
        End If

        '*** FT
        i = Int(Rnd() * 100) + 1
        If i <= 2 Then
            rec.SetFT(Int(Rnd() * 5) + 55, 2)
        ElseIf i <= 7 Then
            rec.SetFT(Int(Rnd() * 5) + 60, 2)
        ElseIf i <= 17 Then
            rec.SetFT(Int(Rnd() * 5) + 65, 2)
        ElseIf i <= 36 Then
            rec.SetFT(Int(Rnd() * 5) + 70, 2)
        ElseIf i <= 69 Then
            rec.SetFT(Int(Rnd() * 5) + 75, 2)
        ElseIf i <= 94 Then
            rec.SetFT(Int(Rnd() * 5) + 80, 2)
        Else
            rec.SetFT(Int(Rnd() * 5) + 85, 2)
        End If

        '*** OREB, DREB, PASS, BLOCK, STEAL
        '*** OREB
        For e = 1 To 6
            ' o(6) must start at 0 because it accumulates the sum.
            o(e) = 0
        Next e
        ' The raw weight ranges are 5-26, 29-56, 1-15, 3-15 and 9-44. Their sum is at least 47, so
        ' the division below never divides by zero.
        o(1) = Int(Rnd() * 22) + 5
        o(2) = Int(Rnd() * 28) + 29
        o(3) = Int(Rnd() * 15) + 1
        o(4) = Int(Rnd() * 13) + 3
        o(5) = Int(Rnd() * 36) + 9
        For e = 1 To 5
            o(6) = o(6) + o(e)
        Next e
        For e = 1 To 5
            ' Converts each weight to a truncated percentage share, so the shares can add up to
            ' less than 100. Example: weights 10, 40, 5, 5 and 20 sum to 80, giving 12, 50, 6, 6
            ' and 25.
            o(e) = Int(o(e) / o(6) * 100)
        Next e
        ' Each rating is its rounded share, times positionStatScale over a per-skill divisor, mapped
        ' onto 30 plus up to 70. Example: a share of 20 with positionStatScale 10 gives Int(0.2 * 10 /
        ' 4.5 * 70 + 30) = 61. A share of 0, or a positionStatScale of 0, leaves the floor of 30.
        ' positionStatScale must already be set before this method runs.
        recruit.SetOReb(Int(o(1) / 100 * positionStatScale / 4.5 * 70 + 30), 2)
        recruit.SetDReb(Int(o(2) / 100 * positionStatScale / 11 * 70 + 30), 2)
        recruit.SetBlock(Int(o(3) / 100 * positionStatScale / 3.5 * 70 + 30), 2)
        recruit.SetSteal(Int(o(4) / 100 * positionStatScale / 2.5 * 70 + 30), 2)
        recruit.SetPassing(Int(o(5) / 100 * positionStatScale / 11 * 70 + 30), 2)

        '*** ADJUST POSITIONAL ABILITIES FOR WEAK STARS
        If RecruitStars = "0star" Then
            ' For "0star", any of the five ratings sitting exactly at the floor of 30 is redrawn
            ' from 15 to 29, below that floor. For "1star" the redraw is 25 to 34. Any other
            ' RecruitStars value leaves the ratings as computed.
            If recruit.GetOReb(2) = 30 Then recruit.SetOReb(Int(15 * Rnd()) + 15, 2)
            If recruit.GetDReb(2) = 30 Then recruit.SetDReb(Int(15 * Rnd()) + 15, 2)
            If recruit.GetBlock(2) = 30 Then recruit.SetBlock(Int(15 * Rnd()) + 15, 2)
            If recruit.GetSteal(2) = 30 Then recruit.SetSteal(Int(15 * Rnd()) + 15, 2)
            If recruit.GetPassing(2) = 30 Then recruit.SetPassing(Int(15 * Rnd()) + 15, 2)
        ElseIf RecruitStars = "1star" Then
            If recruit.GetOReb(2) = 30 Then recruit.SetOReb(Int(10 * Rnd()) + 25, 2)
            If recruit.GetDReb(2) = 30 Then recruit.SetDReb(Int(10 * Rnd()) + 25, 2)
            If recruit.GetBlock(2) = 30 Then recruit.SetBlock(Int(10 * Rnd()) + 25, 2)
            If recruit.GetSteal(2) = 30 Then recruit.SetSteal(Int(10 * Rnd()) + 25, 2)
            If recruit.GetPassing(2) = 30 Then recruit.SetPassing(Int(10 * Rnd()) + 25, 2)
        End If

        '*** HANDLING
        i = Int(Rnd() * 100) + 1
        ' Handling spans 40 to 69; the middle bands from 49 to 58 cover 35% of rolls.
        If i <= 10 Then
            recruit.SetHandling(Int(Rnd() * 3) + 40, 2)
        ElseIf i <= 20 Then
            recruit.SetHandling(Int(Rnd() * 3) + 43, 2)
        ElseIf i <= 35 Then
            recruit.SetHandling(Int(Rnd() * 3) + 46, 2)
        ElseIf i <= 55 Then
            recruit.SetHandling(Int(Rnd() * 2) + 49, 2)
        ElseIf i <= 70 Then
            recruit.SetHandling(Int(Rnd() * 4) + 51, 2)
        ElseIf i <= 85 Then
            recruit.SetHandling(Int(Rnd() * 4) + 55, 2)
        ElseIf i <= 90 Then
            recruit.SetHandling(Int(Rnd() * 4) + 59, 2)
        ElseIf i <= 95 Then
            recruit.SetHandling(Int(Rnd() * 4) + 63, 2)
        Else
            recruit.SetHandling(Int(Rnd() * 3) + 67, 2)
        End If

        '*** DRAW FOUL RATING
        If recruit.GetScoring(2) >= 80 Then
            ' Scoring of 80 or more gives 9 to 15, scoring from 65 to 79 gives 6 to 16, and lower
            ' scoring gives 4 to 11, so the middle band can exceed the top one.
            recruit.SetDrawFoul(Int(Rnd() * 7) + 9, 2)
        ElseIf recruit.GetScoring(2) >= 65 Then
            recruit.SetDrawFoul(Int(Rnd() * 11) + 6, 2)
        Else
            recruit.SetDrawFoul(Int(Rnd() * 8) + 4, 2)
        End If

        '*** DISCIPLINE
        i = Int(Rnd() * 100) + 1
        ' 3% of recruits get a discipline anywhere from 30 to 99; the rest fall in 60 to 79.
        If i <= 3 Then
            recruit.SetDiscipline(Int(Rnd() * 70) + 30, 2)
        Else
            recruit.SetDiscipline(Int(Rnd() * 20) + 60, 2)
        End If

        '*** ATHLETIC
        i = Int(Rnd() * 100) + 1
        ' 8% get 90 to 99, 62% get 75 to 90, 25% get 65 to 80, and the last 5% get 40 to 65;
        ' neighbouring bands share their end values.
        If i <= 8 Then
            recruit.SetAthletic(Int(Rnd() * 10) + 90, 2)
        ElseIf i <= 70 Then
            recruit.SetAthletic(Int(Rnd() * 16) + 75, 2)
        ElseIf i <= 95 Then
            recruit.SetAthletic(Int(Rnd() * 16) + 65, 2)
        Else
            recruit.SetAthletic(Int(Rnd() * 26) + 40, 2)
        End If

        ' Only the local variable is cleared; the changes made through it stay on the object
        ' passed in.
        rec = Nothing

    End Sub
    
End Module
