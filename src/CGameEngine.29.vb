' Applies one coaching motivation action to a team and randomly raises or lowers player ratings
' and attitude. Each call first adds one to the team's use count for that action. It then branches
' on whether the whole roster or a single player is targeted, and then on the action type. The
' count decides whether the action can still help or only costs attitude. Ratings are scaled in
' place on the TeamRosters entries, while attitude lives on the PlayerList entry found by
' PlayerID, and a final pass clamps that attitude.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Partial Public Class CGameEngine
    ''' <summary>
    ''' These are indexed by team number; MotivatesUsed(team) holds both the per-action use counts
    ''' and that team's starter count.
    ''' </summary>
    ''' <summary>
    ''' iMotivation 1 is a team meeting, 2 is running sets and 3 is practice. Any other value only
    ''' raises the used count before the attitude clamp. iTarget 0 acts on all starters; any other
    ''' value is the PlayerID of one starter.
    ''' </summary>
    Sub MotivatePlayers(ByVal iMotivation As Integer, ByVal iTarget As Integer, ByVal iTeam As Integer)
        ' Every roll stored here is VB.Int(Rnd() * 100) + 1. Rnd returns a value from 0 up to but
        ' not including 1, so each roll is an integer from 1 to 100 and a range of N values is an
        ' N percent chance.
        Dim iRating As Integer
        Dim iMin As Integer
        Dim iMax As Integer
        Dim iLoop As Integer

        '********************************************************************************************************
        ' Update Used Count
        '********************************************************************************************************
        Teams(iTeam).MotivatesUsed(iMotivation) = Teams(iTeam).MotivatesUsed(iMotivation) + 1

        '********************************************************************************************************
        ' Months Motivation (All Players)
        '********************************************************************************************************
        If iTarget = 0 Then
            '********************************************************************************************************
            ' Team Meetings (Pop, Slide or Vote of No Confidence)
            '********************************************************************************************************
            If iMotivation = 1 Then
                ' The count was raised before this test, so the first meeting sees 1. Only the
                ' first two meetings can move ratings; the third and later ones only cost
                ' attitude.
                If Teams(iTeam).MotivatesUsed(iMotivation) <= 2 Then
                    ' One roll decides the outcome for the whole roster, so every player gets the
                    ' same result.
                    iRating = VB.Int(Rnd() * 100) + 1

                    ' Rolls 1 to 25 boost everyone (25%), 26 to 69 change nothing, and 70 to 100
                    ' lower everyone (31%).
                    If iRating <= 25 Then
                        ' Roster slots run from 1 to NumPlayers, and each slot's PlayerID links it
                        ' to its PlayerList entry.
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                ' VB.Int floors the scaled value, so 70 * 1.05 = 73.5 becomes 73.
                                ' Any rating of 19 or less never rises here, since 19 * 1.05 =
                                ' 19.95 floors back to 19.
                                .Rating_Athletic = VB.Int(.Rating_Athletic * 1.05)
                                .Rating_Block = VB.Int(.Rating_Block * 1.05)
                                .Rating_Defender = VB.Int(.Rating_Defender * 1.05)
                                .Rating_Discipline = VB.Int(.Rating_Discipline * 1.05)
                                .Rating_DReb = VB.Int(.Rating_DReb * 1.05)
                                .Rating_Handling = VB.Int(.Rating_Handling * 1.05)
                                .Rating_IQ = VB.Int(.Rating_IQ * 1.05)
                                .Rating_OReb = VB.Int(.Rating_OReb * 1.05)
                                .Rating_Passing = VB.Int(.Rating_Passing * 1.05)
                                .Rating_Scoring = VB.Int(.Rating_Scoring * 1.05)
                                .Rating_Steal = VB.Int(.Rating_Steal * 1.05)
                            End With
                        Next
                    ElseIf iRating >= 70 Then
                        ' The losing branch covers rolls 70 to 100 and applies the same cut to
                        ' every player.
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                ' 70 * 0.95 = 66.5 floors to 66, so any positive rating drops by
                                ' at least one point per bad meeting.
                                .Rating_Athletic = VB.Int(.Rating_Athletic * 0.95)
                                .Rating_Block = VB.Int(.Rating_Block * 0.95)
                                .Rating_Defender = VB.Int(.Rating_Defender * 0.95)
                                .Rating_Discipline = VB.Int(.Rating_Discipline * 0.95)
                                .Rating_DReb = VB.Int(.Rating_DReb * 0.95)
                                .Rating_Handling = VB.Int(.Rating_Handling * 0.95)
                                .Rating_IQ = VB.Int(.Rating_IQ * 0.95)
                                .Rating_OReb = VB.Int(.Rating_OReb * 0.95)
                                .Rating_Passing = VB.Int(.Rating_Passing * 0.95)
                                .Rating_Scoring = VB.Int(.Rating_Scoring * 0.95)
                                .Rating_Steal = VB.Int(.Rating_Steal * 0.95)
                                ' A bad meeting also costs each player one attitude point. The
                                ' clamp at the end of the method stops this from going below 0.
                                PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 1
                            End With
                        Next
                    End If
                Else
                    ' Past the limit, ratings are left alone and each player rolls on his own for
                    ' an attitude loss.
                    For iLoop = 1 To Teams(iTeam).NumPlayers
                        With TeamRosters(iTeam, iLoop)
                            ' The roll is drawn again inside the loop, so players on the same team
                            ' can lose different amounts.
                            iRating = VB.Int(Rnd() * 100) + 1

                            ' A roll of 1 to 20 costs 2 points, 21 to 60 costs 1, and 61 to 100
                            ' leaves attitude unchanged.
                            If iRating <= 20 Then
                                PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 2
                            ElseIf iRating <= 60 Then
                                PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 1
                            End If
                        End With
                    Next
                End If
                '********************************************************************************************************
                ' Run Sets
                '********************************************************************************************************
            ElseIf iMotivation = 2 Then
                ' Running sets stays effective for five uses, more than meetings but with smaller
                ' swings.
                If Teams(iTeam).MotivatesUsed(iMotivation) <= 5 Then
                    iRating = VB.Int(Rnd() * 100) + 1

                    ' Rolls 1 to 25 boost everyone and only 90 to 100 (11%) lower them, and
                    ' neither outcome touches attitude.
                    If iRating <= 25 Then
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                ' 70 * 1.03 = 72.1 floors to 72. Ratings of 33 or less cannot rise
                                ' this way, since 33 * 1.03 = 33.99.
                                .Rating_Athletic = VB.Int(.Rating_Athletic * 1.03)
                                .Rating_Block = VB.Int(.Rating_Block * 1.03)
                                .Rating_Defender = VB.Int(.Rating_Defender * 1.03)
                                .Rating_Discipline = VB.Int(.Rating_Discipline * 1.03)
                                .Rating_DReb = VB.Int(.Rating_DReb * 1.03)
                                .Rating_Handling = VB.Int(.Rating_Handling * 1.03)
                                .Rating_IQ = VB.Int(.Rating_IQ * 1.03)
                                .Rating_OReb = VB.Int(.Rating_OReb * 1.03)
                                .Rating_Passing = VB.Int(.Rating_Passing * 1.03)
                                .Rating_Scoring = VB.Int(.Rating_Scoring * 1.03)
                                .Rating_Steal = VB.Int(.Rating_Steal * 1.03)
                            End With
                        Next
                    ElseIf iRating >= 90 Then
                        ' The losing branch needs a roll of 90 or more.
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                ' 70 * 0.97 = 67.9 floors to 67.
                                .Rating_Athletic = VB.Int(.Rating_Athletic * 0.97)
                                .Rating_Block = VB.Int(.Rating_Block * 0.97)
                                .Rating_Defender = VB.Int(.Rating_Defender * 0.97)
                                .Rating_Discipline = VB.Int(.Rating_Discipline * 0.97)
                                .Rating_DReb = VB.Int(.Rating_DReb * 0.97)
                                .Rating_Handling = VB.Int(.Rating_Handling * 0.97)
                                .Rating_IQ = VB.Int(.Rating_IQ * 0.97)
                                .Rating_OReb = VB.Int(.Rating_OReb * 0.97)
                                .Rating_Passing = VB.Int(.Rating_Passing * 0.97)
                                .Rating_Scoring = VB.Int(.Rating_Scoring * 0.97)
                                .Rating_Steal = VB.Int(.Rating_Steal * 0.97)
                            End With
                        Next
                    End If
                Else
                    ' After five uses there is no roll, and every player on the roster loses one
                    ' attitude point.
                    For iLoop = 1 To Teams(iTeam).NumPlayers
                        PlayerList.Item(TeamRosters(iTeam, iLoop).PlayerID).AttitudeC = PlayerList.Item(TeamRosters(iTeam, iLoop).PlayerID).AttitudeC - 1
                    Next
                End If
                '********************************************************************************************************
                ' Practice
                '********************************************************************************************************
            ElseIf iMotivation = 3 Then
                ' Practice stays effective for ten uses. Past that, a whole-team practice changes
                ' nothing except the count.
                If Teams(iTeam).MotivatesUsed(iMotivation) <= 10 Then
                    iRating = VB.Int(Rnd() * 100) + 1

                    ' Only rolls 1 to 20 matter, and whole-team practice has no losing outcome.
                    If iRating <= 20 Then
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                ' 70 * 1.02 = 71.4 floors to 71. Ratings below 50 cannot rise this
                                ' way, since 49 * 1.02 = 49.98.
                                .Rating_Athletic = VB.Int(.Rating_Athletic * 1.02)
                                .Rating_Block = VB.Int(.Rating_Block * 1.02)
                                .Rating_Defender = VB.Int(.Rating_Defender * 1.02)
                                .Rating_Discipline = VB.Int(.Rating_Discipline * 1.02)
                                .Rating_DReb = VB.Int(.Rating_DReb * 1.02)
                                .Rating_Handling = VB.Int(.Rating_Handling * 1.02)
                                .Rating_IQ = VB.Int(.Rating_IQ * 1.02)
                                .Rating_OReb = VB.Int(.Rating_OReb * 1.02)
                                .Rating_Passing = VB.Int(.Rating_Passing * 1.02)
                                .Rating_Scoring = VB.Int(.Rating_Scoring * 1.02)
                                .Rating_Steal = VB.Int(.Rating_Steal * 1.02)
                            End With
                        Next
                    End If
                End If
            End If
            '********************************************************************************************************
            ' One Players
            '********************************************************************************************************
        Else
            ' iPop is the highest roll that helps the target, and iSlide is the lowest roll that
            ' hurts. If no starter carries iTarget, both stay 0 and every later loop finds no
            ' match, so only the use count changes.
            Dim iPop As Integer
            Dim iSlide As Integer

            ' This pass only finds the target's Personality in PlayerList to set the two
            ' thresholds. The effect loops below search the roster again because the matching slot
            ' is not kept.
            For iLoop = 1 To Teams(iTeam).NumPlayers
                With TeamRosters(iTeam, iLoop)
                    If .PlayerID = iTarget Then
                        ' Higher Personality widens the good range and pushes the bad range back.
                        ' For example, 85 gives iPop 30 and iSlide 80, while 10 gives 15 and 60.
                        If PlayerList.Item(.PlayerID).Personality >= 80 Then
                            iPop = 30
                            iSlide = 80
                        ElseIf PlayerList.Item(.PlayerID).Personality >= 60 Then
                            iPop = 25
                            iSlide = 70
                        ElseIf PlayerList.Item(.PlayerID).Personality >= 40 Then
                            iPop = 20
                            iSlide = 70
                        ElseIf PlayerList.Item(.PlayerID).Personality >= 20 Then
                            iPop = 20
                            iSlide = 65
                        Else
                            iPop = 15
                            iSlide = 60
                        End If
                    End If
                End With
            Next

            ' The single-player branches keep the same use limits as the whole-team ones: two
            ' meetings, five set runs and ten practices.
            If iMotivation = 1 Then
                If Teams(iTeam).MotivatesUsed(iMotivation) <= 2 Then
                    ' This roll is taken once, before the loop, and is compared with the target's
                    ' thresholds.
                    iRating = VB.Int(Rnd() * 100) + 1

                    ' With Personality 85, rolls 1 to 30 help and 80 to 100 hurt. With Personality
                    ' 10, rolls 1 to 15 help and 60 to 100 hurt (41%).
                    If iRating <= iPop Then
                        ' Every slot is visited, but only the one whose PlayerID equals iTarget
                        ' changes.
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                If .PlayerID = iTarget Then
                                    ' The same flooring applies as in the team meeting, so 70
                                    ' becomes 73 and ratings of 19 or less stay put.
                                    .Rating_Athletic = VB.Int(.Rating_Athletic * 1.05)
                                    .Rating_Block = VB.Int(.Rating_Block * 1.05)
                                    .Rating_Defender = VB.Int(.Rating_Defender * 1.05)
                                    .Rating_Discipline = VB.Int(.Rating_Discipline * 1.05)
                                    .Rating_DReb = VB.Int(.Rating_DReb * 1.05)
                                    .Rating_Handling = VB.Int(.Rating_Handling * 1.05)
                                    .Rating_IQ = VB.Int(.Rating_IQ * 1.05)
                                    .Rating_OReb = VB.Int(.Rating_OReb * 1.05)
                                    .Rating_Passing = VB.Int(.Rating_Passing * 1.05)
                                    .Rating_Scoring = VB.Int(.Rating_Scoring * 1.05)
                                    .Rating_Steal = VB.Int(.Rating_Steal * 1.05)
                                End If
                            End With
                        Next
                    ElseIf iRating >= iSlide Then
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                If .PlayerID = iTarget Then
                                    ' 70 becomes 66 here, the same cut as a bad team meeting.
                                    .Rating_Athletic = VB.Int(.Rating_Athletic * 0.95)
                                    .Rating_Block = VB.Int(.Rating_Block * 0.95)
                                    .Rating_Defender = VB.Int(.Rating_Defender * 0.95)
                                    .Rating_Discipline = VB.Int(.Rating_Discipline * 0.95)
                                    .Rating_DReb = VB.Int(.Rating_DReb * 0.95)
                                    .Rating_Handling = VB.Int(.Rating_Handling * 0.95)
                                    .Rating_IQ = VB.Int(.Rating_IQ * 0.95)
                                    .Rating_OReb = VB.Int(.Rating_OReb * 0.95)
                                    .Rating_Passing = VB.Int(.Rating_Passing * 0.95)
                                    .Rating_Scoring = VB.Int(.Rating_Scoring * 0.95)
                                    .Rating_Steal = VB.Int(.Rating_Steal * 0.95)
                                    ' A private meeting that goes badly costs the player 2
                                    ' attitude points, twice the team-meeting loss.
                                    PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 2
                                End If
                            End With
                        Next
                    End If
                Else
                    ' Past two meetings, the target alone rolls: 1 to 20 costs 3 points, 21 to 60
                    ' costs 2, and anything higher costs nothing.
                    For iLoop = 1 To Teams(iTeam).NumPlayers
                        With TeamRosters(iTeam, iLoop)
                            If .PlayerID = iTarget Then
                                ' This roll is drawn only inside the matching slot, so a missing
                                ' target consumes no roll.
                                iRating = VB.Int(Rnd() * 100) + 1

                                If iRating <= 20 Then
                                    PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 3
                                ElseIf iRating <= 60 Then
                                    PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 2
                                End If
                            End If
                        End With
                    Next
                End If
            ElseIf iMotivation = 2 Then
                If Teams(iTeam).MotivatesUsed(iMotivation) <= 5 Then
                    ' One roll is taken for the set-running outcome, tested against iPop and then
                    ' iSlide + 20.
                    iRating = VB.Int(Rnd() * 100) + 1

                    ' The good range is still 1 to iPop, but the bad range starts at iSlide + 20.
                    ' Personality 85 gives a start of 100, so only a roll of 100 hurts (1%);
                    ' Personality 10 gives 80 to 100 (21%).
                    If iRating <= iPop Then
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                If .PlayerID = iTarget Then
                                    ' 70 * 1.03 floors to 72, and ratings of 33 or less do not
                                    ' rise.
                                    .Rating_Athletic = VB.Int(.Rating_Athletic * 1.03)
                                    .Rating_Block = VB.Int(.Rating_Block * 1.03)
                                    .Rating_Defender = VB.Int(.Rating_Defender * 1.03)
                                    .Rating_Discipline = VB.Int(.Rating_Discipline * 1.03)
                                    .Rating_DReb = VB.Int(.Rating_DReb * 1.03)
                                    .Rating_Handling = VB.Int(.Rating_Handling * 1.03)
                                    .Rating_IQ = VB.Int(.Rating_IQ * 1.03)
                                    .Rating_OReb = VB.Int(.Rating_OReb * 1.03)
                                    .Rating_Passing = VB.Int(.Rating_Passing * 1.03)
                                    .Rating_Scoring = VB.Int(.Rating_Scoring * 1.03)
                                    .Rating_Steal = VB.Int(.Rating_Steal * 1.03)
                                End If
                            End With
                        Next
                    ElseIf iRating >= iSlide + 20 Then
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                If .PlayerID = iTarget Then
                                    ' 70 * 0.97 floors to 67.
                                    .Rating_Athletic = VB.Int(.Rating_Athletic * 0.97)
                                    .Rating_Block = VB.Int(.Rating_Block * 0.97)
                                    .Rating_Defender = VB.Int(.Rating_Defender * 0.97)
                                    .Rating_Discipline = VB.Int(.Rating_Discipline * 0.97)
                                    .Rating_DReb = VB.Int(.Rating_DReb * 0.97)
                                    .Rating_Handling = VB.Int(.Rating_Handling * 0.97)
                                    .Rating_IQ = VB.Int(.Rating_IQ * 0.97)
                                    .Rating_OReb = VB.Int(.Rating_OReb * 0.97)
                                    .Rating_Passing = VB.Int(.Rating_Passing * 0.97)
                                    .Rating_Scoring = VB.Int(.Rating_Scoring * 0.97)
                                    .Rating_Steal = VB.Int(.Rating_Steal * 0.97)
                                    ' Unlike the whole-team version, a bad single-player set run
                                    ' also costs one attitude point.
                                    PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 1
                                End If
                            End With
                        Next
                    End If
                Else
                    ' After five uses the target loses one attitude point with no roll.
                    For iLoop = 1 To Teams(iTeam).NumPlayers
                        With TeamRosters(iTeam, iLoop)
                            If .PlayerID = iTarget Then
                                ' Only the matching slot is charged; every other player keeps his
                                ' attitude.
                                PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC - 1
                            End If
                        End With
                    Next
                End If
            ElseIf iMotivation = 3 Then
                ' Past ten uses, a single-player practice does nothing beyond raising the count.
                If Teams(iTeam).MotivatesUsed(iMotivation) <= 10 Then
                    iRating = VB.Int(Rnd() * 100) + 1

                    ' Practice helps on rolls 1 to iPop - 5, so Personality 85 gives 25% and
                    ' Personality 10 gives 10%, and it has no losing outcome.
                    If iRating <= iPop - 5 Then
                        For iLoop = 1 To Teams(iTeam).NumPlayers
                            With TeamRosters(iTeam, iLoop)
                                If .PlayerID = iTarget Then
                                    ' 70 * 1.02 floors to 71; ratings below 50 stay the same.
                                    .Rating_Athletic = VB.Int(.Rating_Athletic * 1.02)
                                    .Rating_Block = VB.Int(.Rating_Block * 1.02)
                                    .Rating_Defender = VB.Int(.Rating_Defender * 1.02)
                                    .Rating_Discipline = VB.Int(.Rating_Discipline * 1.02)
                                    .Rating_DReb = VB.Int(.Rating_DReb * 1.02)
                                    .Rating_Handling = VB.Int(.Rating_Handling * 1.02)
                                    .Rating_IQ = VB.Int(.Rating_IQ * 1.02)
                                    .Rating_OReb = VB.Int(.Rating_OReb * 1.02)
                                    .Rating_Passing = VB.Int(.Rating_Passing * 1.02)
                                    .Rating_Scoring = VB.Int(.Rating_Scoring * 1.02)
                                    .Rating_Steal = VB.Int(.Rating_Steal * 1.02)

                                    ' A second, independent roll follows a successful practice.
                                    iRating = VB.Int(Rnd() * 100) + 1
                                    ' A roll of 1 to 20 adds one attitude point. This is the only
                                    ' step in the method that adds to attitude rather than taking
                                    ' it away.
                                    If iRating <= 20 Then
                                        PlayerList.Item(.PlayerID).AttitudeC = PlayerList.Item(.PlayerID).AttitudeC + 1
                                    End If
                                End If
                            End With
                        Next
                    End If
                End If
            End If
        End If

        ' The clamp runs on every call, whatever the branch, and covers every roster player,
        ' including any left untouched.
        For iLoop = 1 To Teams(iTeam).NumPlayers
            ' Attitude is kept within 0 to 100: the subtractions above can push it below 0, and
            ' the practice bonus can push it over 100.
            If PlayerList.Item(TeamRosters(iTeam, iLoop).PlayerID).AttitudeC < 0 Then
                PlayerList.Item(TeamRosters(iTeam, iLoop).PlayerID).AttitudeC = 0
            ElseIf PlayerList.Item(TeamRosters(iTeam, iLoop).PlayerID).AttitudeC > 100 Then
                PlayerList.Item(TeamRosters(iTeam, iLoop).PlayerID).AttitudeC = 100
            End If
        Next
    End Sub
End Class
