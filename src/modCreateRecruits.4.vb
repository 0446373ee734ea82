' Builds a recruit's shot-selection mix and ratings from chained random draws. Most blocks draw
' pval from 1 to 100 to pick a band, then add a random offset within that band. The raw drive,
' post, jumper and perimeter weights are rescaled so that, with the dunk value, they total 100.
' Later steps read the rescaled PrefDunk and PrefPerim, so this order matters. Five sub-attributes
' come from random weights turned into percentage shares and scaled by positionStatScale, and
' RecruitStars may then lower the ones that land exactly on 30.
Imports flexbaglib
Imports System.Math

Partial Module modCreateRecruits


    ''' <summary>
    ''' Changes r in place through its properties and Set methods, so the outcome depends only on
    ''' the recruit's Height, the module values positionStatScale and RecruitStars, and the current
    ''' Rnd sequence.
    ''' </summary>
    Private Sub assignDunkPerimPref(ByVal r As clsRecruit)
        '******************************************************************************************************
        'Procedure:     assignDunkPerimPref()
        'Arguments:     r as clsRecruit, the recruit
        'Returns:       None.
        'Description:   Assigns Dunk, Pass, & Perim preference levels to a recruit based on height
        '******************************************************************************************************

        With r
            ' Sums the raw Drive, Post, Jumper and Perim values, leaving Dunk out, to serve as the
            ' divisor for rescaling; the largest possible raw total is 40+35+80+60=215, which fits
            ' in a Short.
            Dim dunkPerimSum As Short = 0
            Dim pval As Short

            ' A height of 74 or less always gets a dunk preference of 0, which in turn pins FGD to
            ' 70 further down.
            If .Height <= 74 Then           'Short 6-1 or 6-2
                .PrefDunk = 0           '100% chance of a zero
            Else                            'Taller than 6-2
                ' Rnd returns a value from 0 up to but not including 1, so Int(Rnd()*5) yields a
                ' whole number from 0 to 4.
                .PrefDunk = Int(Rnd() * 5)   '20% chance of each 0, 1, 2, 3, 4
            End If

            ' pval runs from 1 to 100, so each ElseIf threshold marks a cumulative percentage; for
            ' example, pval 50 falls in the "<= 55" band and gives 18 or 19.
            pval = Int(Rnd() * 100) + 1
            If pval <= 5 Then             '5% chance
                .PrefDrive = 5 + Int(Rnd() * 5) + 1  '6-10  (6-10)/57, 10.5%
            ElseIf pval <= 20 Then       '15% chance
                .PrefDrive = 7 + Int(Rnd() * 5) + 1  '8-12  (8-12)/57, 70.2%
            ElseIf pval <= 30 Then
                .PrefDrive = 10 + Int(Rnd() * 4) + 1 '11-14 (11-14)/57, 49.1%
            ElseIf pval <= 40 Then
                .PrefDrive = 14 + Int(Rnd() * 3) + 1 '15-17 (15-17)/57, 24.6%
            ElseIf pval <= 55 Then
                .PrefDrive = 17 + Int(Rnd() * 2) + 1 '18-19 (18-19)/57, 6.1%
            ElseIf pval <= 65 Then
                .PrefDrive = 19 + Int(Rnd() * 3) + 1 '20-22 (20-22)/57, 10.5%
            ElseIf pval <= 75 Then
                .PrefDrive = 22 + Int(Rnd() * 3) + 1 '23-25 (23-25)/57, 14.0%
            ElseIf pval <= 80 Then
                .PrefDrive = 25 + Int(Rnd() * 4) + 1 '26-29 (26-29)/57, 19.3%
            ElseIf pval <= 90 Then
                .PrefDrive = 29 + 1 + Int(Rnd() * 4) '30-33 (30-33)/57, 21.1%
            ElseIf pval <= 95 Then
                .PrefDrive = 33 + 1 + Int(Rnd() * 3) '34-36 (34-36)/57, 10.5%
            Else
                .PrefDrive = 36 + 1 + Int(Rnd() * 4) '37-40 (37-40)/57, 8.8%
            End If
            dunkPerimSum = dunkPerimSum + .PrefDrive

            ' Post is 0 for 60% of recruits, 1 to 5 for pval 61 to 85, and at most 35 in the top
            ' 2% band.
            pval = Int(Rnd() * 100) + 1
            If pval <= 60 Then
                .PrefPost = 0
            ElseIf pval <= 85 Then
                .PrefPost = 1 + Int(Rnd() * 5)
            ElseIf pval <= 90 Then  '5% chance of 6's
                .PrefPost = 6 + Int(Rnd() * 5)
            ElseIf pval <= 95 Then  '5% chance of 11's
                .PrefPost = 11 + Int(Rnd() * 10)
            ElseIf pval <= 98 Then  '3% chance of 21's
                .PrefPost = 21 + Int(Rnd() * 10)
            Else
                .PrefPost = 31 + Int(Rnd() * 5)
            End If
            dunkPerimSum = dunkPerimSum + .PrefPost

            ' Jumper raw values run from 15 to 80, the largest range of the four, so the jumper
            ' share is usually the largest one.
            pval = Int(Rnd() * 100) + 1
            If pval <= 2 Then
                .PrefJumper = 15 + Int(Rnd() * 16)
            ElseIf pval <= 15 Then
                .PrefJumper = 30 + Int(Rnd() * 4)
            ElseIf pval <= 25 Then
                .PrefJumper = 34 + Int(Rnd() * 6)
            ElseIf pval <= 35 Then
                .PrefJumper = 40 + Int(Rnd() * 3)
            ElseIf pval <= 50 Then
                .PrefJumper = 43 + Int(Rnd() * 3)
            ElseIf pval <= 55 Then
                .PrefJumper = 46 + Int(Rnd() * 5)
            ElseIf pval <= 60 Then
                .PrefJumper = 51 + Int(Rnd() * 4)
            ElseIf pval <= 65 Then
                .PrefJumper = 55 + Int(Rnd() * 2)
            ElseIf pval <= 70 Then
                .PrefJumper = 56 + 1 + Int(Rnd() * 3)
            ElseIf pval <= 80 Then
                .PrefJumper = 60 + Int(Rnd() * 3)
            ElseIf pval <= 90 Then
                .PrefJumper = 63 + Int(Rnd() * 6)
            ElseIf pval <= 95 Then
                .PrefJumper = 69 + Int(Rnd() * 4)
            Else
                .PrefJumper = 72 + Int(Rnd() * 9)
            End If
            dunkPerimSum = dunkPerimSum + .PrefJumper

            ' Every Perim band yields at least 1 and Jumper yields at least 15, so dunkPerimSum is
            ' never zero at the divisions below.
            pval = Int(Rnd() * 100) + 1

            If pval <= 10 Then   '10%
                .PrefPerim = 1 + Int(Rnd() * 5)
            ElseIf pval <= 20 Then
                .PrefPerim = 6 + Int(Rnd() * 5)
            ElseIf pval <= 30 Then
                .PrefPerim = 11 + Int(Rnd() * 5)
            ElseIf pval <= 40 Then
                .PrefPerim = 16 + Int(Rnd() * 5)
            ElseIf pval <= 50 Then
                .PrefPerim = 21 + Int(Rnd() * 3)
            ElseIf pval <= 60 Then
                .PrefPerim = 24 + Int(Rnd() * 6)
            ElseIf pval <= 70 Then
                .PrefPerim = 30 + Int(Rnd() * 2)
            ElseIf pval <= 85 Then
                .PrefPerim = 32 + Int(Rnd() * 4)
            ElseIf pval <= 90 Then
                .PrefPerim = 36 + Int(Rnd() * 6)
            ElseIf pval <= 95 Then
                '5%(down from 8%)
                .PrefPerim = 42 + Int(Rnd() * 9)
            Else
                '5%
                .PrefPerim = 51 + Int(Rnd() * 10)
            End If

            dunkPerimSum = dunkPerimSum + .PrefPerim

            'Make the preferences all sum to 100...ish
            .PrefDrive = Int(.PrefDrive / dunkPerimSum * (100 - .PrefDunk))
            .PrefPost = Int(.PrefPost / dunkPerimSum * (100 - .PrefDunk))
            .PrefPerim = Int(.PrefPerim / dunkPerimSum * (100 - .PrefDunk))
            ' Jumper takes the remainder, so the total is exactly 100 despite truncation; for
            ' example, raw Drive 20, Post 0, Jumper 45, Perim 35 and Dunk 2 give Drive
            ' Int(19.6)=19, Perim Int(34.3)=34 and Jumper 100-2-19-0-34=45.
            .PrefJumper = 100 - .PrefDunk - .PrefDrive - .PrefPost - .PrefPerim


            ' Recruits with any dunk preference draw 80 to 89 (35%) or 90 to 98, while non-dunkers
            ' get a flat 70.
            If .PrefDunk > 0 Then
                pval = Int(Rnd() * 100) + 1
                If pval <= 35 Then
                    .SetFGD(Int(Rnd() * 10 + 80), 2)
                Else
                    .SetFGD(Int(Rnd() * 9 + 90), 2)
                End If
            Else
                .SetFGD(70, 2)
            End If
            ' Draws from six bands covering 40 to 66, and the top band holds only 65 and 66.
            pval = Int(Rnd() * 100) + 1
            If pval <= 2 Then
                .SetFGI(Int(Rnd() * 5 + 40), 2)
            ElseIf pval <= 22 Then
                .SetFGI(Int(Rnd() * 5 + 45), 2)
            ElseIf pval <= 54 Then
                .SetFGI(Int(Rnd() * 5 + 50), 2)
            ElseIf pval <= 79 Then
                .SetFGI(Int(Rnd() * 5 + 55), 2)
            ElseIf pval <= 95 Then
                .SetFGI(Int(Rnd() * 5 + 60), 2)
            Else
                .SetFGI(Int(Rnd() * 2 + 65), 2)
            End If

            ' The last band, 42 to 47, overlaps the 40 to 44 band before it.
            pval = Int(Rnd() * 100) + 1
            If pval <= 5 Then
                .SetFGJ(Int(Rnd() * 5 + 30), 2)
            ElseIf pval <= 53 Then
                .SetFGJ(Int(Rnd() * 5 + 35), 2)
            ElseIf pval <= 95 Then
                .SetFGJ(Int(Rnd() * 5 + 40), 2)
            Else
                .SetFGJ(Int(Rnd() * 6 + 42), 2)
            End If

            ' Tests the rescaled PrefPerim, which can truncate to 0; for example, raw 1 out of a
            ' total of 215 with Dunk 0 gives Int(0.46)=0, and such recruits get only 1 to 3.
            If .PrefPerim > 0 Then
                pval = Int(Rnd() * 100) + 1
                If pval <= 7 Then
                    .SetFG3(Int(Rnd() * 5 + 20), 2)
                ElseIf pval <= 16 Then
                    .SetFG3(Int(Rnd() * 5 + 25), 2)
                ElseIf pval <= 49 Then
                    .SetFG3(Int(Rnd() * 5 + 30), 2)
                ElseIf pval <= 97 Then
                    .SetFG3(Int(Rnd() * 5 + 35), 2)
                Else
                    .SetFG3(Int(Rnd() * 5 + 38), 2)
                End If
            Else
                .SetFG3(Int(Rnd() * 3 + 1), 2)
            End If

            ' Free throws land between 60 and 94, and pval 52 to 82 gives 80 to 84.
            pval = Int(Rnd() * 100) + 1
            If pval <= 4 Then
                .SetFT(Int(Rnd() * 5 + 60), 2)
            ElseIf pval <= 8 Then
                .SetFT(Int(Rnd() * 5 + 65), 2)
            ElseIf pval <= 25 Then
                .SetFT(Int(Rnd() * 5 + 70), 2)
            ElseIf pval <= 51 Then
                .SetFT(Int(Rnd() * 5 + 75), 2)
            ElseIf pval <= 82 Then
                .SetFT(Int(Rnd() * 5 + 80), 2)
            ElseIf pval <= 98 Then
                .SetFT(Int(Rnd() * 5 + 85), 2)
            Else
                .SetFT(Int(Rnd() * 5 + 90), 2)
            End If

            Dim cnt As Short
            ' Has indexes 0 through 6, but only 1 to 5 hold weights; index 6 collects their total
            ' and index 0 goes unused.
            Dim attrib(6) As Short

            For cnt = 1 To 6
                attrib(cnt) = 0
            Next cnt

            ' The raw weight ranges are 3-17, 10-41, 0-11, 4-21 and 40-77, so the last weight
            ' usually takes the largest share.
            attrib(1) = Int(Rnd() * 15 + 3)
            attrib(2) = Int(Rnd() * 32 + 10)
            attrib(3) = Int(Rnd() * 12 + 0)
            attrib(4) = Int(Rnd() * 18 + 4)
            attrib(5) = Int(Rnd() * 38 + 40)

            ' The smallest possible total is 3+10+0+4+40=57, so the division in the next loop
            ' never divides by zero.
            For cnt = 1 To 5
                attrib(6) = attrib(6) + attrib(cnt)
            Next cnt
            For cnt = 1 To 5
                ' Turns each weight into a truncated whole-number percentage; for example, weights
                ' 10, 20, 5, 10 and 55 total 100 and keep those same values.
                attrib(cnt) = Int(attrib(cnt) / attrib(6) * 100)
            Next cnt

            'Change the recruit to be ~(30 + 17/4.5*70/100*attrib) in subattribs
            .SetOReb(Int(attrib(1) / 100 * positionStatScale / 4.5 * 70 + 30), 2)
            .SetDReb(Int(attrib(2) / 100 * positionStatScale / 11 * 70 + 30), 2)
            ' The third weight can be 0, and a share of 0 makes this rating exactly 30, as does
            ' any share whose scaled term stays below 1; the star checks below test for that value
            ' of 30.
            .SetBlock(Int(attrib(3) / 100 * positionStatScale / 3.5 * 70 + 30), 2)
            .SetSteal(Int(attrib(4) / 100 * positionStatScale / 2.5 * 70 + 30), 2)
            .SetPassing(Int(attrib(5) / 100 * positionStatScale / 11 * 70 + 30), 2)
            ' Only "0star" (15-29) and "1star" (25-34) replace a floor of 30. Any other RecruitStars keeps
            ' 30.
            If RecruitStars = "0star" Then
                If .GetOReb(2) = 30 Then
                    .SetOReb(Int(15 * Rnd()) + 15, 2)
                End If
                If .GetDReb(2) = 30 Then
                    .SetDReb(Int(15 * Rnd()) + 15, 2)
                End If
                If .GetBlock(2) = 30 Then
                    .SetBlock(Int(15 * Rnd()) + 15, 2)
                End If
                If .GetSteal(2) = 30 Then
                    .SetSteal(Int(15 * Rnd()) + 15, 2)
                End If
                If .GetPassing(2) = 30 Then
                    .SetPassing(Int(15 * Rnd()) + 15, 2)
                End If
            ElseIf RecruitStars = "1star" Then
                If .GetOReb(2) = 30 Then
                    .SetOReb(Int(10 * Rnd()) + 25, 2)
                End If
                If .GetDReb(2) = 30 Then
                    .SetDReb(Int(10 * Rnd()) + 25, 2)
                End If
                If .GetBlock(2) = 30 Then
                    .SetBlock(Int(10 * Rnd()) + 25, 2)
                End If
                If .GetSteal(2) = 30 Then
                    .SetSteal(Int(10 * Rnd()) + 25, 2)
                End If
                If .GetPassing(2) = 30 Then
                    .SetPassing(Int(10 * Rnd()) + 25, 2)
                End If
            End If
            ' Handling runs from 50 to 77, and the pval 26 to 55 band puts 30% of recruits at 68
            ' or 69.
            pval = Int(Rnd() * 100) + 1
            If pval <= 10 Then
                .SetHandling(Int(Rnd() * 6) + 50, 2)
            ElseIf pval <= 15 Then
                .SetHandling(Int(Rnd() * 10) + 56, 2)
            ElseIf pval <= 25 Then
                .SetHandling(Int(Rnd() * 2) + 66, 2)
            ElseIf pval <= 55 Then
                .SetHandling(Int(Rnd() * 2) + 68, 2)
            ElseIf pval <= 70 Then
                .SetHandling(Int(Rnd() * 2) + 70, 2)
            ElseIf pval <= 85 Then
                .SetHandling(Int(Rnd() * 3) + 72, 2)
            Else
                .SetHandling(Int(Rnd() * 3) + 75, 2)
            End If
            ' Reads GetScoring back after the ratings above are set; 80 or more gives a DrawFoul
            ' of 9 to 15, 65 to 79 gives 7 to 15, and anything lower gives 2 to 10.
            If .GetScoring(2) >= 80 Then
                .SetDrawFoul(Int(Rnd() * 7) + 9, 2)
            ElseIf .GetScoring(2) >= 65 Then
                .SetDrawFoul(Int(Rnd() * 9) + 7, 2)
            Else
                .SetDrawFoul(Int(Rnd() * 9) + 2, 2)
            End If
            ' 97% of recruits get a discipline of 70 to 84, and the other 3% get a wide 30 to 99.
            pval = Int(Rnd() * 100) + 1
            If pval <= 3 Then
                .SetDiscipline(Int(Rnd() * 70) + 30, 2)
            Else
                .SetDiscipline(Int(Rnd() * 15) + 70, 2)
            End If
            ' The bands give 90 to 99 (5%), 75 to 90 (60%), 65 to 80 (30%) and 40 to 65 (5%), and
            ' the neighbouring ranges overlap.
            pval = Int(Rnd() * 100) + 1
            If pval <= 5 Then
                .SetAthletic(Int(Rnd() * 10) + 90, 2)
            ElseIf pval <= 65 Then
                .SetAthletic(Int(Rnd() * 16) + 75, 2)
            ElseIf pval <= 95 Then
                .SetAthletic(Int(Rnd() * 16) + 65, 2)
            Else
                .SetAthletic(Int(Rnd() * 26) + 40, 2)
            End If
        End With
    End Sub


End Module
