' Applies a motivation choice to a team's roster. Each call bumps the team's usage counter for
' that motivation type, then rolls Rnd() to choose a boost, a penalty or no change. The result
' scales the eleven rating fields of either every roster player or only the one whose PlayerID
' equals iTarget. Ratings are changed on rosterPlayers(iTeam, z), while attitude is changed on the
' PlayerList entry with the same PlayerID, so both stores are kept in step through that ID. In
' targeted mode a first roster pass turns the player's Personality into two thresholds that the
' later rolls use, and a final pass clamps every roster player's AttitudeC to 0..100.
Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine

    ''' <summary>
    ''' iMotivation selects 1 Fear, 2 Talk or 3 Bribe; any other value only bumps its counter and
    ''' changes no rating. iTarget = 0 means the whole team; otherwise it is a PlayerID. Roster
    ''' slots are walked from 1 to teams(iTeam).NumPlayers.
    ''' </summary>
    Public Sub MotivatePlayers(ByVal iMotivation As Integer, ByVal iTarget As Integer, ByVal iTeam As Integer)
        Dim iRnd As Integer
        ' iTarg and iUB start at 0 and are set only when the targeted player is found on the
        ' roster. If no slot matches, they stay 0, but no later loop matches iTarget either, so no
        ' rating or attitude of that player changes.
        Dim z As Integer, iUB As Integer, iTarg As Integer

        '
        '   Applies a pre-game motivation to the whole team, or to a single targeted player when iTarget is set.
        '            1 - Fear - May use 2 times.
        '            2 - Talk - May use 5 times.
        '            3 - Bribe - May use 10 times.
        '   Using Fear or Talk beyond its limit lowers the players' attitude.
        '

        teams(iTeam).MotivatesUsed(iMotivation) += CShort(1)

        '   First...do no target a single player
        If iTarget = 0 Then
            '   Fear
            If iMotivation = 1 Then
                ' The counter was already incremented, so the first call sees 1. Fear works
                ' normally on calls 1 and 2 and falls to the over-limit branch from the third call
                ' on. Team and targeted calls of the same type share this one counter.
                If teams(iTeam).MotivatesUsed(iMotivation) <= 2 Then
                    ' Int(Rnd() * 100) + 1 yields a whole number from 1 to 100, so each threshold
                    ' reads directly as a percentage; iRnd <= 25 is a 25% chance.
                    iRnd = CInt(Int(Rnd() * 100) + 1)
                    ' Team Fear: 1..25 (25%) raises ratings by 5%, 70..100 (31%) lowers them by 5%
                    ' and costs attitude, and 26..69 (44%) changes nothing.
                    If iRnd <= 25 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                ' Int truncates before CShort, so a rating of 50 becomes Int(52.5)
                                ' = 52. Any rating under 20 gains nothing from a 5% boost, because
                                ' the increase is below 1 (19 * 1.05 = 19.95, which becomes 19).
                                .Rating_Athletic = CShort(Int(.Rating_Athletic * 1.05))
                                .Rating_Block = CShort(Int(.Rating_Block * 1.05))
                                .Rating_Defender = CShort(Int(.Rating_Defender * 1.05))
                                .Rating_Discipline = CShort(Int(.Rating_Discipline * 1.05))
                                .Rating_DReb = CShort(Int(.Rating_DReb * 1.05))
                                .Rating_Handling = CShort(Int(.Rating_Handling * 1.05))
                                .Rating_IQ = CShort(Int(.Rating_IQ * 1.05))
                                .Rating_OReb = CShort(Int(.Rating_OReb * 1.05))
                                .Rating_Passing = CShort(Int(.Rating_Passing * 1.05))
                                .Rating_Scoring = CShort(Int(.Rating_Scoring * 1.05))
                                .Rating_Steal = CShort(Int(.Rating_Steal * 1.05))
                            End With
                        Next z
                    ElseIf iRnd >= 70 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                ' Truncation makes the cut bite harder than the boost: 50 * 0.95 =
                                ' 47.5 becomes 47, a loss of 3, where the same rating gained only
                                ' 2.
                                .Rating_Athletic = CShort(Int(.Rating_Athletic * 0.95))
                                .Rating_Block = CShort(Int(.Rating_Block * 0.95))
                                .Rating_Defender = CShort(Int(.Rating_Defender * 0.95))
                                .Rating_Discipline = CShort(Int(.Rating_Discipline * 0.95))
                                .Rating_DReb = CShort(Int(.Rating_DReb * 0.95))
                                .Rating_Handling = CShort(Int(.Rating_Handling * 0.95))
                                .Rating_IQ = CShort(Int(.Rating_IQ * 0.95))
                                .Rating_OReb = CShort(Int(.Rating_OReb * 0.95))
                                .Rating_Passing = CShort(Int(.Rating_Passing * 0.95))
                                .Rating_Scoring = CShort(Int(.Rating_Scoring * 0.95))
                                .Rating_Steal = CShort(Int(.Rating_Steal * 0.95))
                                ' Attitude lives on the PlayerList entry looked up by this slot's
                                ' PlayerID, not on the roster entry. It may drop below 0 here and
                                ' is corrected only by the final clamping pass.
                                PlayerList.Item(.PlayerID).AttitudeC -= 1
                            End With
                        Next z
                    Else
                        '    no change
                    End If
                Else
                    '   Over the limit of allowed usages
                    For z = 1 To teams(iTeam).NumPlayers
                        With rosterPlayers(iTeam, z)
                            ' Over the Fear limit each player rolls separately, so outcomes differ
                            ' across the team: 1..20 costs 2 attitude, 21..60 costs 1, and 61..100
                            ' (40%) leaves the player alone. Ratings are not touched.
                            iRnd = CInt(Int(Rnd() * 100) + 1)
                            If iRnd <= 20 Then
                                '   Makes the team MAD.  All are negatively motivated from here on out.
                                PlayerList.Item(.PlayerID).AttitudeC -= 2
                            ElseIf iRnd <= 60 Then
                                '   Demotivating
                                PlayerList.Item(.PlayerID).AttitudeC -= 1
                            Else
                                '   Not affected.
                            End If
                        End With
                    Next z
                End If

                '   Talk
            ElseIf iMotivation = 2 Then
                ' Talk allows five normal uses; from the sixth call on, the over-limit branch
                ' below applies.
                If teams(iTeam).MotivatesUsed(iMotivation) <= 5 Then
                    iRnd = CInt(Int(Rnd() * 100) + 1)
                    ' Team Talk: 1..25 (25%) gives a 3% boost and 90..100 (11%) a 3% cut, with no
                    ' attitude change. The other 64% changes nothing.
                    If iRnd <= 25 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                ' Because of truncation, a 3% boost adds nothing to ratings under
                                ' 34: 33 * 1.03 = 33.99 becomes 33, while 34 * 1.03 = 35.02
                                ' becomes 35.
                                .Rating_Athletic = CShort(Int(.Rating_Athletic * 1.03))
                                .Rating_Block = CShort(Int(.Rating_Block * 1.03))
                                .Rating_Defender = CShort(Int(.Rating_Defender * 1.03))
                                .Rating_Discipline = CShort(Int(.Rating_Discipline * 1.03))
                                .Rating_DReb = CShort(Int(.Rating_DReb * 1.03))
                                .Rating_Handling = CShort(Int(.Rating_Handling * 1.03))
                                .Rating_IQ = CShort(Int(.Rating_IQ * 1.03))
                                .Rating_OReb = CShort(Int(.Rating_OReb * 1.03))
                                .Rating_Passing = CShort(Int(.Rating_Passing * 1.03))
                                .Rating_Scoring = CShort(Int(.Rating_Scoring * 1.03))
                                .Rating_Steal = CShort(Int(.Rating_Steal * 1.03))
                            End With
                        Next z
                    ElseIf iRnd >= 90 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                .Rating_Athletic = CShort(Int(.Rating_Athletic * 0.97))
                                .Rating_Block = CShort(Int(.Rating_Block * 0.97))
                                .Rating_Defender = CShort(Int(.Rating_Defender * 0.97))
                                .Rating_Discipline = CShort(Int(.Rating_Discipline * 0.97))
                                .Rating_DReb = CShort(Int(.Rating_DReb * 0.97))
                                .Rating_Handling = CShort(Int(.Rating_Handling * 0.97))
                                .Rating_IQ = CShort(Int(.Rating_IQ * 0.97))
                                .Rating_OReb = CShort(Int(.Rating_OReb * 0.97))
                                .Rating_Passing = CShort(Int(.Rating_Passing * 0.97))
                                .Rating_Scoring = CShort(Int(.Rating_Scoring * 0.97))
                                .Rating_Steal = CShort(Int(.Rating_Steal * 0.97))
                            End With
                        Next z
                    Else
                        '   no change
                    End If
                Else
                    '   Over the limit of allowed usages
                    For z = 1 To teams(iTeam).NumPlayers
                        With rosterPlayers(iTeam, z)
                            ' Unlike over-limit Fear there is no roll here: every roster player
                            ' loses exactly 1 attitude on each Talk call past the fifth.
                            PlayerList.Item(.PlayerID).AttitudeC -= 1
                        End With
                    Next z
                End If

                '   Bribe
            ElseIf iMotivation = 3 Then
                ' Bribe has no penalty path. Within ten uses it can only help, and past the limit
                ' a call does nothing beyond bumping the counter.
                If teams(iTeam).MotivatesUsed(iMotivation) <= 10 Then
                    iRnd = CInt(Int(Rnd() * 100) + 1)
                    ' 1..20 (20%) gives the whole team a 2% boost. Ratings under 50 gain nothing
                    ' after truncation (49 * 1.02 = 49.98, which becomes 49).
                    If iRnd <= 20 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                .Rating_Athletic = CShort(Int(.Rating_Athletic * 1.02))
                                .Rating_Block = CShort(Int(.Rating_Block * 1.02))
                                .Rating_Defender = CShort(Int(.Rating_Defender * 1.02))
                                .Rating_Discipline = CShort(Int(.Rating_Discipline * 1.02))
                                .Rating_DReb = CShort(Int(.Rating_DReb * 1.02))
                                .Rating_Handling = CShort(Int(.Rating_Handling * 1.02))
                                .Rating_IQ = CShort(Int(.Rating_IQ * 1.02))
                                .Rating_OReb = CShort(Int(.Rating_OReb * 1.02))
                                .Rating_Passing = CShort(Int(.Rating_Passing * 1.02))
                                .Rating_Scoring = CShort(Int(.Rating_Scoring * 1.02))
                                .Rating_Steal = CShort(Int(.Rating_Steal * 1.02))
                            End With
                        Next z
                    End If
                End If
            End If
        Else
            '   Targeted player
            For z = 1 To teams(iTeam).NumPlayers
                With rosterPlayers(iTeam, z)
                    ' This pass only reads Personality to set the thresholds. The rolls happen
                    ' after the loop, and each later loop finds the same player again by PlayerID.
                    If .PlayerID = iTarget Then
                        '   Determining Success of a targeted peptalk
                        If PlayerList.Item(.PlayerID).Personality >= 80 Then
                            '   Very Patient.  Challenging to motivate but takes a lot of work to break down
                            iTarg = 30
                            ' iTarg is the success ceiling and iUB the failure floor for the rolls
                            ' below. A higher Personality gives both a better success chance and a
                            ' narrower failure band; in this band Fear gives 30% success and 21%
                            ' failure (80..100).
                            iUB = 80
                        ElseIf PlayerList.Item(.PlayerID).Personality >= 60 Then
                            '   Patient.
                            iTarg = 25
                            iUB = 70
                        ElseIf PlayerList.Item(.PlayerID).Personality >= 40 Then
                            '   Average.
                            iTarg = 20
                            iUB = 70
                        ElseIf PlayerList.Item(.PlayerID).Personality >= 20 Then
                            '   Impatient.  Easy to motivate but easy to demotivate.
                            iTarg = 20
                            ' In this band Fear succeeds on 1..20 (20%) and fails on 65..100
                            ' (36%).
                            iUB = 65
                        Else
                            '   Rebel.  No use talking to this guy.
                            iTarg = 15
                            ' In the lowest band Fear succeeds on 1..15 (15%) and fails on 60..100
                            ' (41%).
                            iUB = 60
                        End If
                    End If
                End With
            Next z

            ' The targeted branches use the same shared usage counter and limits as the team
            ' branches. They apply effects only to the roster slot whose PlayerID matches iTarget.
            If iMotivation = 1 Then
                If teams(iTeam).MotivatesUsed(iMotivation) <= 2 Then
                    iRnd = CInt(Int(Rnd() * 100) + 1)
                    ' Targeted Fear succeeds when iRnd <= iTarg and fails when iRnd >= iUB. With
                    ' Personality 65 (iTarg 25, iUB 70) that is 25% success, 31% failure and 44%
                    ' no change.
                    If iRnd <= iTarg Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                If .PlayerID = iTarget Then
                                    .Rating_Athletic = CShort(Int(.Rating_Athletic * 1.05))
                                    .Rating_Block = CShort(Int(.Rating_Block * 1.05))
                                    .Rating_Defender = CShort(Int(.Rating_Defender * 1.05))
                                    .Rating_Discipline = CShort(Int(.Rating_Discipline * 1.05))
                                    .Rating_DReb = CShort(Int(.Rating_DReb * 1.05))
                                    .Rating_Handling = CShort(Int(.Rating_Handling * 1.05))
                                    .Rating_IQ = CShort(Int(.Rating_IQ * 1.05))
                                    .Rating_OReb = CShort(Int(.Rating_OReb * 1.05))
                                    .Rating_Passing = CShort(Int(.Rating_Passing * 1.05))
                                    .Rating_Scoring = CShort(Int(.Rating_Scoring * 1.05))
                                    .Rating_Steal = CShort(Int(.Rating_Steal * 1.05))
                                End If
                            End With
                        Next z
                    ElseIf iRnd >= iUB Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                If .PlayerID = iTarget Then
                                    .Rating_Athletic = CShort(Int(.Rating_Athletic * 0.95))
                                    .Rating_Block = CShort(Int(.Rating_Block * 0.95))
                                    .Rating_Defender = CShort(Int(.Rating_Defender * 0.95))
                                    .Rating_Discipline = CShort(Int(.Rating_Discipline * 0.95))
                                    .Rating_DReb = CShort(Int(.Rating_DReb * 0.95))
                                    .Rating_Handling = CShort(Int(.Rating_Handling * 0.95))
                                    .Rating_IQ = CShort(Int(.Rating_IQ * 0.95))
                                    .Rating_OReb = CShort(Int(.Rating_OReb * 0.95))
                                    .Rating_Passing = CShort(Int(.Rating_Passing * 0.95))
                                    .Rating_Scoring = CShort(Int(.Rating_Scoring * 0.95))
                                    .Rating_Steal = CShort(Int(.Rating_Steal * 0.95))
                                    ' A failed targeted Fear costs 2 attitude, double the
                                    ' team-wide failure.
                                    PlayerList.Item(.PlayerID).AttitudeC -= 2
                                End If
                            End With
                        Next z
                    Else
                        '    no change
                    End If
                Else
                    '   Over the limit of allowed usages

                    For z = 1 To teams(iTeam).NumPlayers
                        With rosterPlayers(iTeam, z)
                            If .PlayerID = iTarget Then
                                ' Over-limit targeted Fear rolls once for the target: 1..20 costs
                                ' 3 attitude, 21..60 costs 2, and the rest costs nothing. This is
                                ' harsher than the team version.
                                iRnd = CInt(Int(Rnd() * 100) + 1)
                                If iRnd <= 20 Then
                                    PlayerList.Item(.PlayerID).AttitudeC -= 3
                                ElseIf iRnd <= 60 Then
                                    PlayerList.Item(.PlayerID).AttitudeC -= 2
                                Else
                                    '   Not affected.
                                End If
                            End If
                        End With
                    Next z
                End If

            ElseIf iMotivation = 2 Then
                ' Targeted Talk keeps the five-use limit. From the sixth call on, the target loses
                ' attitude without a roll.
                If teams(iTeam).MotivatesUsed(iMotivation) <= 5 Then
                    iRnd = CInt(Int(Rnd() * 100) + 1)
                    ' Targeted Talk uses the same success ceiling as Fear, but its failure floor
                    ' is 20 higher, so failure is rare for patient players. An iUB of 80 gives a
                    ' floor of 100 (only a roll of 100, 1%), while an iUB of 60 gives 80..100
                    ' (21%).
                    If iRnd <= iTarg Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                If .PlayerID = iTarget Then
                                    .Rating_Athletic = CShort(Int(.Rating_Athletic * 1.03))
                                    .Rating_Block = CShort(Int(.Rating_Block * 1.03))
                                    .Rating_Defender = CShort(Int(.Rating_Defender * 1.03))
                                    .Rating_Discipline = CShort(Int(.Rating_Discipline * 1.03))
                                    .Rating_DReb = CShort(Int(.Rating_DReb * 1.03))
                                    .Rating_Handling = CShort(Int(.Rating_Handling * 1.03))
                                    .Rating_IQ = CShort(Int(.Rating_IQ * 1.03))
                                    .Rating_OReb = CShort(Int(.Rating_OReb * 1.03))
                                    .Rating_Passing = CShort(Int(.Rating_Passing * 1.03))
                                    .Rating_Scoring = CShort(Int(.Rating_Scoring * 1.03))
                                    .Rating_Steal = CShort(Int(.Rating_Steal * 1.03))
                                End If
                            End With
                        Next z
                    ElseIf iRnd >= iUB + 20 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                If .PlayerID = iTarget Then
                                    .Rating_Athletic = CShort(Int(.Rating_Athletic * 0.97))
                                    .Rating_Block = CShort(Int(.Rating_Block * 0.97))
                                    .Rating_Defender = CShort(Int(.Rating_Defender * 0.97))
                                    .Rating_Discipline = CShort(Int(.Rating_Discipline * 0.97))
                                    .Rating_DReb = CShort(Int(.Rating_DReb * 0.97))
                                    .Rating_Handling = CShort(Int(.Rating_Handling * 0.97))
                                    .Rating_IQ = CShort(Int(.Rating_IQ * 0.97))
                                    .Rating_OReb = CShort(Int(.Rating_OReb * 0.97))
                                    .Rating_Passing = CShort(Int(.Rating_Passing * 0.97))
                                    .Rating_Scoring = CShort(Int(.Rating_Scoring * 0.97))
                                    .Rating_Steal = CShort(Int(.Rating_Steal * 0.97))
                                    ' Unlike team Talk, a failed targeted Talk also costs the
                                    ' player 1 attitude.
                                    PlayerList.Item(.PlayerID).AttitudeC -= 1
                                End If
                            End With
                        Next z
                    Else
                        '   no change
                    End If
                Else
                    '   Over the limit of allowed usages
                    For z = 1 To teams(iTeam).NumPlayers
                        With rosterPlayers(iTeam, z)
                            If .PlayerID = iTarget Then
                                PlayerList.Item(.PlayerID).AttitudeC -= 1
                            End If
                        End With
                    Next z
                End If

            ElseIf iMotivation = 3 Then
                If teams(iTeam).MotivatesUsed(iMotivation) <= 10 Then
                    iRnd = CInt(Int(Rnd() * 100) + 1)
                    ' Targeted Bribe succeeds 5 points less often than Fear or Talk: iTarg 30
                    ' gives 1..25 (25%), and iTarg 15 gives 1..10 (10%). There is no failure
                    ' outcome, and past ten uses nothing happens.
                    If iRnd <= iTarg - 5 Then
                        For z = 1 To teams(iTeam).NumPlayers
                            With rosterPlayers(iTeam, z)
                                If .PlayerID = iTarget Then
                                    .Rating_Athletic = CShort(Int(.Rating_Athletic * 1.02))
                                    .Rating_Block = CShort(Int(.Rating_Block * 1.02))
                                    .Rating_Defender = CShort(Int(.Rating_Defender * 1.02))
                                    .Rating_Discipline = CShort(Int(.Rating_Discipline * 1.02))
                                    .Rating_DReb = CShort(Int(.Rating_DReb * 1.02))
                                    .Rating_Handling = CShort(Int(.Rating_Handling * 1.02))
                                    .Rating_IQ = CShort(Int(.Rating_IQ * 1.02))
                                    .Rating_OReb = CShort(Int(.Rating_OReb * 1.02))
                                    .Rating_Passing = CShort(Int(.Rating_Passing * 1.02))
                                    .Rating_Scoring = CShort(Int(.Rating_Scoring * 1.02))
                                    .Rating_Steal = CShort(Int(.Rating_Steal * 1.02))

                                    ' A second, independent roll is made only after a successful
                                    ' bribe and adds 1 attitude 20% of the time. The chance of
                                    ' both is (iTarg - 5)% times 20%, for example 25% * 20% = 5%.
                                    iRnd = CInt(Int(Rnd() * 100) + 1)
                                    If iRnd <= 20 Then
                                        PlayerList.Item(.PlayerID).AttitudeC += 1
                                    End If
                                End If
                            End With
                        Next z
                    End If
                End If
            End If
        End If

        '   Bound Checker
        For z = 1 To teams(iTeam).NumPlayers
            ' Clamping runs once at the end for every roster slot, even in targeted mode, so
            ' attitude may leave 0..100 in the branches above. A value of -2 is stored back as 0,
            ' and 101 as 100.
            If PlayerList.Item(rosterPlayers(iTeam, z).PlayerID).AttitudeC < 0 Then
                PlayerList.Item(rosterPlayers(iTeam, z).PlayerID).AttitudeC = 0
            ElseIf PlayerList.Item(rosterPlayers(iTeam, z).PlayerID).AttitudeC > 100 Then
                PlayerList.Item(rosterPlayers(iTeam, z).PlayerID).AttitudeC = 100
            End If
        Next z

    End Sub


End Class
