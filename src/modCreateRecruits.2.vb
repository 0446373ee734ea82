' Builds one recruit for list position iSpot. It draws a star tier and recruit type from the spot
' number, then rerolls name, photo, hometown and school until the name and school differ from
' earlier list entries, and then sets height and weight by position. Ratings come from
' CreateRecruit1, a position-specific routine and Determine_Style, and the recruit is aged once
' per Year, which is set to 2 for JUCO. Credit values and a starting stat line are derived from
' those ratings. The recruit is appended to RecruitList and copied into the entry at index iSpot,
' which assumes the list held exactly iSpot entries before the append.
Partial Module modCreateRecruits
    'this module creates a new high school recruit

    Public Sub CreateRecruit(ByVal iPos As Int16, ByVal iSpot As Int16)
        'iPos = position (1-5)
        'iSpot = which spot in the recruit list
        Dim cRecruit As New clsRecruit
        Dim iTemp4, iTemp5 As Int16
        Dim bTemp As Boolean
        Dim iTemp2 As Int16
        Dim sTemp As String

        'iTemp3 = star rank
        'iTemp4 = last name
        'iTemp5 = first name

        Dim arRange(7) As Int16
        ' iYear is 0 for high school and 2 for JUCO; iAge is built on top of it.
        Dim iTemp3, iYear, iAge As Int16
        Dim Temper2 As Int16
        Dim playerValue As Double 'holds the credits value for the newly created recruit

        ' arRange holds cumulative upper bounds for each star tier against a single draw. Spots up
        ' to 1500 use a 1-1500 draw, and later spots use a 1-300 draw with the top four bounds at
        ' 0.
        If iSpot <= 1500 Then
            arRange(1) = 3
            arRange(2) = 5
            arRange(3) = 11
            arRange(4) = 29
            arRange(5) = 63
            arRange(6) = 800
            arRange(7) = 1500
            ' RecruitRandom.Next upper bounds are exclusive, so this draws 1 to 1500 inclusive.
            iTemp3 = RecruitRandom.Next(1, 1501)
        Else
            arRange(1) = 0
            arRange(2) = 0
            arRange(3) = 0
            arRange(4) = 0
            arRange(5) = 19
            arRange(6) = 179
            arRange(7) = 300
            iTemp3 = RecruitRandom.Next(1, 301)
        End If

        ' The first bound the draw does not exceed picks the tier. On the high school table, 1-3
        ' gives 5 stars, 4-5 gives 4.5, and 6-11 splits 33/67 between 4 and 3.5. Then 12-29 splits
        ' 45/55 between 3 and 2.5, 30-63 splits 41/59 between 2 and 1.5, 64-800 gives 1 star and
        ' 801-1500 gives 0. Because every draw is at least 1, the JUCO table can never reach the 0
        ' bounds, so JUCO tops out at 2 stars.
        If iTemp3 <= arRange(1) Then
            RecruitStars = "5star"
        ElseIf iTemp3 <= arRange(2) Then
            RecruitStars = "4.5star"
        ElseIf iTemp3 <= arRange(3) Then
            ' iTemp3 is reused for a fresh 1-100 roll that splits the tier into its two half-star
            ' grades.
            iTemp3 = RecruitRandom.Next(1, 101)
            If iTemp3 <= 33 Then
                RecruitStars = "4star"
            Else
                RecruitStars = "3.5star"
            End If
        ElseIf iTemp3 <= arRange(4) Then
            iTemp3 = RecruitRandom.Next(1, 101)
            If iTemp3 <= 45 Then
                RecruitStars = "3star"
            Else
                RecruitStars = "2.5star"
            End If
        ElseIf iTemp3 <= arRange(5) Then
            iTemp3 = RecruitRandom.Next(1, 101)
            If iTemp3 <= 41 Then
                RecruitStars = "2star"
            Else
                RecruitStars = "1.5star"
            End If
        ElseIf iTemp3 <= arRange(6) Then
            RecruitStars = "1star"
        Else
            RecruitStars = "0star"
        End If

        ' The type follows the same 1500 cutoff as the star table, so spots above 1500 are JUCO
        ' with Year 2.
        If iSpot > 1500 Then
            RecruitType = "JUCO"
            iYear = 2
        Else
            RecruitType = "HSSR"
            iYear = 0
        End If

        ' 10% of recruits are a year older. A high school recruit is 17 or 18, and a JUCO recruit
        ' is 19 or 20.
        iTemp3 = RecruitRandom.Next(1, 101)
        If iTemp3 <= 10 Then
            iAge = 18 + iYear
        Else
            iAge = 17 + iYear
        End If

        ' Season stats are zeroed here and rebuilt from ratings after aging; the copy step later
        ' carries them into the list entry.
        With cRecruit
            .RecruitID = iSpot
            .WillDeclare = False
            .FG3APG = 0
            .FG3Percent = 0
            .APG = 0
            .BPG = 0
            .FGAPG = 0
            .FGPercent = 0
            .FPG = 0
            .FTPercent = 0
            .MPG = 0
            .PPG = 0
            .RPG = 0
            .SPG = 0
            .TOPG = 0

            .Age = iAge
            .Year = iYear
            .Position = iPos
            ' Names and school start blank so the retry loop below always assigns them before the
            ' duplicate check reads them.
            .SetFirstName("")
            .SetLastName("")
            .SetHighSchool("")
            bTemp = False
            ' sTemp carries the photo file name out of the retry loop; only the value from the
            ' accepted pass reaches SetPhoto at the end.
            sTemp = "default.jpg"

            ' Each pass redraws name, photo, state, town, school, SAT and GPA. It repeats until
            ' the duplicate scan finds no earlier recruit with the same first name, last name and
            ' high school.
            Do Until bTemp = True
                If RecruitType = "HSSR" Or RecruitType = "JUCO" Then
                    'default these vars each time through to avoid weird stuff
                    'select a first and last name
                    iTemp5 = 0
                    ' Name tables are read from index 1 through their count, matching the
                    ' inclusive range this draw produces.
                    iTemp5 = RecruitRandom.Next(1, dbFirstNameCount + 1)
                    .SetFirstName(dbFirstNames(iTemp5))
                    iTemp4 = 0
                    iTemp4 = RecruitRandom.Next(1, dbLastNameCount + 1)
                    .SetLastName(dbLastNames(iTemp4))

                    ' A roll above 20 happens on 80 of 100 outcomes. The two photo pools are
                    ' numbered apart: 1 through BlackEnd, and 500 through 500+WhiteEnd.
                    If RecruitRandom.Next(1, 101) > 20 Then 'player is black
                        If BlackEnd > 0 Then
                            ' Format pads to three digits, so a draw of 7 becomes "007.jpg". A
                            ' pool size of 0 falls back to the default image.
                            sTemp = Format(RecruitRandom.Next(1, BlackEnd + 1), "000") & ".jpg"
                        Else
                            sTemp = "default.jpg"
                        End If
                    Else 'player is white
                        If WhiteEnd > 0 Then
                            ' Next(500, 501 + WhiteEnd) yields 500 through 500+WhiteEnd inclusive;
                            ' with WhiteEnd 3 the file is one of 500.jpg to 503.jpg.
                            sTemp = Format(RecruitRandom.Next(500, 501 + WhiteEnd), "000") & ".jpg"
                        Else
                            sTemp = "default.jpg"
                        End If
                    End If

                    ' The state is chosen first because town and school are both looked up under
                    ' its state number.
                    .SetHomeState(GetAnyState(0))
                    'iTemp2 is the town
                    iTemp2 = 0
                    ' The same index iTemp2 reads the school and town tables for the state, which
                    ' keeps each school paired with its own town.
                    iTemp2 = RecruitRandom.Next(1, dbSplitCounts(GetStateNumber(.GetHomeState())) + 1)
                    .SetHighSchool(dbSplitSchools(GetStateNumber(.GetHomeState()), iTemp2))
                    .SetHomeTown(dbSplitTowns(GetStateNumber(.GetHomeState()), iTemp2))

                    If RecruitType = "HSSR" Then
                        'score SAT
                        iTemp3 = RecruitRandom.Next(1, 101)
                        ' SAT bands by roll: 2% 600-990, 8% 800-1040, 60% 900-1090, 25% 1000-1140,
                        ' 3% 1100-1390 and 2% 1400-1590. Int(Rnd() * n) * 10 keeps every score a
                        ' multiple of 10.
                        If iTemp3 <= 2 Then
                            .SAT = (Int(Rnd() * 40) * 10) + 600
                        ElseIf iTemp3 <= 10 Then
                            .SAT = (Int(Rnd() * 25) * 10) + 800
                        ElseIf iTemp3 <= 70 Then
                            .SAT = (Int(Rnd() * 20) * 10) + 900
                        ElseIf iTemp3 <= 95 Then
                            .SAT = (Int(Rnd() * 15) * 10) + 1000
                        ElseIf iTemp3 <= 98 Then
                            .SAT = (Int(Rnd() * 30) * 10) + 1100
                        Else
                            .SAT = (Int(Rnd() * 20) * 10) + 1400
                        End If

                        ' Recruits with 4 stars or more get a shifted SAT. Scores of 1100 and up
                        ' drop 100, and 900-990 gains 100. Anything else from 800 up (800-890 and
                        ' 1000-1090) gains 50, so 1050 becomes 1100; scores below 800 are
                        ' unchanged.
                        If RecruitStars = "4star" Or RecruitStars = "4.5star" Or RecruitStars = "5star" Then
                            If .SAT >= 1100 Then
                                .SAT = .SAT - 100
                            ElseIf .SAT >= 900 And .SAT <= 990 Then
                                .SAT = .SAT + 100
                            ElseIf .SAT >= 800 Then
                                .SAT = .SAT + 50
                            End If
                        End If

                        'score GPA
                        If .SAT >= 1300 Then
                            ' This band gives 3.6 to 4.3 before the cap, so the cap folds the top
                            ' three outcomes into 4.0.
                            .GPA = (Int(Rnd() * 8) + 1) / 10 + 3.5
                            If .GPA > 4 Then
                                .GPA = 4
                            End If
                        ' Each lower band gives a GPA range that starts at its base plus 0.1. For
                        ' example, SAT 1100 yields 3.1 to 4.0 and SAT 950 yields 2.3 to 2.9.
                        ElseIf .SAT >= 1100 Then
                            .GPA = (Int(Rnd() * 10) + 1) / 10 + 3
                        ElseIf .SAT >= 1000 Then
                            .GPA = (Int(Rnd() * 5) + 1) / 10 + 2.7
                        ElseIf .SAT >= 925 Then
                            .GPA = (Int(Rnd() * 7) + 1) / 10 + 2.2
                        ElseIf .SAT >= 875 Then
                            .GPA = (Int(Rnd() * 5) + 1) / 10 + 2
                        ElseIf .SAT >= 825 Then
                            .GPA = (Int(Rnd() * 5) + 1) / 10 + 1.9
                        Else
                            .GPA = (Int(Rnd() * 4) + 1) / 10 + 1.7
                        End If
                    Else
                        'for now, just score something for JUCO
                        .SAT = (Int(Rnd() * 35) * 10) + 850
                        ' The JUCO branch skips the star adjustment: SAT is 850-1190 and GPA is
                        ' 2.1-2.7.
                        .GPA = (Int(Rnd() * 7) + 1) / 10 + 2
                    End If

                End If 'hssr or juco
                ' The pass is accepted unless the scan below finds a match.
                bTemp = True

                'do not allow duplication of names for players recruited earlier
                If iSpot >= 50 Then 'see if the previous few are the same
                    ' From spot 50 on, only the 49 entries just before iSpot are compared, so a
                    ' repeat further back in the list is allowed.
                    For iTemp5 = 1 To 49
                        If RecruitList(iSpot - iTemp5).GetFirstName = .GetFirstName And RecruitList(iSpot - iTemp5).GetLastName = .GetLastName And RecruitList(iSpot - iTemp5).GetHighSchool = .GetHighSchool Then
                            bTemp = False
                        End If
                    Next iTemp5
                Else 'else if spot is less than 50, check the players already created in the list
                    ' Below spot 50, every earlier entry down to index 1 is compared; for iSpot 1
                    ' the loop body does not run.
                    For iTemp5 = 1 To iSpot - 1
                        If RecruitList(iSpot - iTemp5).GetFirstName = .GetFirstName And RecruitList(iSpot - iTemp5).GetLastName = .GetLastName And RecruitList(iSpot - iTemp5).GetHighSchool = .GetHighSchool Then
                            bTemp = False
                        End If
                    Next iTemp5
                End If 'if ispot >=50

                If bTemp = False Then

                    ' Before a retry, one Rnd value is drawn and discarded when iSpot Mod 3 is 1,
                    ' two when it is 2, and none when it is 0. Only the advance of the Rnd
                    ' sequence, which feeds SAT and GPA, has any effect; iTemp2 is overwritten on
                    ' the next pass.
                    If iSpot Mod 3 = 1 Then
                        For iTemp4 = 1 To 1
                            iTemp2 = Int(Rnd() * 10)
                        Next iTemp4
                    ElseIf iSpot Mod 3 = 2 Then
                        For iTemp4 = 1 To 2
                            iTemp2 = Int(Rnd() * 10)
                        Next iTemp4
                    ElseIf iSpot Mod 3 = 3 Then
                        For iTemp4 = 1 To 3
                            iTemp2 = Int(Rnd() * 10)
                        Next iTemp4
                    End If
                End If ' if btemp = false

            Loop

            'sets height
            If iPos = 1 Then
                ' Heights are in inches. Point guards split 15% 65-71, 43% 72-74, 40% 75-77 and 2%
                ' 77-78, with weight bands widening as height rises.
                iTemp3 = RecruitRandom.Next(1, 101)
                If iTemp3 <= 15 Then 'guards
                    .Height = (Int(Rnd() * 7) + 65)
                    ' The display form is feet-inches: for 75, Int(75 / 12) is 6 and 75 - 72
                    ' leaves 3, giving "6-3".
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 20) + 155)
                ElseIf iTemp3 <= 58 Then
                    .Height = (Int(Rnd() * 3) + 72)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 40) + 170)
                ElseIf iTemp3 <= 98 Then
                    .Height = (Int(Rnd() * 3) + 75)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 170)
                Else 'big easy backcourt
                    .Height = (Int(Rnd() * 2) + 77)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 170)
                End If
            ElseIf iPos = 2 Then
                ' Shooting guards split 58% 72-74, 38% 75-77 and 4% 77-78.
                iTemp3 = RecruitRandom.Next(1, 101)
                If iTemp3 <= 58 Then
                    .Height = (Int(Rnd() * 3) + 72)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 40) + 170)
                ElseIf iTemp3 <= 96 Then
                    .Height = (Int(Rnd() * 3) + 75)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 170)
                Else
                    .Height = (Int(Rnd() * 2) + 77)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 170)
                End If
            ElseIf iPos = 3 Then
                ' Small forwards are 75-77 (17%) or 78-80 (83%), with a higher weight floor for
                ' the taller band.
                iTemp3 = RecruitRandom.Next(1, 101)
                If iTemp3 <= 17 Then
                    .Height = (Int(Rnd() * 3) + 75)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 185)
                Else
                    .Height = (Int(Rnd() * 3) + 78)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 195)
                End If
            ElseIf iPos = 4 Then
                ' Power forwards are 78-80 on 92% of rolls, otherwise 81-83.
                iTemp3 = RecruitRandom.Next(1, 101)
                If iTemp3 <= 92 Then
                    .Height = (Int(Rnd() * 3) + 78)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 190)
                Else
                    .Height = (Int(Rnd() * 3) + 81)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 40) + 210)
                End If
            ElseIf iPos = 5 Then
                iTemp3 = RecruitRandom.Next(1, 101)
                ' Centers are a fixed 79 on 5%, 80-82 on 85%, 83-85 on 9% and 86-88 on the single
                ' top roll. The tallest two bands share a 250-309 weight range. A position outside
                ' 1-5 matches no branch and leaves height and weight unset.
                If iTemp3 <= 5 Then
                    .Height = 79
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 220)
                ElseIf iTemp3 <= 90 Then
                    .Height = (Int(Rnd() * 3) + 80)
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 50) + 230)
                Else
                    If iTemp3 <= 99 Then
                        .Height = (Int(Rnd() * 3) + 83)
                    Else
                        .Height = (Int(Rnd() * 3) + 86)
                    End If
                    .SetDisplayHeight(Int(.Height / 12) & "-" & (.Height - Int(.Height / 12) * 12))
                    .Weight = (Int(Rnd() * 60) + 250)
                End If
            End If
        End With

        'generate ratings for offense and defense
        CreateRecruit1(cRecruit)
        ' Each position calls a different routine after the shared CreateRecruit1; the Else branch
        ' catches 5 and any other value.
        If iPos = 1 Then
            assignDunkPerimPref(cRecruit)
        ElseIf iPos = 2 Then
            r_setdef(cRecruit)
        ElseIf iPos = 3 Then
            SetRecruitRatings(cRecruit)
        ElseIf iPos = 4 Then
            GenerateSkills(cRecruit)
        Else
            GenerateRecruitStats(cRecruit)
        End If
        'determine the style of play the recruit tends to prefer
        Determine_Style(cRecruit)
        'have recruit age from current year until he is no longer in young classmen age
        If cRecruit.Year > 0 Then
            ' Aging runs once per Year before any valuation, so JUCO credits and stats reflect the
            ' aged ratings.
            For Temper2 = 1 To cRecruit.Year
                age_ManualPlayer(cRecruit)
            Next Temper2
        End If
        'determine the rating of the player for the year
        With cRecruit
            ' Credits value the index-1 ratings. In each of six categories, below 10 adds nothing,
            ' 10-29 adds 0.053 per point, and 30 is worth exactly 1.0. Above 30, each category
            ' adds its own slope, with scoring the steepest at 0.4143.
            playerValue = 0
            If .GetScoring(1) >= 30 Then
                playerValue = playerValue + (.GetScoring(1) - 29) * 0.4143 + 0.5857
            ElseIf .GetScoring(1) >= 10 Then
                playerValue = playerValue + (.GetScoring(1) - 10) * 0.053
            End If
            If .GetPassing(1) >= 30 Then
                playerValue = playerValue + (.GetPassing(1) - 29) * 0.1429 + 0.8571
            ElseIf .GetPassing(1) >= 10 Then
                playerValue = playerValue + (.GetPassing(1) - 10) * 0.053
            End If
            If .GetOReb(1) >= 30 Then
                playerValue = playerValue + (.GetOReb(1) - 29) * 0.05 + 0.95
            ElseIf .GetOReb(1) >= 10 Then
                playerValue = playerValue + (.GetOReb(1) - 10) * 0.053
            End If
            If .GetDReb(1) >= 30 Then
                playerValue = playerValue + (.GetDReb(1) - 29) * 0.1429 + 0.8571
            ElseIf .GetDReb(1) >= 10 Then
                playerValue = playerValue + (.GetDReb(1) - 10) * 0.053
            End If
            If .GetBlock(1) >= 30 Then
                playerValue = playerValue + (.GetBlock(1) - 29) * 0.0357 + 0.9643
            ElseIf .GetBlock(1) >= 10 Then
                playerValue = playerValue + (.GetBlock(1) - 10) * 0.053
            End If
            If .GetSteal(1) >= 30 Then
                playerValue = playerValue + (.GetSteal(1) - 29) * 0.0214 + 0.9786
            ElseIf .GetSteal(1) >= 10 Then
                playerValue = playerValue + (.GetSteal(1) - 10) * 0.053
            End If
            ' The summed category value is scaled by 82, and a defender rating of 85 or more adds
            ' a flat 200.
            playerValue = playerValue * 82
            If .GetDefender(1) >= 85 Then
                playerValue = playerValue + 200
            End If
            .Credits = Int(playerValue - 0)
            ' Totals of 400 or more lose 190, and lower totals are halved. For scoring 40 and the
            ' other five categories at 30: 5.143 + 5 = 10.143, times 82 gives 831, minus 190 gives
            ' 641. All six at 20 gives 3.18 × 82 = 260, halved to 130.
            If .Credits >= 400 Then
                .Credits = .Credits - 190
            Else
                .Credits = Int(.Credits * 0.5)
            End If

            ' The same formula applied to the index-2 ratings gives CreditsPot. It subtracts 390
            ' with no halving, so all six at 30 gives 492 - 390 = 102, and weak prospects go
            ' negative.
            playerValue = 0
            If .GetScoring(2) >= 30 Then
                playerValue = playerValue + (.GetScoring(2) - 29) * 0.4143 + 0.5857
            ElseIf .GetScoring(2) >= 10 Then
                playerValue = playerValue + (.GetScoring(2) - 10) * 0.053
            End If
            If .GetPassing(2) >= 30 Then
                playerValue = playerValue + (.GetPassing(2) - 29) * 0.1429 + 0.8571
            ElseIf .GetPassing(2) >= 10 Then
                playerValue = playerValue + (.GetPassing(2) - 10) * 0.053
            End If
            If .GetOReb(2) >= 30 Then
                playerValue = playerValue + (.GetOReb(2) - 29) * 0.05 + 0.95
            ElseIf .GetOReb(2) >= 10 Then
                playerValue = playerValue + (.GetOReb(2) - 10) * 0.053
            End If
            If .GetDReb(2) >= 30 Then
                playerValue = playerValue + (.GetDReb(2) - 29) * 0.1429 + 0.8571
            ElseIf .GetDReb(2) >= 10 Then
                playerValue = playerValue + (.GetDReb(2) - 10) * 0.053
            End If
            If .GetBlock(2) >= 30 Then
                playerValue = playerValue + (.GetBlock(2) - 29) * 0.0357 + 0.9643
            ElseIf .GetBlock(2) >= 10 Then
                playerValue = playerValue + (.GetBlock(2) - 10) * 0.053
            End If
            If .GetSteal(2) >= 30 Then
                playerValue = playerValue + (.GetSteal(2) - 29) * 0.0214 + 0.9786
            ElseIf .GetSteal(2) >= 10 Then
                playerValue = playerValue + (.GetSteal(2) - 10) * 0.053
            End If
            playerValue = playerValue * 82
            If .GetDefender(2) >= 85 Then
                playerValue = playerValue + 200
            End If
            .CreditsPot = Int(playerValue - 390)
        End With

        '1 = PG
        '2 = SG
        '3 = SF
        '4 = PF
        '5 = C
        With cRecruit
            ' PosFactor runs from -7 to 4, scaling each stat by 0.93 to 1.04. A fresh factor is
            ' drawn for each stat.
            Dim PosFactor As Int16 = Int(Rnd() * 12) - 7
            ' Each stat takes its rating from index 2, rounded down to the tens and jittered
            ' upward; scoring adds 1-10, and the other ratings add 1-5.
            Dim tempint As Int16 = Int(.GetScoring(2) / 10) * 10 + Int(Rnd() * 10) + 1
            ' Example: scoring 55 gives a tempint of 51-60. With tempint 55 and a Rnd term of 1.5,
            ' (43 × 0.25) + 1.5 + 8 = 20.25, before PosFactor scaling.
            .PPG = (1 + PosFactor / 100) * ((tempint - 12) * 0.25 + Rnd() * 3 + 8)

            PosFactor = Int(Rnd() * 12) - 7
            tempint = Int(.GetPassing(2) / 10) * 10 + Int(Rnd() * 5) + 1
            ' Point guards get a steeper slope plus a base of 1, so at equal passing they average
            ' more assists than other positions.
            If .Position = 1 Then
                'pg
                .APG = (1 + PosFactor / 100) * ((tempint - 17) * 0.16 + 1)
            Else
                .APG = (1 + PosFactor / 100) * ((tempint - 17) * 0.11)
            End If

            PosFactor = Int(Rnd() * 12) - 7
            ' Rebounding blends 30% offensive and 70% defensive. Int truncates each weighted part
            ' separately before the two are added.
            tempint = Int((Int(.GetOReb(2) / 10) * 10 + Int(Rnd() * 5) + 1) * 0.3) + Int((Int(.GetDReb(2) / 10) * 10 + Int(Rnd() * 5) + 1) * 0.7)
            If .Position <= 3 Then
                'pg,sg,sf
                .RPG = (1 + PosFactor / 100) * ((tempint - 22) * 0.175 + Rnd() * 2)
            Else
                'pf,c
                .RPG = (1 + PosFactor / 100) * ((tempint - 22) * 0.225 + Rnd() * 6)
            End If

            PosFactor = Int(Rnd() * 12) - 7
            tempint = Int(.GetBlock(2) / 10) * 10 + Int(Rnd() * 5) + 1
            ' Point guards are measured from 22 rather than 17, so they need 5 more block points
            ' to reach the same baseline. The Else branch gives positions above 3 more than double
            ' the slope.
            If .Position = 1 Then
                'pg
                .BPG = (1 + PosFactor / 100) * ((tempint - 22) * 0.05)
            ElseIf .Position <= 3 Then
                'sg,sf
                .BPG = (1 + PosFactor / 100) * ((tempint - 17) * 0.05)
            Else
                'pf.c
                .BPG = (1 + PosFactor / 100) * ((tempint - 17) * 0.11)
            End If

            PosFactor = Int(Rnd() * 12) - 7
            tempint = Int(.GetSteal(2) / 10) * 10 + Int(Rnd() * 5) + 1
            ' Steals use one formula for all positions.
            .SPG = (1 + PosFactor / 100) * ((tempint - 17) * 0.095)

            ' Ratings below each formula's baseline produce negative values, so every derived stat
            ' is floored at 0.
            If .PPG < 0 Then .PPG = 0
            If .APG < 0 Then .APG = 0
            If .RPG < 0 Then .RPG = 0
            If .BPG < 0 Then .BPG = 0
            If .SPG < 0 Then .SPG = 0
        End With

        'add this player to the list
        RecruitList.Add(cRecruit)
        'copy the data from the temp recruit into the actual recruit in the arraylist
        With RecruitList.Item(iSpot)
            ' Every listed field is copied from cRecruit into the list entry at index iSpot.
            ' Arrays go through their index ranges, 1 to 352 for the long per-index tables.
            .Qualified = cRecruit.Qualified
            .Signed = cRecruit.Signed
            For Temper2 = 1 To 352
                .SetScholarshipOffer(cRecruit.GetScholarshipOffer(Temper2), Temper2)
                .SetVisited(cRecruit.GetVisited(Temper2), Temper2)
            Next Temper2
            .Verbal = cRecruit.Verbal

            .FG3APG = cRecruit.FG3APG
            .FG3Percent = cRecruit.FG3Percent
            .APG = cRecruit.APG
            .BPG = cRecruit.BPG
            .FGAPG = cRecruit.FGAPG
            .FGPercent = cRecruit.FGPercent
            .FPG = cRecruit.FPG
            .FTPercent = cRecruit.FTPercent
            .GPA = cRecruit.GPA
            .MPG = cRecruit.MPG
            .PPG = cRecruit.PPG
            .RPG = cRecruit.RPG
            .SPG = cRecruit.SPG
            .TOPG = cRecruit.TOPG

            .Age = cRecruit.Age
            .SetAthletic(cRecruit.GetAthletic(1), 1)
            .SetAthletic(cRecruit.GetAthletic(2), 2)
            .SetBballIQ(cRecruit.GetBballIQ(1), 1)
            .SetBballIQ(cRecruit.GetBballIQ(2), 2)
            .SetBlock(cRecruit.GetBlock(1), 1)
            .SetBlock(cRecruit.GetBlock(2), 2)
            .CampAttend = cRecruit.CampAttend
            .CommittedTeam = cRecruit.CommittedTeam
            .Consistency = cRecruit.Consistency
            .SetDefender(cRecruit.GetDefender(1), 1)
            .SetDefender(cRecruit.GetDefender(2), 2)
            For Temper2 = 1 To 10
                .SetDefenseAware(cRecruit.GetDefenseAware(Temper2), Temper2)
            Next Temper2
            .SetDiscipline(cRecruit.GetDiscipline(1), 1)
            .SetDiscipline(cRecruit.GetDiscipline(2), 2)
            .SetDrawFoul(cRecruit.GetDrawFoul(1), 1)
            .SetDrawFoul(cRecruit.GetDrawFoul(2), 2)
            .SetDReb(cRecruit.GetDReb(1), 1)
            .SetDReb(cRecruit.GetDReb(2), 2)
            .Durability = cRecruit.Durability
            .SetFG3(cRecruit.GetFG3(1), 1)
            .SetFG3(cRecruit.GetFG3(2), 2)
            .SetFGD(cRecruit.GetFGD(1), 1)
            .SetFGD(cRecruit.GetFGD(2), 2)
            .SetFGI(cRecruit.GetFGI(1), 1)
            .SetFGI(cRecruit.GetFGI(2), 2)
            .SetFGJ(cRecruit.GetFGJ(1), 1)
            .SetFGJ(cRecruit.GetFGJ(2), 2)
            .SetFT(cRecruit.GetFT(1), 1)
            .SetFT(cRecruit.GetFT(2), 2)
            For Temper2 = 1 To 4
                .SetWSSNRank(cRecruit.GetWSSNRank(Temper2), Temper2)
                .SetWSSNRankLast(cRecruit.GetWSSNRankLast(Temper2), Temper2)
            Next Temper2
            .SetHandling(cRecruit.GetHandling(1), 1)
            .SetHandling(cRecruit.GetHandling(2), 2)
            .Height = cRecruit.Height
            For Temper2 = 1 To 352
                .SetInterest(cRecruit.GetInterest(Temper2), Temper2)
            Next Temper2
            For Temper2 = 1 To 2
                .SetNationalRank(cRecruit.GetNationalRank(Temper2), Temper2)
                .SetNationalRankLast(cRecruit.GetNationalRankLast(Temper2), Temper2)
            Next Temper2
            .NumParents = cRecruit.NumParents
            For Temper2 = 1 To 10
                .SetOffenseAware(cRecruit.GetOffenseAware(Temper2), Temper2)
            Next Temper2
            .SetOReb(cRecruit.GetOReb(1), 1)
            .SetOReb(cRecruit.GetOReb(2), 2)
            .ParentInfluence = cRecruit.ParentInfluence
            For Temper2 = 1 To 2
                .SetParentsSchools(cRecruit.GetParentsSchools(Temper2), Temper2)
            Next Temper2
            For Temper2 = 1 To 6
                .SetParentWants(cRecruit.GetParentWants(Temper2), Temper2)
            Next Temper2
            For Temper2 = 1 To 5
                .SetParentsTop(cRecruit.GetParentsTop(Temper2), Temper2)
            Next Temper2
            .ParentsWealth = cRecruit.ParentsWealth
            .SetPassing(cRecruit.GetPassing(1), 1)
            .SetPassing(cRecruit.GetPassing(2), 2)
            .Personality = cRecruit.Personality
            For Temper2 = 1 To 10
                .SetPlayerTop(cRecruit.GetPlayerTop(Temper2), Temper2)
            Next Temper2
            For Temper2 = 1 To 6
                .SetPlayerWants(cRecruit.GetPlayerWants(Temper2), Temper2)
            Next Temper2
            For Temper2 = 1 To 352
                .SetPointsSpent(cRecruit.GetPointsSpent(Temper2), Temper2)
                .SetBribes(cRecruit.GetBribes(Temper2), Temper2)
            Next Temper2
            .Popularity = cRecruit.Popularity
            .Position = cRecruit.Position
            .PrefDrive = cRecruit.PrefDrive
            .PrefDunk = cRecruit.PrefDunk
            .PrefJumper = cRecruit.PrefJumper
            .PrefPerim = cRecruit.PrefPerim
            .PrefPost = cRecruit.PrefPost
            For Temper2 = 1 To 2
                .SetRegionRank(cRecruit.GetRegionRank(Temper2), Temper2)
                .SetRegionRankLast(cRecruit.GetRegionRankLast(Temper2), Temper2)
            Next Temper2
            .SAT = cRecruit.SAT
            .SetScoring(cRecruit.GetScoring(1), 1)
            .SetScoring(cRecruit.GetScoring(2), 2)
            .SetSteal(cRecruit.GetSteal(1), 1)
            .SetSteal(cRecruit.GetSteal(2), 2)
            .Weight = cRecruit.Weight
            .WorkEthic = cRecruit.WorkEthic
            .Year = cRecruit.Year
            .Credits = cRecruit.Credits
            .CreditsPot = cRecruit.CreditsPot
            For Temper2 = 1 To 352
                .SetScoutedCredits(cRecruit.GetScoutedCredits(Temper2), Temper2)
            Next Temper2
            .SetDisplayHeight(cRecruit.GetDisplayHeight)
            .SetFirstName(cRecruit.GetFirstName)
            .SetHighSchool(cRecruit.GetHighSchool)
            .SetHomeState(cRecruit.GetHomeState)
            .SetHomeTown(cRecruit.GetHomeTown)
            .SetLastName(cRecruit.GetLastName)
            ' The photo is set only on the list entry, from sTemp as left by the accepted loop
            ' pass.
            .SetPhoto(sTemp)
        End With


    End Sub

End Module
