' Builds a recruit's random ratings from tiered percentage rolls. Shot preferences are rolled
' first as raw weights and rescaled so the five of them total 100. Shooting percentages then
' depend partly on those preferences. The five rebound, block, steal and passing ratings come from
' random shares scaled by positionStatScale, and values left at the floor are rerolled by
' RecruitStars. Handling, draw foul, discipline and athleticism are rolled last, each on its own.
' Every value comes from one Rnd sequence, so for a given seed, adding, removing or reordering
' draws changes every later result.
Partial Module modCreateRecruits

    ''' <summary>
    ''' This depends on the module fields positionStatScale and RecruitStars, which must be set
    ''' before the call. If positionStatScale is 0, all five rebound, block, steal and passing
    ''' ratings sit at 30 before the star-rating reroll.
    ''' </summary>
    Private Sub GenerateRecruitStats(ByVal recruit As clsRecruit)

        Dim idx As Short
        Dim roll As Short
        Dim prefTotal As Short
        ' Indexes 1-5 hold the raw weights for offensive rebound, defensive rebound, block, steal
        ' and passing, and index 6 holds their sum; index 0 is unused.
        Dim shares(6) As Short
        Dim rec As clsRecruit

        rec = recruit

        ' prefTotal collects only the raw drive, post, jumper and perimeter weights. The dunk
        ' value is left out because it is kept as an absolute share of 100 in the rescale below.
        prefTotal = 0
        ' Int(Rnd() * 100) + 1 is an integer from 1 to 100, so each Case Is <= n boundary reads as
        ' a cumulative percentage. This roll is drawn even when the height check then ignores it.
        roll = Int(Rnd() * 100) + 1
        ' Recruits 74 or shorter never get a dunk preference.
        If rec.Height <= 74 Then
            rec.PrefDunk = 0
        Else
            ' Dunk tiers: 5% none, 5% 1-4, 40% 5-10, 25% 11-20, 15% 21-25, and 5% each for 26-29
            ' and 30-32.
            Select Case roll
                Case Is <= 5
                    rec.PrefDunk = 0
                Case Is <= 10
                    rec.PrefDunk = Int(Rnd() * 4) + 1 '1-4 dunks
                Case Is <= 50
                    rec.PrefDunk = Int(Rnd() * 6) + 5 '5-10 dunks
                Case Is <= 75
                    rec.PrefDunk = Int(Rnd() * 10) + 11 '11-20 dunks
                Case Is <= 90
                    rec.PrefDunk = Int(Rnd() * 5) + 21 '21-25 dunks
                Case Is <= 95
                    rec.PrefDunk = Int(Rnd() * 4) + 26 '26-29 dunks
                Case Else
                    rec.PrefDunk = Int(Rnd() * 3) + 30 '30-32 dunks
            End Select
        End If
        roll = Int(Rnd() * 100) + 1
        ' Drive tiers: 30%, 40%, 15%, 12%, 3%.
        Select Case roll
            Case Is <= 30
                rec.PrefDrive = Int(Rnd() * 2) + 2 '2-3 pref drives
            Case Is <= 70
                rec.PrefDrive = Int(Rnd() * 2) + 4 '4-5 pref drives
            Case Is <= 85
                rec.PrefDrive = Int(Rnd() * 2) + 6 '6-7 pref drives
            Case Is <= 97
                rec.PrefDrive = Int(Rnd() * 3) + 8 '8-10 pref drives
            Case Else
                rec.PrefDrive = Int(Rnd() * 8) + 11 '11-18 pref drives
        End Select
        prefTotal = prefTotal + rec.PrefDrive
        roll = Int(Rnd() * 100) + 1
        ' Post tiers: 5%, 15%, then 10% each through the 56-59 band except 5% for that band, 5%
        ' for 60-70 and 10% for 71-86.
        Select Case roll
            Case Is <= 5
                rec.PrefPost = Int(Rnd() * 6) + 14 '14-19 pref posts
            Case Is <= 20
                rec.PrefPost = Int(Rnd() * 10) + 20 '20-29 pref posts
            Case Is <= 30
                rec.PrefPost = Int(Rnd() * 3) + 30 '30-32 pref posts
            Case Is <= 40
                rec.PrefPost = Int(Rnd() * 4) + 33 '33-36 pref posts
            Case Is <= 50
                rec.PrefPost = Int(Rnd() * 4) + 37 '37-40 pref posts
            Case Is <= 60
                rec.PrefPost = Int(Rnd() * 4) + 41 '41-44 pref posts
            Case Is <= 70
                rec.PrefPost = Int(Rnd() * 5) + 45 '45-49 pref posts
            Case Is <= 80
                rec.PrefPost = Int(Rnd() * 6) + 50 '50-55 pref posts
            Case Is <= 85
                rec.PrefPost = Int(Rnd() * 4) + 56 '56-59 pref posts
            Case Is <= 90
                rec.PrefPost = Int(Rnd() * 11) + 60 '60-70 pref posts
            Case Else
                rec.PrefPost = Int(Rnd() * 16) + 71 '71-86 pref posts
        End Select
        ' For dunk values of 20 or more, post is cut so that post plus dunk is at most 60. For
        ' example, dunk 25 with post 50 becomes post 35. Since dunk tops out at 32, a capped post
        ' is still at least 28.
        If rec.PrefDunk >= 20 Then
            If rec.PrefPost + rec.PrefDunk > 60 Then
                rec.PrefPost = 60 - rec.PrefDunk
            End If
        End If
        prefTotal = prefTotal + rec.PrefPost
        roll = Int(Rnd() * 100) + 1
        ' Jumper tiers: 5%, 10%, 10%, 15%, 10%, 10%, 15%, 10%, 10%, 5%.
        Select Case roll
            Case Is <= 5
                rec.PrefJumper = Int(Rnd() * 5) + 5 '5-9 pref jumpers
            Case Is <= 15
                rec.PrefJumper = Int(Rnd() * 10) + 10 '10-19 pref jumpers
            Case Is <= 25
                rec.PrefJumper = Int(Rnd() * 6) + 20 '20-25 pref jumpers
            Case Is <= 40
                rec.PrefJumper = Int(Rnd() * 10) + 26 '26-35 pref jumpers
            Case Is <= 50
                rec.PrefJumper = Int(Rnd() * 5) + 36 '36-40 pref jumpers
            Case Is <= 60
                rec.PrefJumper = Int(Rnd() * 4) + 41 '41-44 pref jumpers
            Case Is <= 75
                rec.PrefJumper = Int(Rnd() * 5) + 45 '45-49 pref jumpers
            Case Is <= 85
                rec.PrefJumper = Int(Rnd() * 6) + 50 '50-55 pref jumpers
            Case Is <= 95
                rec.PrefJumper = Int(Rnd() * 10) + 56 '56-65 pref jumpers
            Case Else
                rec.PrefJumper = Int(Rnd() * 5) + 66 '66-70 pref jumpers
        End Select
        prefTotal = prefTotal + rec.PrefJumper
        roll = Int(Rnd() * 100) + 1
        ' 80% of recruits get no perimeter weight at all; the rest split 10%, 7%, 2%, 1%.
        Select Case roll
            Case Is <= 80
                rec.PrefPerim = 0
            Case Is <= 90
                rec.PrefPerim = Int(Rnd() * 3) + 1 '1-3 pref perims
            Case Is <= 97
                rec.PrefPerim = Int(Rnd() * 7) + 4 '4-10 pref perims
            Case Is <= 99
                rec.PrefPerim = Int(Rnd() * 10) + 11 '11-20 pref perims
            Case Else
                rec.PrefPerim = Int(Rnd() * 15) + 21 '21-35 pref perims
        End Select
        prefTotal = prefTotal + rec.PrefPerim
        ' The four weights are rescaled to share the 100 - PrefDunk points left after dunks.
        ' Drive, post and perimeter are truncated, and jumper takes the remainder, so the five
        ' preferences sum to exactly 100. Example: dunk 10, drive 4, post 40, jumper 45 and perim
        ' 0 give prefTotal 89; drive becomes Int(4.04) = 4, post Int(40.45) = 40, perim 0, and
        ' jumper 100 - 10 - 4 - 40 - 0 = 46. prefTotal is at least 2 + 14 + 5 = 21, so the
        ' division never sees zero.
        rec.PrefDrive = Int((rec.PrefDrive / prefTotal) * (100 - rec.PrefDunk))
        rec.PrefPost = Int((rec.PrefPost / prefTotal) * (100 - rec.PrefDunk))
        rec.PrefPerim = Int((rec.PrefPerim / prefTotal) * (100 - rec.PrefDunk))
        rec.PrefJumper = 100 - rec.PrefDunk - rec.PrefDrive - rec.PrefPost - rec.PrefPerim

        ' Recruits with any dunk share get 80-89 (35%) or 90-98 (65%); those without get a flat
        ' 70.
        If rec.PrefDunk > 0 Then
            roll = Int(Rnd() * 100) + 1
            If roll <= 35 Then
                rec.SetFGD(Int(Rnd() * 10) + 80, 2) '80-89% FG dunk
            Else
                rec.SetFGD(Int(Rnd() * 9) + 90, 2) '90-98% FG dunk
            End If
        Else
            rec.SetFGD(70, 2)
        End If
        ' Inside tiers by roll: 1%, 5%, 28%, 38%, 22%, 6%.
        roll = Int(Rnd() * 100) + 1
        Select Case roll
            Case Is <= 1
                rec.SetFGI(Int(Rnd() * 5) + 40, 2) '40-44% FG inside 2
            Case Is <= 6
                rec.SetFGI(Int(Rnd() * 5) + 45, 2) '45-49% FG inside 2
            Case Is <= 34
                rec.SetFGI(Int(Rnd() * 5) + 50, 2) '50-54% FG inside 2
            Case Is <= 72
                rec.SetFGI(Int(Rnd() * 5) + 55, 2) '55-59% FG inside 2
            Case Is <= 94
                rec.SetFGI(Int(Rnd() * 5) + 57, 2) '57-61% FG inside 2
            Case Else
                rec.SetFGI(Int(Rnd() * 5) + 60, 2) '60-64% FG inside 2
        End Select
        ' Jumper tiers by roll: 12%, 15%, 11%, 32%, 30%.
        roll = Int(Rnd() * 100) + 1
        Select Case roll
            Case Is <= 12
                rec.SetFGJ(Int(Rnd() * 5) + 23, 2) '23-27% FG 2
            Case Is <= 27
                rec.SetFGJ(Int(Rnd() * 5) + 28, 2) '28-32% FG 2
            Case Is <= 38
                rec.SetFGJ(Int(Rnd() * 5) + 33, 2) '33-37% FG 2
            Case Is <= 70
                rec.SetFGJ(Int(Rnd() * 5) + 38, 2) '38-42% FG 2
            Case Else
                rec.SetFGJ(Int(Rnd() * 5) + 41, 2) '41-45% FG 2
        End Select
        ' This tests the rescaled PrefPerim, not the raw roll. A small raw weight truncated to 0
        ' above falls to the 1-3 branch. For example, raw 1 out of prefTotal 100 with dunk 30
        ' gives Int(0.7) = 0.
        If rec.PrefPerim > 0 Then
            roll = Int(Rnd() * 100) + 1
            Select Case roll
                Case Is <= 10
                    rec.SetFG3(Int(Rnd() * 5) + 1, 2) '1-5% FG 3
                Case Is <= 20
                    rec.SetFG3(Int(Rnd() * 5) + 5, 2) '5-9% FG 3
                Case Is <= 40
                    rec.SetFG3(Int(Rnd() * 5) + 10, 2) '10-14% FG 3
                Case Is <= 55
                    rec.SetFG3(Int(Rnd() * 5) + 15, 2) '15-19% FG 3
                Case Is <= 60
                    rec.SetFG3(Int(Rnd() * 5) + 20, 2) '20-24% FG 3
                Case Is <= 75
                    rec.SetFG3(Int(Rnd() * 5) + 25, 2) '25-29% FG 3
                Case Is <= 90
                    rec.SetFG3(Int(Rnd() * 5) + 30, 2) '30-34% FG 3
                Case Else
                    rec.SetFG3(Int(Rnd() * 5) + 35, 2) '35-39% FG 3
            End Select
        Else
            rec.SetFG3(Int(Rnd() * 3) + 1, 2) '1-3% FG 3
        End If
        ' Free-throw tiers: 2%, 4%, 15%, 9%, 17%, 20%, 16%, 11%, 5%, 1%.
        roll = Int(Rnd() * 100) + 1
        Select Case roll
            Case Is <= 2
                rec.SetFT(Int(Rnd() * 5) + 40, 2) '40-44% FT
            Case Is <= 6
                rec.SetFT(Int(Rnd() * 5) + 45, 2) '45-49% FT
            Case Is <= 21
                rec.SetFT(Int(Rnd() * 5) + 50, 2) '50-54% FT
            Case Is <= 30
                rec.SetFT(Int(Rnd() * 5) + 55, 2) '55-59% FT
            Case Is <= 47
                rec.SetFT(Int(Rnd() * 5) + 60, 2) '60-64% FT
            Case Is <= 67
                rec.SetFT(Int(Rnd() * 5) + 65, 2) '65-69% FT
            Case Is <= 83
                rec.SetFT(Int(Rnd() * 5) + 70, 2) '70-74% FT
            Case Is <= 94
                rec.SetFT(Int(Rnd() * 5) + 75, 2) '75-79% FT
            Case Is <= 99
                rec.SetFT(Int(Rnd() * 5) + 80, 2) '80-84% FT
            Case Else
                rec.SetFT(Int(Rnd() * 5) + 85, 2) '85-89% FT
        End Select
        ' Index 6 must start at 0 because the next loop accumulates the sum into it.
        For idx = 1 To 6
            shares(idx) = 0
        Next
        shares(1) = Int(Rnd() * 20) + 14 '14-33 pts oreb
        shares(2) = Int(Rnd() * 33) + 34 '34-66 pts dreb
        ' Raw weights for block (4-28), steal (1-11) and passing (2-37); only each weight's ratio
        ' to the total matters.
        shares(3) = Int(Rnd() * 25) + 4
        shares(4) = Int(Rnd() * 11) + 1
        shares(5) = Int(Rnd() * 36) + 2
        ' The total of the five weights ranges from 55 to 175.
        For idx = 1 To 5
            shares(6) = shares(6) + shares(idx)
        Next
        ' Each weight becomes a truncated integer percent of the total, so the five shares sum to
        ' at most 100 and a tiny weight can drop to 0. For example, steal 1 out of 175 gives
        ' Int(0.57) = 0. Index 6 keeps the raw total because this loop only writes indexes 1-5.
        For idx = 1 To 5
            shares(idx) = Int((shares(idx) / shares(6)) * 100)
        Next


        ' Each rating is 30 plus 70 times the stat's share times positionStatScale, divided by a
        ' per-stat divisor and truncated. With shares(1) = 20 and positionStatScale 9, OReb =
        ' Int(0.2 * 9 / 4.5 * 70 + 30) = 58. A rating lands at exactly 30 whenever the added term
        ' is below 1, as with a zero share.
        rec.SetOReb(Int((shares(1) / 100) * positionStatScale / 4.5 * 70 + 30), 2) '30-100 oreb
        rec.SetDReb(Int((shares(2) / 100) * positionStatScale / 11 * 70 + 30), 2) '30-100 dreb
        rec.SetBlock(Int((shares(3) / 100) * positionStatScale / 3.5 * 70 + 30), 2) '30-100 block
        rec.SetSteal(Int((shares(4) / 100) * positionStatScale / 2.5 * 70 + 30), 2) '30-100 steal
        rec.SetPassing(Int((shares(5) / 100) * positionStatScale / 11 * 70 + 30), 2) '30-100 passing
        ' Only ratings sitting at exactly 30 are rerolled. "0star" gives 15-29 and "1star" gives
        ' 25-34. Any other RecruitStars value keeps those 30s.
        If RecruitStars = "0star" Then 'all stats start at least 15
            If rec.GetOReb(2) = 30 Then
                rec.SetOReb(Int(Rnd() * 15) + 15, 2)
            End If
            If rec.GetDReb(2) = 30 Then
                rec.SetDReb(Int(Rnd() * 15) + 15, 2)
            End If
            If rec.GetBlock(2) = 30 Then
                rec.SetBlock(Int(Rnd() * 15) + 15, 2)
            End If
            If rec.GetSteal(2) = 30 Then
                rec.SetSteal(Int(Rnd() * 15) + 15, 2)
            End If
            If rec.GetPassing(2) = 30 Then
                rec.SetPassing(Int(Rnd() * 15) + 15, 2)
            End If
        ElseIf RecruitStars = "1star" Then
            If rec.GetOReb(2) = 30 Then
                rec.SetOReb(Int(Rnd() * 10) + 25, 2)
            End If
            If rec.GetDReb(2) = 30 Then
                rec.SetDReb(Int(Rnd() * 10) + 25, 2)
            End If
            If rec.GetBlock(2) = 30 Then
                rec.SetBlock(Int(Rnd() * 10) + 25, 2)
            End If
            If rec.GetSteal(2) = 30 Then
                rec.SetSteal(Int(Rnd() * 10) + 25, 2)
            End If
            If rec.GetPassing(2) = 30 Then
                rec.SetPassing(Int(Rnd() * 10) + 25, 2)
            End If
        End If
        'stats that aren't position-dependant
        roll = Int(Rnd() * 100) + 1
        ' The remaining ratings ignore positionStatScale and the shares. Handling tiers: 5%, 5%,
        ' 15%, 15%, 15%, 10%, 10%, 15%, 5%, 5%.
        Select Case roll
            Case Is <= 5
                rec.SetHandling(Int(Rnd() * 6) + 30, 2) '30-35% handling
            Case Is <= 10
                rec.SetHandling(Int(Rnd() * 2) + 36, 2) '36-37% handling
            Case Is <= 25
                rec.SetHandling(Int(Rnd() * 2) + 38, 2) '38-39% handling
            Case Is <= 40
                rec.SetHandling(Int(Rnd() * 3) + 40, 2) '40-42% handling
            Case Is <= 55
                rec.SetHandling(Int(Rnd() * 3) + 43, 2) '43-45% handling
            Case Is <= 65
                rec.SetHandling(Int(Rnd() * 3) + 46, 2) '46-48% handling
            Case Is <= 75
                rec.SetHandling(Int(Rnd() * 4) + 49, 2) '49-52% handling
            Case Is <= 90
                rec.SetHandling(Int(Rnd() * 4) + 53, 2) '53-56% handling
            Case Is <= 95
                rec.SetHandling(Int(Rnd() * 3) + 57, 2) '57-59% handling
            Case Else
                rec.SetHandling(Int(Rnd() * 5) + 60, 2) '60-64% handling
        End Select
        roll = Int(Rnd() * 100) + 1
        ' Draw-foul tiers: 15%, 30%, 40%, 15%.
        Select Case roll
            Case Is <= 15
                rec.SetDrawFoul(Int(Rnd() * 5) + 5, 2) '5-9% draw foul
            Case Is <= 45
                rec.SetDrawFoul(Int(Rnd() * 5) + 10, 2) '10-14% draw foul
            Case Is <= 85
                rec.SetDrawFoul(Int(Rnd() * 5) + 15, 2) '15-19% draw foul
            Case Else
                rec.SetDrawFoul(Int(Rnd() * 7) + 20, 2) '20-26% draw foul
        End Select
        roll = Int(Rnd() * 100) + 1
        ' 3% of recruits draw discipline from the wide 30-99 band; the rest draw from 45-64.
        If roll <= 3 Then
            rec.SetDiscipline(Int(Rnd() * 70) + 30, 2) '30-99 disc
        Else
            rec.SetDiscipline(Int(Rnd() * 20) + 45, 2) '45-64 disc
        End If
        roll = Int(Rnd() * 100) + 1
        ' Athletic tiers: 1%, 14%, 45%, 40%.
        Select Case roll
            Case Is <= 1
                rec.SetAthletic(Int(Rnd() * 10) + 85, 2) '85-94 ath
            Case Is <= 15
                rec.SetAthletic(Int(Rnd() * 15) + 75, 2) '75-89 ath
            Case Is <= 60
                rec.SetAthletic(Int(Rnd() * 16) + 60, 2) '60-75 ath
            Case Else
                rec.SetAthletic(Int(Rnd() * 21) + 40, 2) '40-60 ath
        End Select
    End Sub

End Module
