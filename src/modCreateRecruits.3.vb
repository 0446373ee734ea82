' Builds one random basketball recruit in a single routine. Band rolls pick a range for each
' hidden trait, and a uniform draw then lands inside that range. WorkEthic and the RecruitStars
' label choose the defender base, and Position shifts basketball IQ and scoring. The rolled
' scoring and defender then lower a season value held in the module fields mSeasonValue and
' positionStatScale. The routine then clears the recruiting records, draws the family and the
' parents' schools (matched to the home state through TeamList), and sets the parents' and
' player's wants from GPA and stars; band choices come from RecruitRandom and values inside a band
' from Rnd.
Partial Module modCreateRecruits
    ''' <summary>
    ''' Fills G's rolled attributes, value and recruiting state from RecruitStars, Position, GPA and home
    ''' state. Position, GPA and GetHomeState are only read here, so they must hold their final
    ''' values before the call. Later blocks read WorkEthic, scoring and defender written earlier in
    ''' this method, so the block order matters. R is reused as each band roll and as a loop
    ''' counter.
    ''' </summary>
    Private Sub CreateRecruit1(ByVal G As clsRecruit)
        ' tv is the defender base chosen from WorkEthic and RecruitStars; the final defender lands
        ' in tv..tv+9.
        Dim tv As Short
        ' tv2 is a per-position offset: first the basketball IQ penalty, then reassigned as the
        ' scoring offset.
        Dim tv2 As Short

        Dim R As Short
        With G
            ' Consistency bands out of 100: 1..2 gives 1..20, 3..5 gives 21..40, 6..18 gives
            ' 41..60, 19..85 (67%) gives 61..80 and 86..100 gives 80..99, so the top two ranges
            ' share 80.
            R = Int(RecruitRandom.Next(1, 101))
            If R <= 2 Then
                .Consistency = Int(Rnd() * 20 + 1)
            ElseIf R <= 5 Then
                .Consistency = Int(Rnd() * 20 + 21)
            ElseIf R <= 18 Then
                .Consistency = Int(Rnd() * 20 + 41)
            ElseIf R <= 85 Then
                .Consistency = Int(Rnd() * 20 + 61)
            Else
                .Consistency = Int(Rnd() * 20 + 80)
            End If

            ' Personality uses six bands: 1 gives 1..10, 2..5 gives 11..20, 6..20 gives 21..40,
            ' 21..70 gives 41..60, 71..90 gives 61..80 and 91..100 gives 80..99.
            R = Int(RecruitRandom.Next(1, 101))
            If R = 1 Then
                .Personality = Int(Rnd() * 10 + 1)
            ElseIf R <= 5 Then
                .Personality = Int(Rnd() * 10 + 11)
            ElseIf R <= 20 Then
                .Personality = Int(Rnd() * 20 + 21)
            ElseIf R <= 70 Then
                .Personality = Int(Rnd() * 20 + 41)
            ElseIf R <= 90 Then
                .Personality = Int(Rnd() * 20 + 61)
            Else
                .Personality = Int(Rnd() * 20 + 80)
            End If

            ' Durability skews high: 30% land in 80..99 and half in 61..80, with 1% at 1..20, 4%
            ' at 21..40 and 15% at 41..60.
            R = Int(RecruitRandom.Next(1, 101))
            If R <= 1 Then
                .Durability = Int(Rnd() * 20 + 1)
            ElseIf R <= 5 Then
                .Durability = Int(Rnd() * 20 + 21)
            ElseIf R <= 20 Then
                .Durability = Int(Rnd() * 20 + 41)
            ElseIf R <= 70 Then
                .Durability = Int(Rnd() * 20 + 61)
            Else
                .Durability = Int(Rnd() * 20 + 80)
            End If

            ' WorkEthic bands: 5% get 1..20, 15% get 21..40, 40% get 41..60, 35% get 61..80 and 5%
            ' get 80..99; it must be set before the defender block, which reads it.
            R = Int(RecruitRandom.Next(1, 101))
            If R <= 5 Then
                .WorkEthic = Int(Rnd() * 20 + 1)
            ElseIf R <= 20 Then
                .WorkEthic = Int(Rnd() * 20 + 21)
            ElseIf R <= 60 Then
                .WorkEthic = Int(Rnd() * 20 + 41)
            ElseIf R <= 95 Then
                .WorkEthic = Int(Rnd() * 20 + 61)
            Else
                .WorkEthic = Int(Rnd() * 20 + 80)
            End If

            ' Popularity depends only on RecruitStars: 4, 4.5 and 5 star give 70..94, 3 and 3.5 give 61..80,
            ' and 2 and 2.5 give 41..60.
            If RecruitStars = "4star" Or RecruitStars = "4.5star" Or RecruitStars = "5star" Then
                .Popularity = Int(Rnd() * 25 + 70)
            ElseIf RecruitStars = "3star" Or RecruitStars = "3.5star" Then
                .Popularity = Int(Rnd() * 20 + 61)
            ElseIf RecruitStars = "2star" Or RecruitStars = "2.5star" Then
                .Popularity = Int(Rnd() * 20 + 41)
            Else
                ' Every other label, including 1.5star, 1star and 0star, gets 21..40.
                .Popularity = Int(Rnd() * 20 + 21)
            End If

            ' R is now 1..10 and only breaks ties in the top three WorkEthic bands: R <= 4 (40%)
            ' or, in the 50..64 band, R <= 2 (20%) picks the higher base.
            R = Int(RecruitRandom.Next(1, 11))
            If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Then
                If .WorkEthic >= 80 Then
                    If R <= 4 Then tv = 85 Else tv = 75
                ElseIf .WorkEthic >= 65 Then
                    If R <= 4 Then tv = 75 Else tv = 70
                ElseIf .WorkEthic >= 50 Then
                    If R <= 2 Then tv = 70 Else tv = 65
                ElseIf .WorkEthic >= 40 Then
                    tv = 60
                ElseIf .WorkEthic >= 20 Then
                    tv = 55
                Else
                    tv = 45
                End If
            ElseIf RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                ' The 2 and 2.5 star bases sit 5 to 10 below the 3star-and-up bases; the 1 and 1.5
                ' star bases below sit exactly 10 below these.
                If .WorkEthic >= 80 Then
                    If R <= 4 Then tv = 75 Else tv = 70
                ElseIf .WorkEthic >= 65 Then
                    If R <= 4 Then tv = 70 Else tv = 65
                ElseIf .WorkEthic >= 50 Then
                    If R <= 2 Then tv = 65 Else tv = 60
                ElseIf .WorkEthic >= 40 Then
                    tv = 55
                ElseIf .WorkEthic >= 20 Then
                    tv = 50
                Else
                    tv = 40
                End If
            ElseIf RecruitStars = "1.5star" Or RecruitStars = "1star" Then
                If .WorkEthic >= 80 Then
                    If R <= 4 Then tv = 65 Else tv = 60
                ElseIf .WorkEthic >= 65 Then
                    If R <= 4 Then tv = 60 Else tv = 55
                ElseIf .WorkEthic >= 50 Then
                    If R <= 2 Then tv = 55 Else tv = 50
                ElseIf .WorkEthic >= 40 Then
                    tv = 45
                ElseIf .WorkEthic >= 20 Then
                    tv = 40
                Else
                    tv = 30
                End If
            Else
                ' The last branch serves 0star and any unmatched label: below WorkEthic 50 the
                ' base is flat at 20, and at 80 or more the higher base needs R <= 2 rather than R
                ' <= 4.
                If .WorkEthic >= 80 Then
                    If R <= 2 Then tv = 40 Else tv = 35
                ElseIf .WorkEthic >= 65 Then
                    If R <= 4 Then tv = 35 Else tv = 30
                ElseIf .WorkEthic >= 50 Then
                    If R <= 2 Then tv = 30 Else tv = 25
                Else
                    tv = 20
                End If
            End If

            ' Defender is stored in slot 2 as tv plus 0..9, which GetDefender(2) reads back below.
            ' Example: 3star, WorkEthic 82 and R = 3 give tv 85 and a defender of 85..94, which
            ' always triggers the value deduction further down.
            .SetDefender(Int(Rnd() * 10 + tv), 2)

            ' The IQ penalty is 0 for position 1, 4 for positions 2 and 3, 6 for position 4 and 10
            ' for position 5; any other Position leaves tv2 at its initial 0.
            If .Position = 1 Then
                tv2 = 0
            ElseIf .Position = 2 Then
                tv2 = 4
            ElseIf .Position = 3 Then
                tv2 = 4
            ElseIf .Position = 4 Then
                tv2 = 6
            ElseIf .Position = 5 Then
                tv2 = 10
            End If
            ' 5% of recruits get the wide IQ range 40..99 and the rest get 55..79, each minus the
            ' penalty; a position 5 wide roll lands in 30..89.
            R = Int(RecruitRandom.Next(1, 101))
            If R <= 5 Then
                .SetBballIQ(Int(Rnd() * 60) + 40 - tv2, 2)
            Else
                .SetBballIQ(Int(Rnd() * 25) + 55 - tv2, 2)
            End If

            ' mSeasonValue and positionStatScale are not locals, so they are zeroed first. An RecruitStars outside the ten
            ' labels below matches no Case, leaving mSeasonValue at 0 and scoring unset.
            mSeasonValue = 0 : positionStatScale = 0
            ' The scoring offset is subtracted, so position 2 gains 3 points while positions 1 and
            ' 5 lose 4 and 8.
            If .Position = 1 Then
                tv2 = 4
            ElseIf .Position = 2 Then
                tv2 = -3
            ElseIf .Position = 5 Then
                tv2 = 8
            Else
                tv2 = 0
            End If
            R = Int(RecruitRandom.Next(1, 101))
            Dim E As Short
            ' R >= 90 (11%) is the high scoring band, 6..89 (84%) the middle and 1..5 (5%) the
            ' low. The mSeasonValue range for each rating is the same in all three bands; only scoring
            ' changes. Some cases do not subtract tv2.
            If R >= 90 Then
                ' Example in the high band: a position 5 4star gets 70..79 minus 8, which is
                ' 62..71.
                Select Case RecruitStars
                    Case "5star"
                        .SetScoring(Int(Rnd() * 20 + 80 - tv2), 2)
                        ' For 5star, E sends 16% of recruits to the extended value range
                        ' 2340..3599; the rest get 2340..2999.
                        E = Int(Rnd() * 100) + 1
                        If E <= 16 Then
                            mSeasonValue = Int(Rnd() * 1260 + 2340)
                        Else
                            mSeasonValue = Int(Rnd() * 660 + 2340)
                        End If
                    ' Value ranges by label: 4.5star 2140..2338, 4star 1950..2138, 3.5star
                    ' 1600..1948, 3star 1250..1598, 2.5star 930..1248, 2star 630..928, 1.5star
                    ' 370..628, 1star 200..368 and 0star 200..328.
                    Case "4.5star"
                        .SetScoring(Int(Rnd() * 13 + 75 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 199 + 2140)
                    Case "4star"
                        .SetScoring(Int(Rnd() * 10 + 70 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 189 + 1950)
                    Case "3.5star"
                        .SetScoring(Int(Rnd() * 10 + 65 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1600)
                    Case "3star"
                        .SetScoring(Int(Rnd() * 10 + 60 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1250)
                    Case "2.5star"
                        .SetScoring(Int(Rnd() * 10 + 50 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 319 + 930)
                    Case "2star"
                        .SetScoring(Int(Rnd() * 5 + 45 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 299 + 630)
                    Case "1.5star"
                        .SetScoring(Int(Rnd() * 7 + 40 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 259 + 370)
                    Case "1star"
                        .SetScoring(Int(Rnd() * 12 + 30), 2)
                        mSeasonValue = Int(Rnd() * 169 + 200)
                    Case "0star"
                        .SetScoring(Int(Rnd() * 20 + 10), 2)
                        mSeasonValue = Int(Rnd() * 129 + 200)
                End Select
            ElseIf R > 5 Then
                Select Case RecruitStars
                    Case "5star"
                        .SetScoring(Int(Rnd() * 20 + 75 - tv2), 2)
                        E = Int(Rnd() * 100) + 1
                        If E <= 16 Then
                            mSeasonValue = Int(Rnd() * 1260 + 2340)
                        Else
                            mSeasonValue = Int(Rnd() * 660 + 2340)
                        End If
                    Case "4.5star"
                        .SetScoring(Int(Rnd() * 8 + 77 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 199 + 2140)
                    Case "4star"
                        .SetScoring(Int(Rnd() * 5 + 68 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 189 + 1950)
                    Case "3.5star"
                        .SetScoring(Int(Rnd() * 10 + 60 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1600)
                    Case "3star"
                        .SetScoring(Int(Rnd() * 8 + 55 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1250)
                    Case "2.5star"
                        .SetScoring(Int(Rnd() * 10 + 48 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 319 + 930)
                    Case "2star"
                        .SetScoring(Int(Rnd() * 5 + 42 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 299 + 630)
                    Case "1.5star"
                        .SetScoring(Int(Rnd() * 5 + 40 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 259 + 370)
                    Case "1star"
                        .SetScoring(Int(Rnd() * 10 + 30), 2)
                        mSeasonValue = Int(Rnd() * 169 + 200)
                    Case "0star"
                        .SetScoring(Int(Rnd() * 15 + 15), 2)
                        mSeasonValue = Int(Rnd() * 129 + 200)
                End Select
            Else
                ' In the low band every label from 2.5star down starts scoring at 30, so these
                ' labels differ only in spread and, for 2.5star, in the offset.
                Select Case RecruitStars
                    Case "5star"
                        .SetScoring(Int(Rnd() * 20 + 65 - tv2), 2)
                        E = Int(Rnd() * 100) + 1
                        If E <= 16 Then
                            mSeasonValue = Int(Rnd() * 1260 + 2340)
                        Else
                            mSeasonValue = Int(Rnd() * 660 + 2340)
                        End If
                    Case "4.5star"
                        .SetScoring(Int(Rnd() * 15 + 65 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 199 + 2140)
                    Case "4star"
                        .SetScoring(Int(Rnd() * 10 + 63 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 189 + 1950)
                    Case "3.5star"
                        .SetScoring(Int(Rnd() * 10 + 55 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1600)
                    Case "3star"
                        .SetScoring(Int(Rnd() * 10 + 50 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1250)
                    Case "2.5star"
                        .SetScoring(Int(Rnd() * 15 + 30 - tv2), 2)
                        mSeasonValue = Int(Rnd() * 319 + 930)
                    Case "2star"
                        .SetScoring(Int(Rnd() * 10 + 30), 2)
                        mSeasonValue = Int(Rnd() * 299 + 630)
                    Case "1.5star"
                        .SetScoring(Int(Rnd() * 8 + 30), 2)
                        mSeasonValue = Int(Rnd() * 259 + 370)
                    Case "1star"
                        .SetScoring(Int(Rnd() * 5 + 30), 2)
                        mSeasonValue = Int(Rnd() * 169 + 200)
                    Case "0star"
                        .SetScoring(Int(Rnd() * 15 + 10), 2)
                        mSeasonValue = Int(Rnd() * 129 + 200)
                End Select
            End If

            ' Dividing by 0.8 scales the value by 1.25 and truncates; for example, 2340 becomes
            ' 2925.
            mSeasonValue = Int(mSeasonValue / 0.8)
            ' Position 5 is cut after scaling: by a flat 200 above 3000, otherwise to 93%.
            ' Example: 2400 scales to exactly 3000, which is not above 3000, so it becomes 2790;
            ' 2500 scales to 3125 and becomes 2925.
            If .Position = 5 Then
                If mSeasonValue > 3000 Then
                    mSeasonValue = mSeasonValue - 200
                Else
                    mSeasonValue = Int(mSeasonValue * 0.93)
                End If
            End If
            ' The scoring deduction grows linearly from 0 at scoring 30 to 2460 at 100; scoring 65
            ' takes 1230. Nothing clamps the result, so a non-center 1star at 250 after scaling
            ' with scoring 41 ends at -136.
            If .GetScoring(2) >= 30 Then
                mSeasonValue = mSeasonValue - Int((.GetScoring(2) - 30) / 70 * 2460)
            Else
                mSeasonValue = mSeasonValue - 0
            End If

            ' A defender of 85 or more costs 200 plus 15 per point above 85; the highest reachable
            ' defender, 94, costs 335.
            If .GetDefender(2) >= 85 Then
                mSeasonValue = mSeasonValue - (200 + (.GetDefender(2) - 85) * 15)
            End If
            ' Worked example: 2600 becomes 3250, scoring 90 subtracts 2108 to give 1142, and
            ' defender 88 subtracts 245 to give 897. That gives 897/82, about 10.9, before
            ' conversion to positionStatScale's type.
            positionStatScale = mSeasonValue / 82

            ' Offense and defense awareness slots 1..10 are zeroed.
            For R = 1 To 10
                .SetOffenseAware(0, R)
                .SetDefenseAware(0, R)
            Next R

            ' Recruiting record slots 1 to 352 are cleared, so points, interest, scouting credits,
            ' bribes, offers and visits all start empty for this recruit.
            For R = 1 To 352
                .SetPointsSpent(0, R)
                .SetInterest(0, R)
                .SetScoutedCredits(0, R)
                .SetBribes(0, R)
                .SetScholarshipOffer(False, R)
                .SetVisited(False, R)
            Next R

            ' The recruit starts uncommitted, with no verbal and not signed, but marked as
            ' qualified.
            .Verbal = False
            .Qualified = True
            .Signed = False
            .CommittedTeam = 0

            ' Current and previous ranks are both zeroed: four WSSN slots, then two each for
            ' region and national.
            For R = 1 To 4
                .SetWSSNRank(0, R)
                .SetWSSNRankLast(0, R)
            Next R

            For R = 1 To 2
                .SetRegionRank(0, R)
                .SetRegionRankLast(0, R)
                .SetNationalRank(0, R)
                .SetNationalRankLast(0, R)
            Next R

            ' ParentsTop has five slots and PlayerTop ten; all start at 0.
            For R = 1 To 5
                .SetParentsTop(0, R)
            Next R

            For R = 1 To 10
                .SetPlayerTop(0, R)
            Next R

            ' 87% of recruits have two parents; only that branch can give the second parent a
            ' school.
            R = RecruitRandom.Next(1, 101)
            If R <= 87 Then
                .NumParents = 2
                ' Two-parent wealth shares: 1 12%, 2 15%, 3 14%, 4 12%, 5 11%, 6 8%, 7 6%, 8 5%, 9
                ' 14%, 10 3%. R covers 1..100, so the last test always holds.
                R = Int(100 * Rnd()) + 1
                If R <= 12 Then
                    .ParentsWealth = 1
                ElseIf R <= 27 Then
                    .ParentsWealth = 2
                ElseIf R <= 41 Then
                    .ParentsWealth = 3
                ElseIf R <= 53 Then
                    .ParentsWealth = 4
                ElseIf R <= 64 Then
                    .ParentsWealth = 5
                ElseIf R <= 72 Then
                    .ParentsWealth = 6
                ElseIf R <= 78 Then
                    .ParentsWealth = 7
                ElseIf R <= 83 Then
                    .ParentsWealth = 8
                ElseIf R <= 97 Then
                    .ParentsWealth = 9
                ElseIf R <= 100 Then
                    .ParentsWealth = 10
                End If
                ' The school chance grows with wealth: R is 1..70 plus 6 per wealth level and must
                ' reach 60, so 11 + 6 × wealth of the 70 outcomes pass. That is about 24% at
                ' wealth 1, 59% at wealth 5 and every outcome at wealth 10.
                R = Int(Rnd() * 70) + 1 + .ParentsWealth * 6
                If R >= 60 Then
                    R = Int(Rnd() * 100) + 1
                    If R <= 30 Then
                        ' 30% of parents with a school get any team from 1 to League.NumTeams.
                        .SetParentsSchools(Int(Rnd() * League.NumTeams) + 1, 1)
                    Else
                        Dim found As Boolean = False
                        Dim cx As Short = 0
                        ' Otherwise random teams are drawn until one shares the recruit's home
                        ' state. cx caps this at 1000 draws, and the thousandth draw is accepted
                        ' whatever its state, so the loop ends even when no team is in that state.
                        Do While found = False
                            cx = cx + 1
                            R = Int(Rnd() * League.NumTeams) + 1
                            If TeamList.Item(R).GetState = .GetHomeState Or cx >= 1000 Then
                                found = True
                                .SetParentsSchools(R, 1)
                            End If
                        Loop
                    End If
                Else
                    ' 0 marks no school; the second parent's test GetParentsSchools(1) > 0 relies
                    ' on it.
                    .SetParentsSchools(0, 1)
                End If
                R = Int(Rnd() * 70) + 1 + .ParentsWealth * 6
                If R >= 60 Then
                    R = Int(Rnd() * 100) + 1
                    If R <= 30 Then
                        .SetParentsSchools(Int(Rnd() * League.NumTeams) + 1, 2)
                    ElseIf R <= 50 And .GetParentsSchools(1) > 0 Then
                        .SetParentsSchools(.GetParentsSchools(1), 2)
                    Else
                        Dim found As Boolean = False
                        Dim cx As Short = 0
                        Do While found = False
                            cx = cx + 1
                            R = Int(Rnd() * League.NumTeams) + 1
                            If TeamList.Item(R).GetState = .GetHomeState Or cx >= 1000 Then
                                found = True
                                .SetParentsSchools(R, 2)
                            End If
                        Loop
                    End If
                Else
                    .SetParentsSchools(0, 2)
                End If
            Else
                ' A single parent rolls wealth only up to 8: 1 15%, 2 18%, 3 17%, 4 to 7 11% each,
                ' 8 6%.
                .NumParents = 1
                R = Int(100 * Rnd()) + 1
                If R <= 15 Then
                    .ParentsWealth = 1
                ElseIf R <= 33 Then
                    .ParentsWealth = 2
                ElseIf R <= 50 Then
                    .ParentsWealth = 3
                ElseIf R <= 61 Then
                    .ParentsWealth = 4
                ElseIf R <= 72 Then
                    .ParentsWealth = 5
                ElseIf R <= 83 Then
                    .ParentsWealth = 6
                ElseIf R <= 94 Then
                    .ParentsWealth = 7
                ElseIf R <= 100 Then
                    .ParentsWealth = 8
                End If
                R = Int(Rnd() * 70) + 1 + .ParentsWealth * 6
                If R >= 60 Then
                    R = Int(Rnd() * 100) + 1
                    If R <= 30 Then
                        .SetParentsSchools(Int(Rnd() * League.NumTeams) + 1, 1)
                    Else
                        Dim found As Boolean = False
                        Dim cx As Short = 0
                        Do While found = False
                            cx = cx + 1
                            R = Int(Rnd() * League.NumTeams) + 1
                            If TeamList.Item(R).GetState = .GetHomeState Or cx >= 1000 Then
                                found = True
                                .SetParentsSchools(R, 1)
                            End If
                        Loop
                    End If
                Else
                    .SetParentsSchools(0, 1)
                End If
                ' Slot 2 is cleared because there is no second parent.
                .SetParentsSchools(0, 2)
            End If

            ' ParentInfluence shares: 5 3%, 4 7%, 3 20%, 2 55%, 1 15%.
            R = RecruitRandom.Next(1, 101)
            If R <= 3 Then
                .ParentInfluence = 5
            ElseIf R <= 10 Then
                .ParentInfluence = 4
            ElseIf R <= 30 Then
                .ParentInfluence = 3
            ElseIf R <= 85 Then
                .ParentInfluence = 2
            Else
                .ParentInfluence = 1
            End If

            ' Parent wants slot 1 rises with GPA: 6..10 at 3.5 or more, then 5..9, 4..8 and 3..7,
            ' and 1..6 below 2.0.
            If .GPA >= 3.5 Then
                .SetParentWants(Int(Rnd() * 5) + 6, 1)
            ElseIf .GPA >= 3 Then
                .SetParentWants(Int(Rnd() * 5) + 5, 1)
            ElseIf .GPA >= 2.5 Then
                .SetParentWants(Int(Rnd() * 5) + 4, 1)
            ElseIf .GPA >= 2 Then
                .SetParentWants(Int(Rnd() * 5) + 3, 1)
            Else
                .SetParentWants(Int(Rnd() * 6) + 1, 1)
            End If

            ' Slots 2, 4 and 6 follow the label. The last branch takes 1.5star, 1star, 0star and
            ' any unmatched label, and there slot 2 is only 1..2.
            If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Then
                .SetParentWants(Int(Rnd() * 5) + 6, 2)
                .SetParentWants(Int(Rnd() * 4) + 7, 4)
                .SetParentWants(Int(Rnd() * 4) + 7, 6)
            ElseIf RecruitStars = "3.5star" Or RecruitStars = "3star" Then
                .SetParentWants(Int(Rnd() * 5) + 3, 2)
                .SetParentWants(Int(Rnd() * 5) + 4, 4)
                .SetParentWants(Int(Rnd() * 5) + 4, 6)
            ElseIf RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                .SetParentWants(Int(Rnd() * 5) + 1, 2)
                .SetParentWants(Int(Rnd() * 8) + 1, 4)
                .SetParentWants(Int(Rnd() * 8) + 1, 6)
            Else
                .SetParentWants(Int(Rnd() * 2) + 1, 2)
                .SetParentWants(Int(Rnd() * 8) + 1, 4)
                .SetParentWants(Int(Rnd() * 8) + 1, 6)
            End If

            ' Slot 3 ignores stars: 5% get 7..9, 20% 6..10, 35% 4..7, 35% 3..6 and 5% 1..5.
            R = RecruitRandom.Next(1, 101)
            If R <= 5 Then
                .SetParentWants(Int(Rnd() * 3) + 7, 3)
            ElseIf R <= 25 Then
                .SetParentWants(Int(Rnd() * 5) + 6, 3)
            ElseIf R <= 60 Then
                .SetParentWants(Int(Rnd() * 4) + 4, 3)
            ElseIf R <= 95 Then
                .SetParentWants(Int(Rnd() * 4) + 3, 3)
            Else
                .SetParentWants(Int(Rnd() * 5) + 1, 3)
            End If

            R = RecruitRandom.Next(1, 101)
            ' For 3star and up, slot 5 is 1..10 on R <= 10, 8..10 on R >= 90 and 4..8 otherwise.
            ' Lower labels test R <= 5 and R >= 10, so 91% of them land in 8..10 and only R 6..9
            ' gives 4..8.
            If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Then
                If R <= 10 Then
                    .SetParentWants(Int(Rnd() * 10) + 1, 5)
                ElseIf R >= 90 Then
                    .SetParentWants(Int(Rnd() * 3) + 8, 5)
                Else
                    .SetParentWants(Int(Rnd() * 5) + 4, 5)
                End If
            Else
                If R <= 5 Then
                    .SetParentWants(Int(Rnd() * 10) + 1, 5)
                ElseIf R >= 10 Then
                    .SetParentWants(Int(Rnd() * 3) + 8, 5)
                Else
                    .SetParentWants(Int(Rnd() * 5) + 4, 5)
                End If
            End If

            ' Player wants slot 1 follows GPA in opposite ways. For 2star and up its top shrinks
            ' as GPA drops, from 1..6 down to 1..2. Lower labels get higher ranges: 6..10 at 3.5
            ' or more, then 5..9, 3..6 and 2..5, down to 1..3 below 2.0.
            If .GPA >= 3.5 Then
                If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Or RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                    .SetPlayerWants(Int(Rnd() * 6) + 1, 1)
                Else
                    .SetPlayerWants(Int(Rnd() * 5) + 6, 1)
                End If
            ElseIf .GPA >= 3 Then
                If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Or RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                    .SetPlayerWants(Int(Rnd() * 5) + 1, 1)
                Else
                    .SetPlayerWants(Int(Rnd() * 5) + 5, 1)
                End If
            ElseIf .GPA >= 2.5 Then
                If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Or RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                    .SetPlayerWants(Int(Rnd() * 4) + 1, 1)
                Else
                    .SetPlayerWants(Int(Rnd() * 4) + 3, 1)
                End If
            ElseIf .GPA >= 2 Then
                If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Or RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                    .SetPlayerWants(Int(Rnd() * 3) + 1, 1)
                Else
                    .SetPlayerWants(Int(Rnd() * 4) + 2, 1)
                End If
            Else
                If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Or RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                    .SetPlayerWants(Int(Rnd() * 2) + 1, 1)
                Else
                    .SetPlayerWants(Int(Rnd() * 3) + 1, 1)
                End If
            End If
            ' Player slots 2, 4 and 6 by label: 4star and up get 9..10, 5..10, 6..10; 3 and 3.5
            ' star 7..10, 4..9, 5..10; 2 and 2.5 star 4..7, 3..9, 3..8; lower labels 1..3, 2..9,
            ' 2..8.
            If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Then
                .SetPlayerWants(Int(Rnd() * 2) + 9, 2)
                .SetPlayerWants(Int(Rnd() * 6) + 5, 4)
                .SetPlayerWants(Int(Rnd() * 5) + 6, 6)
            ElseIf RecruitStars = "3.5star" Or RecruitStars = "3star" Then
                .SetPlayerWants(Int(Rnd() * 4) + 7, 2)
                .SetPlayerWants(Int(Rnd() * 6) + 4, 4)
                .SetPlayerWants(Int(Rnd() * 6) + 5, 6)
            ElseIf RecruitStars = "2.5star" Or RecruitStars = "2star" Then
                .SetPlayerWants(Int(Rnd() * 4) + 4, 2)
                .SetPlayerWants(Int(Rnd() * 7) + 3, 4)
                .SetPlayerWants(Int(Rnd() * 6) + 3, 6)
            Else
                .SetPlayerWants(Int(Rnd() * 3) + 1, 2)
                .SetPlayerWants(Int(Rnd() * 8) + 2, 4)
                .SetPlayerWants(Int(Rnd() * 7) + 2, 6)
            End If

            ' Slot 3 is mostly low: 60% get 1..5, 15% 3..6, 15% 4..7, 8% 6..10 and 2% 7..9.
            R = RecruitRandom.Next(1, 101)
            If R <= 2 Then
                .SetPlayerWants(Int(Rnd() * 3) + 7, 3)
            ElseIf R <= 10 Then
                .SetPlayerWants(Int(Rnd() * 5) + 6, 3)
            ElseIf R <= 25 Then
                .SetPlayerWants(Int(Rnd() * 4) + 4, 3)
            ElseIf R <= 40 Then
                .SetPlayerWants(Int(Rnd() * 4) + 3, 3)
            Else
                .SetPlayerWants(Int(Rnd() * 5) + 1, 3)
            End If

            R = RecruitRandom.Next(1, 101)
            ' Slot 5 for 3star and up: 25% get 1..10, 16% get 8..10 (R >= 85) and 59% get 5..8.
            ' Lower labels: 5% get 1..10, 86% get 8..10 (R >= 15) and 9% get 5..8.
            If RecruitStars = "5star" Or RecruitStars = "4.5star" Or RecruitStars = "4star" Or RecruitStars = "3.5star" Or RecruitStars = "3star" Then
                If R <= 25 Then
                    .SetPlayerWants(Int(Rnd() * 10) + 1, 5)
                ElseIf R >= 85 Then
                    .SetPlayerWants(Int(Rnd() * 3) + 8, 5)
                Else
                    .SetPlayerWants(Int(Rnd() * 4) + 5, 5)
                End If
            Else
                If R <= 5 Then
                    .SetPlayerWants(Int(Rnd() * 10) + 1, 5)
                ElseIf R >= 15 Then
                    .SetPlayerWants(Int(Rnd() * 3) + 8, 5)
                Else
                    .SetPlayerWants(Int(Rnd() * 4) + 5, 5)
                End If
            End If

            .CampAttend = 0
        End With

        ' Per-game and shooting percentage stats are all reset to 0, so the recruit starts with an
        ' empty stat line.
        G.PPG = 0 : G.APG = 0 : G.RPG = 0 : G.BPG = 0
        G.SPG = 0 : G.TOPG = 0 : G.FPG = 0 : G.MPG = 0
        G.FGAPG = 0 : G.FGPercent = 0 : G.FTPercent = 0
        G.FG3Percent = 0 : G.FG3APG = 0
    End Sub
End Module
