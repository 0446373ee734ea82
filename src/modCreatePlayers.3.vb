' Builds the hidden ratings of a randomly generated basketball player from two inputs held in
' module fields: the star tier string in PlayerStar and the position already set on CurrentPlayer.
' Percentile rolls place consistency, personality, durability and work ethic into fixed 20-point
' bands, and the star tier sets playing time and popularity. Defense then depends on both tier and
' work ethic, IQ on position, and scoring on tier and position. A season value is drawn from the
' tier, scaled, and reduced for centers, high scoring and high defense. Results go into
' mSeasonValue and mPerGameValue rather than being returned.
Partial Module modCreatePlayers

    ''' <summary>
    ''' Shared state: ApplyAttributesToRandomPlayers reads and writes this player through a With
    ''' block, so it must refer to a live clsPlayer or the first member access throws
    ''' NullReferenceException.
    ''' </summary>
    Dim CurrentPlayer As clsPlayer
    ''' <summary>
    ''' PlayerStar has to be one of the exact strings tested below, such as "4.5star" or "sub0star".
    ''' </summary>
    Dim PlayerStar As String, mSeasonValue As Integer, mPerGameValue As Double
    ''' <summary>
    ''' Fills CurrentPlayer's hidden ratings from PlayerStar and Position and sets mSeasonValue and
    ''' mPerGameValue; CurrentPlayer and PlayerStar must be set before the call.
    ''' </summary>
    Private Sub ApplyAttributesToRandomPlayers()

        ' All six locals are Short and start at 0. roll is reused for each trait's percentile and
        ' then as a 1-10 tier roll, and positionAdjust is reused with different meanings for IQ
        ' and for scoring.
        Dim defenseBase, index, positionAdjust, roll, roll2, roll3 As Short

        ' Every member reference below applies to CurrentPlayer.
        With CurrentPlayer
            .Declaring = False

            'randomly assign consistency rating
            roll = Int(100 * Rnd() + 1)
            ' roll is 1-100, so the bands are 1-2 (2%) for 1-20, 3-5 (3%) for 21-40, 6-18 (13%)
            ' for 41-60, 19-85 (67%) for 61-80 and 86-100 (15%) for 80-99; Int of Rnd()*20 gives
            ' 0-19, which is why each band spans 20 values.
            If roll <= 2 Then
                'Consistency
                .Consistency = Int(Rnd() * 20 + 1)
            ElseIf roll <= 5 Then
                'Consistency
                .Consistency = Int(Rnd() * 20 + 21)
            ElseIf roll <= 18 Then
                'Consistency
                .Consistency = Int(Rnd() * 20 + 41)
            ElseIf roll <= 85 Then
                'Consistency
                .Consistency = Int(Rnd() * 20 + 61)
            Else
                'Consistency
                .Consistency = Int(Rnd() * 20 + 80)
            End If

            'randomly assign personality scale
            roll = Int(100 * Rnd() + 1)
            ' Personality weights are 1% for 1-10, 4% for 11-20, 15% for 21-40, 50% for 41-60, 20%
            ' for 61-80 and 10% for 80-99.
            If roll = 1 Then
                .Personality = Int(Rnd() * 10 + 1)
            ElseIf roll <= 5 Then
                .Personality = Int(Rnd() * 10 + 11)
            ElseIf roll <= 20 Then
                .Personality = Int(Rnd() * 20 + 21)
            ElseIf roll <= 70 Then
                .Personality = Int(Rnd() * 20 + 41)
            ElseIf roll <= 90 Then
                .Personality = Int(Rnd() * 20 + 61)
            Else
                .Personality = Int(Rnd() * 20 + 80)
            End If

            'randomly assign Durability rating
            roll = Int(100 * Rnd() + 1)
            ' Durability weights are 1% for 1-20, 4% for 21-40, 15% for 41-60, 50% for 61-80 and
            ' 30% for 80-99, so durable players are the most common high band of the four traits.
            If roll <= 1 Then
                'Durability
                .Durability = Int(Rnd() * 20 + 1)
            ElseIf roll <= 5 Then
                'Durability
                .Durability = Int(Rnd() * 20 + 21)
            ElseIf roll <= 20 Then
                'Durability
                .Durability = Int(Rnd() * 20 + 41)
            ElseIf roll <= 70 Then
                'Durability
                .Durability = Int(Rnd() * 20 + 61)
            Else
                'Durability
                .Durability = Int(Rnd() * 20 + 80)
            End If


            'randomly assign workethic rating
            roll = Int(100 * Rnd() + 1)
            ' WorkEthic must be set before the defense section, which keys its base on thresholds
            ' of 80, 65, 50, 40 and 20. Weights are 5% for 1-20, 15% for 21-40, 40% for 41-60, 35%
            ' for 61-80 and 5% for 80-99.
            If roll <= 5 Then
                'workethic
                .WorkEthic = Int(Rnd() * 20 + 1)
            ElseIf roll <= 20 Then
                'workethic
                .WorkEthic = Int(Rnd() * 20 + 21)
            ElseIf roll <= 60 Then
                'workethic
                .WorkEthic = Int(Rnd() * 20 + 41)
            ElseIf roll <= 95 Then
                'workethic
                .WorkEthic = Int(Rnd() * 20 + 61)
            Else
                'workethic
                .WorkEthic = Int(Rnd() * 20 + 80)
            End If

            'randomly assign playing time and popularity rating based on prestige rating
            If PlayerStar = "4star" Or PlayerStar = "4.5star" Or PlayerStar = "5star" Then
                'randomly assign playing time rating
                .PlayingTime = Int(Rnd() * 20 + 71)

                'popularity
                .Popularity = Int(Rnd() * 25 + 70)

            ElseIf PlayerStar = "3star" Or PlayerStar = "3.5star" Then
                'randomly assign playing time rating
                .PlayingTime = Int(Rnd() * 30 + 41)

                'popularity
                .Popularity = Int(Rnd() * 20 + 61)

            ElseIf PlayerStar = "2star" Or PlayerStar = "2.5star" Then
                'randomly assign playing time rating
                .PlayingTime = Int(Rnd() * 20 + 21)

                'popularity
                .Popularity = Int(Rnd() * 20 + 41)
            Else
                'randomly assign playing time rating
                .PlayingTime = Int(Rnd() * 40 + 1)

                'popularity
                .Popularity = Int(Rnd() * 20 + 21)

            End If
            ' A fresh 1-10 roll picks between the two bases inside each work-ethic band: roll <= 4
            ' is a 40% chance and roll <= 2 a 20% chance of the higher base.
            roll = Int(Rnd() * 10) + 1

            'randomly assign defense rating
            If PlayerStar = "5star" Or PlayerStar = "4.5star" Or PlayerStar = "4star" Or PlayerStar = "3.5star" Or PlayerStar = "3star" Then
                ' Top tiers (3 to 5 star). Example: WorkEthic 85 with roll 3 gives base 85, so the
                ' defender rating lands in 85-94 and triggers the value penalty further down.
                If .WorkEthic >= 80 Then
                    If roll <= 4 Then
                        defenseBase = 85
                    Else
                        defenseBase = 75
                    End If
                ElseIf .WorkEthic >= 65 Then
                    If roll <= 4 Then
                        defenseBase = 75
                    Else
                        defenseBase = 70
                    End If
                ElseIf .WorkEthic >= 50 Then
                    If roll <= 2 Then
                        defenseBase = 70
                    Else
                        defenseBase = 65
                    End If
                ElseIf .WorkEthic >= 40 Then
                    defenseBase = 60
                ElseIf .WorkEthic >= 20 Then
                    defenseBase = 55
                Else
                    defenseBase = 45
                End If
            ElseIf PlayerStar = "2.5star" Or PlayerStar = "2star" Then
                ' The 2 and 2.5 star bands run 5 points below the top tiers at the upper
                ' work-ethic levels, down to a floor of 40.
                If .WorkEthic >= 80 Then
                    If roll <= 4 Then
                        defenseBase = 75
                    Else
                        defenseBase = 70
                    End If
                ElseIf .WorkEthic >= 65 Then
                    If roll <= 4 Then
                        defenseBase = 70
                    Else
                        defenseBase = 65
                    End If
                ElseIf .WorkEthic >= 50 Then
                    If roll <= 2 Then
                        defenseBase = 65
                    Else
                        defenseBase = 60
                    End If
                ElseIf .WorkEthic >= 40 Then
                    defenseBase = 55
                ElseIf .WorkEthic >= 20 Then
                    defenseBase = 50
                Else
                    defenseBase = 40
                End If

            ElseIf PlayerStar = "1.5star" Or PlayerStar = "1star" Then
                ' The 1 and 1.5 star bands sit another 10 points lower than the 2-star bands, down
                ' to a floor of 30.
                If .WorkEthic >= 80 Then
                    If roll <= 4 Then
                        defenseBase = 65
                    Else
                        defenseBase = 60
                    End If
                ElseIf .WorkEthic >= 65 Then
                    If roll <= 4 Then
                        defenseBase = 60
                    Else
                        defenseBase = 55
                    End If
                ElseIf .WorkEthic >= 50 Then
                    If roll <= 2 Then
                        defenseBase = 55
                    Else
                        defenseBase = 50
                    End If
                ElseIf .WorkEthic >= 40 Then
                    defenseBase = 45
                ElseIf .WorkEthic >= 20 Then
                    defenseBase = 40
                Else
                    defenseBase = 30
                End If

            ElseIf PlayerStar = "0star" Then
                ' "0star" has no 40 or 20 thresholds; any WorkEthic below 50 gives base 20.
                If .WorkEthic >= 80 Then
                    If roll <= 2 Then
                        defenseBase = 40
                    Else
                        defenseBase = 35
                    End If
                ElseIf .WorkEthic >= 65 Then
                    If roll <= 4 Then
                        defenseBase = 35
                    Else
                        defenseBase = 30
                    End If
                ElseIf .WorkEthic >= 50 Then
                    If roll <= 2 Then
                        defenseBase = 30
                    Else
                        defenseBase = 25
                    End If
                Else
                    defenseBase = 20
                End If
            Else
                ' Reached by "sub0star" and by any string not tested above. Only WorkEthic 60 or
                ' more can lift the base above 20.
                If .WorkEthic >= 60 Then
                    If roll <= 2 Then
                        defenseBase = 30
                    Else
                        defenseBase = 25
                    End If
                Else
                    defenseBase = 20
                End If
            End If
            ' Adds 0-9 to the base, so the stored defender rating is defenseBase through
            ' defenseBase+9. GetDefender(2) reads the same slot back for the value penalty.
            .SetDefender(Int(Rnd() * 10 + defenseBase), 2)

            'bball IQ
            If (.Position = 1) Then
                ' IQ is lowered by position: 0 for 1, 4 for 2 and 3, 6 for 4 and 10 for 5. Any
                ' other position leaves the local at its initial 0.
                positionAdjust = 0
            ElseIf (.Position = 2) Then
                positionAdjust = 4
            ElseIf (.Position = 3) Then
                positionAdjust = 4
            ElseIf (.Position = 4) Then
                positionAdjust = 6
            ElseIf (.Position = 5) Then
                positionAdjust = 10
            End If
            ' A 5% roll (1-5) gives a wide range of 40-99 before adjustment; otherwise 55-79. A
            ' position 5 player therefore gets 30-89 or 45-69.
            roll2 = Int(Rnd() * 100) + 1
            If (roll2 <= 5) Then
                .SetBballIQ(Int(Rnd() * 60) + 40 - positionAdjust, 2)
            Else
                .SetBballIQ(Int(Rnd() * 25) + 55 - positionAdjust, 2)
            End If


            ' Reset so that a PlayerStar matching no Case below leaves the season value at 0 going
            ' into the adjustments.
            mSeasonValue = 0
            mPerGameValue = 0
            ' Reused as a scoring adjustment that is subtracted: position 1 loses 4, position 5
            ' loses 8, and position 2 gains 3 because of the negative value. The 1star, 0star and
            ' sub0star cases, and the low-band 2star and 1.5star cases, ignore it.
            If .Position = 1 Then
                positionAdjust = 4
            ElseIf .Position = 2 Then
                positionAdjust = -3
            ElseIf .Position = 5 Then
                positionAdjust = 8
            Else
                positionAdjust = 0
            End If


            ' Three scoring bands: 90-100 (11%) is the high band, 6-89 (84%) the usual band and
            ' 1-5 (5%) the low band. Only the scoring range changes between bands; each tier's
            ' season value range is the same in all three.
            roll2 = Int(Rnd() * 100) + 1
            If roll2 >= 90 Then
                Select Case PlayerStar
                    Case "5star"
                        ' Example: a position 5 player in this band scores 80+0-8=72 up to
                        ' 80+19-8=91.
                        .SetScoring(Int(Rnd() * 20 + 80 - positionAdjust), 2)
                        roll3 = Int(Rnd() * 100) + 1
                        ' 16% of 5-star players draw from 2340-3599 instead of 2340-2999.
                        If roll3 <= 16 Then
                            mSeasonValue = Int(Rnd() * 1260 + 2340)
                        Else
                            mSeasonValue = Int(Rnd() * 660 + 2340)
                        End If

                    Case "4.5star"
                        ' Example: a position 1 player here scores Int(0..12.99 + 71), which is
                        ' 71-83.
                        .SetScoring(Int(Rnd() * 13 + 75 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 199 + 2140)

                    Case "4star"
                        .SetScoring(Int(Rnd() * 10 + 70 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 189 + 1950)

                    Case "3.5star"
                        .SetScoring(Int(Rnd() * 10 + 65 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1600)

                    Case "3star"
                        .SetScoring(Int(Rnd() * 10 + 60 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1250)

                    Case "2.5star"
                        .SetScoring(Int(Rnd() * 10 + 50 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 319 + 930)

                    Case "2star"
                        .SetScoring(Int(Rnd() * 5 + 45 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 299 + 630)

                    Case "1.5star"
                        .SetScoring(Int(Rnd() * 7 + 40 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 259 + 370)

                    Case "1star"
                        .SetScoring(Int(Rnd() * 12 + 30), 2)
                        mSeasonValue = Int(Rnd() * 169 + 200)

                    Case "0star"
                        .SetScoring(Int(Rnd() * 20 + 10), 2)
                        mSeasonValue = Int(Rnd() * 129 + 200)

                    Case "sub0star"
                        .SetScoring(Int(Rnd() * 10 + 10), 2)
                        mSeasonValue = Int(Rnd() * 89 + 100)
                End Select

            ElseIf roll2 > 5 Then
                ' Usual band, reached for roll2 of 6-89.
                Select Case PlayerStar
                    Case "5star"
                        .SetScoring(Int(Rnd() * 20 + 75 - positionAdjust), 2)
                        roll3 = Int(Rnd() * 100) + 1
                        If roll3 <= 16 Then
                            mSeasonValue = Int(Rnd() * 1260 + 2340)
                        Else
                            mSeasonValue = Int(Rnd() * 660 + 2340)
                        End If

                    Case "4.5star"
                        .SetScoring(Int(Rnd() * 8 + 77 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 199 + 2140)

                    Case "4star"
                        .SetScoring(Int(Rnd() * 5 + 68 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 189 + 1950)

                    Case "3.5star"
                        .SetScoring(Int(Rnd() * 10 + 60 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1600)

                    Case "3star"
                        .SetScoring(Int(Rnd() * 8 + 55 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1250)

                    Case "2.5star"
                        .SetScoring(Int(Rnd() * 10 + 48 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 319 + 930)

                    Case "2star"
                        .SetScoring(Int(Rnd() * 5 + 42 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 299 + 630)

                    Case "1.5star"
                        .SetScoring(Int(Rnd() * 5 + 40 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 259 + 370)

                    Case "1star"
                        .SetScoring(Int(Rnd() * 10 + 30), 2)
                        mSeasonValue = Int(Rnd() * 169 + 200)

                    Case "0star"
                        .SetScoring(Int(Rnd() * 15 + 15), 2)
                        mSeasonValue = Int(Rnd() * 129 + 200)

                    Case "sub0star"
                        .SetScoring(Int(Rnd() * 10 + 10), 2)
                        mSeasonValue = Int(Rnd() * 89 + 100)

                End Select
            Else
                ' Low band, reached for roll2 of 1-5; most tiers drop 5-20 points of scoring
                ' compared with the usual band.
                Select Case PlayerStar
                    Case "5star"
                        .SetScoring(Int(Rnd() * 20 + 65 - positionAdjust), 2)
                        roll3 = Int(Rnd() * 100) + 1
                        If roll3 <= 16 Then
                            mSeasonValue = Int(Rnd() * 1260 + 2340)
                        Else
                            mSeasonValue = Int(Rnd() * 660 + 2340)
                        End If

                    Case "4.5star"
                        .SetScoring(Int(Rnd() * 15 + 65 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 199 + 2140)

                    Case "4star"
                        .SetScoring(Int(Rnd() * 10 + 63 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 189 + 1950)

                    Case "3.5star"
                        .SetScoring(Int(Rnd() * 10 + 55 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1600)

                    Case "3star"
                        .SetScoring(Int(Rnd() * 10 + 50 - positionAdjust), 2)
                        mSeasonValue = Int(Rnd() * 349 + 1250)

                    Case "2.5star"
                        .SetScoring(Int(Rnd() * 15 + 30 - positionAdjust), 2)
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

                    Case "sub0star"
                        .SetScoring(Int(Rnd() * 10 + 10), 2)
                        mSeasonValue = Int(Rnd() * 89 + 100)

                End Select
            End If
            ' Raises the drawn value by 25% and truncates: 2000 becomes 2500.
            mSeasonValue = Int(mSeasonValue / 0.8)

            'modifications
            If .Position = 5 Then
                ' Centers above 3000 lose a flat 200, and the rest lose 7%: 2500 becomes
                ' Int(2325.0), which is 2325.
                If mSeasonValue > 3000 Then
                    mSeasonValue = mSeasonValue - 200
                Else
                    mSeasonValue = Int(mSeasonValue * 0.93)
                End If
            End If

            ' The scoring rating just set is charged against the value at 2460 per 70 points above
            ' 30. Scoring 80 costs Int(50/70*2460) = 1757, so 2325 drops to 568. Large scoring and
            ' a small draw can push the value below zero.
            If .GetScoring(2) >= 30 Then
                mSeasonValue = mSeasonValue - Int((.GetScoring(2) - 30) / 70 * 2460)
            Else
                mSeasonValue = mSeasonValue - 0
            End If

            ' Defenders at 85 or more lose 200 plus 15 per point over 85; a rating of 90 costs
            ' 275.
            If .GetDefender(2) >= 85 Then
                mSeasonValue = mSeasonValue - (200 + (.GetDefender(2) - 85) * 15)
            End If

            ' Floating-point division over 82 games, so 568 gives about 6.93 per game.
            mPerGameValue = mSeasonValue / 82
            ' Clears slots 1 to 10 of both awareness tables so the new player starts with no
            ' accumulated awareness.
            For index = 1 To 10 Step 1
                .SetOffenseAware(0, index)
                .SetDefenseAware(0, index)
            Next index

        End With

    End Sub

End Module
