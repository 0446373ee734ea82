Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CSimEngine
    Private TeamTactics() As TacticsRec
    Private Clock As ClockRec
    Private Game1 As GameRec

    ''' <summary>
    ''' Returns True when the handler shoots or drives and False when he passes.
    ''' Game1.PlayerDecision names the step that settled it.
    ''' </summary>
    Public Function GetShotDesire() As Boolean
        Dim temp As Boolean = False

        'get shot or pass decision.
        'mods:  position +/- based on offense and defense player ratings
        '       team 3PT or close emphasis
        '       players shot roll +/- based on attribs
        '       relative heights
        '       relative weight
        'shot clock time
        'box +/- based on defensive stance

        Dim j As Boolean
        Dim SpotUp As Short
        Dim sprng As Boolean
        Dim prob As Short
        Dim ShotRoll As Short
        Dim heightmod As Short
        Dim weightmod As Short
        Dim DoubleMod As Short

        heightmod = 0
        weightmod = 0
        ShotRoll = 0
        prob = 0
        DoubleMod = 0
        'figure shot roll
        ShotRoll = CShort(VB.Int(100 * VB.Rnd()) + 1)

        '1st check out spot up probabilitie
        j = True
        If Clock.BallPosition < 6 Then
            SpotUp = Players(Clock.Possession, Clock.PlayerWithBall).Rating_PrefPerim
        ElseIf Clock.BallPosition >= 6 And Clock.BallPosition < 12 Or Clock.BallPosition = 14 Then
            SpotUp = Players(Clock.Possession, Clock.PlayerWithBall).Rating_PrefJumper
        Else
            SpotUp = Players(Clock.Possession, Clock.PlayerWithBall).Rating_PrefPost
        End If
        If Game1.DefenseSet = 1 Then  'man to man
            If Clock.DefenseLocation(Clock.BallPosition) = 0 Then  'just 1 player
                ' With one defender at the ball, DoubleMod equals SpotUp, so the later addition
                ' doubles SpotUp. A double team takes 30% off, floored: SpotUp 55 gives -17. Zones
                ' leave DoubleMod at 0.
                DoubleMod = SpotUp
            ElseIf Clock.DefenseLocation2(Clock.BallPosition) > 0 Then  'double team
                DoubleMod = CShort(VB.Int((SpotUp * -0.3)))
            End If
        ElseIf Game1.DefenseSet = 2 Then  '2-3
            If Clock.BallPosition >= 12 Then  'perimeter
                ' VB.Int truncates the scaled value: 55 * 1.3 = 71.5 becomes 71.
                SpotUp = CShort(VB.Int(SpotUp * 0.8))
            Else
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        ElseIf Game1.DefenseSet = 3 Then  '2-1-2
            ' Positions not listed in a zone's branches keep SpotUp unchanged.
            If Clock.BallPosition = 10 Or Clock.BallPosition = 11 Or Clock.BallPosition <= 3 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.8))
            ElseIf Clock.BallPosition <= 7 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.9))
            ElseIf Clock.BallPosition = 8 Or Clock.BallPosition = 9 Or Clock.BallPosition = 12 Or Clock.BallPosition = 13 Then
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        ElseIf Game1.DefenseSet = 4 Then  '1-3-1
            If Clock.BallPosition >= 15 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.9))
            ElseIf Clock.BallPosition <= 3 Or Clock.BallPosition = 6 Or Clock.BallPosition = 7 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.85))
            ElseIf Clock.BallPosition = 4 Or Clock.BallPosition = 5 Or Clock.BallPosition = 8 Or Clock.BallPosition = 9 Or Clock.BallPosition = 10 Or Clock.BallPosition = 11 Then
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        ElseIf Game1.DefenseSet = 5 Then  '3-2
            If Clock.BallPosition >= 15 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.9))
            ElseIf Clock.BallPosition = 2 Or Clock.BallPosition = 3 Or Clock.BallPosition = 6 Or Clock.BallPosition = 7 Or Clock.BallPosition = 10 Or Clock.BallPosition = 11 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.85))
            ElseIf Clock.BallPosition = 1 Or Clock.BallPosition = 4 Or Clock.BallPosition = 5 Or Clock.BallPosition = 8 Or Clock.BallPosition = 9 Then
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        End If

        If Clock.BallPosition < 6 Then
            If TeamTactics(Clock.Possession).ShootThrees = 1 Then
                '3pt team gets a lot more 3pt shots
                If Clock.Minutes <= 0 Then  'more on last shot of half
                    SpotUp = CShort(SpotUp * 10)
                Else
                    SpotUp = CShort(SpotUp * 3)
                End If
            End If
        ElseIf TeamTactics(Clock.Possession).ShootThrees = 1 Then
            If Clock.Minutes <= 1 Then  'less late in game
                ' SpotUp 0 always loses to a roll of 1 to 100, unless the late-clock +100 applies.
                SpotUp = 0
            Else
                SpotUp = CShort(VB.Int(SpotUp * 0.1))
            End If
        End If

        If Clock.Minutes = 0 And Clock.Seconds >= 45 Then
            If TeamTactics(Clock.Possession).TwoForOne = 1 Then SpotUp = CShort(SpotUp * 2)
        End If

        '.....if the shot clock is running down so that the LastShot Flag is set, do a random check to see if a shot is taken at all
        If Clock.Minutes = 0 And Clock.Seconds <= 35 And Clock.ShotClock <= Clock.Seconds Then
            If TeamTactics(Clock.Possession).LastShot = 1 Then
                'if the time left on the clock is > 5 seconds
                If Clock.Seconds > 5 Then
                    SpotUp = CShort(VB.Int(SpotUp * 0.1))
                    temp = True
                End If
            End If
        ElseIf TeamTactics(Clock.Possession).LastShot = 1 Then
            If Clock.Seconds > 5 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.15))
                temp = True
            End If
        End If

        'do a check to see if the player will shoot regardless
        If ShotRoll > SpotUp Then
            j = False
        End If

        'near end of game, more chance of quick shot
        If Clock.Minutes = 0 And Clock.Seconds <= 3 Or Clock.ShotClock <= 2 Then
            SpotUp = CShort(SpotUp + 100)
            'allow a shot to go up
            sprng = True
        Else
            sprng = j
        End If

        '2nd check out position of defender
        If Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Rating_Defender <= 45 Then
            prob = 10
        ElseIf Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Rating_Defender <= 60 Then
            prob = 5
        ElseIf Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Rating_Defender <= 70 Then
            prob = 0
        ElseIf Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Rating_Defender <= 85 Then
            prob = -5
        ElseIf Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Rating_Defender <= 100 Then
            prob = -10
        End If

        ' Gaps of at least 4 in height or 30 in weight change SpotUp by 3%. Smaller gaps, and
        ' positions below 12, leave it unchanged.
        If Clock.BallPosition >= 12 Then  '........3 point shot, check for height/weight effect
            Select Case Players(Clock.Possession, Clock.PlayerWithBall).Height - Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Height
                Case Is >= 4
                    heightmod = 3
                Case Is <= -4
                    heightmod = -3
            End Select

            Select Case Players(Clock.Possession, Clock.PlayerWithBall).Weight - Players(Clock.Defenders, Players(Clock.Possession, Clock.PlayerWithBall).DefendedBy).Weight
                Case Is >= 30
                    weightmod = 3
                Case Is <= -30
                    weightmod = -3
            End Select
        End If
        '...........end height/weight modification

        If j = True Then  'perconder shoot
            Game1.PlayerDecision = "Shot"
            SpotUp = CShort(VB.Int(SpotUp * ((100 + prob) / 100)))

            If ShotRoll > SpotUp Then
                j = False
                Game1.PlayerDecision = "PassDef"
            End If
            If j = True Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + heightmod) / 100)))
                If ShotRoll > SpotUp Then
                    j = False
                    Game1.PlayerDecision = "PassHt"
                End If
            End If
            If j = True Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + weightmod) / 100)))
                If ShotRoll > SpotUp Then
                    j = False
                    Game1.PlayerDecision = "PassWt"
                End If
            End If
            If j = True Then
                SpotUp = CShort(SpotUp + DoubleMod)
                If ShotRoll > SpotUp Then
                    j = False
                    Game1.PlayerDecision = "PassDoubled"
                End If
            End If
            sprng = j
        Else  '...................perconder pass
            SpotUp = CShort(VB.Int(SpotUp * ((100 + prob) / 100)))
            ' The roll already beat SpotUp, so only a positive modifier in a step below can flip
            ' this to a shot. The cuts compound on the same SpotUp.
            If ShotRoll <= SpotUp Then
                j = True
                Game1.PlayerDecision = "ShotDef"
            End If

            If j = False Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + heightmod) / 100)))
                If ShotRoll <= SpotUp Then
                    j = True
                    Game1.PlayerDecision = "ShotHt"
                End If
            End If
            If j = False Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + weightmod) / 100)))
                If ShotRoll <= SpotUp Then
                    j = True
                    Game1.PlayerDecision = "ShotWt"
                End If
            End If
            If j = False Then
                SpotUp = SpotUp + DoubleMod
                If ShotRoll <= SpotUp Then
                    j = True
                    Game1.PlayerDecision = "ShotOpen"
                End If
            End If
            If j = True Then
                sprng = j
                ' Whichever step flipped to a shot, the decision ends as plain Shot.
                Game1.PlayerDecision = "Shot"
            Else  'decide to drive
                ' Reaching here means SpotUp is below the first roll, which is at most 100. The
                ' new roll therefore runs from 1 to 100 - SpotUp and is never empty. With SpotUp
                ' 70 it runs 1 to 30.
                ShotRoll = CShort(VB.Int((100 - SpotUp) * VB.Rnd()) + 1)
                j = True
                If Clock.BallPosition < 12 Or Clock.BallPosition = 14 Then 'driving from perimeter
                    ' The / gives a Double, and CShort rounds half to even. Drive 60 and Dunk 45
                    ' give 82.5, which becomes 82.
                    SpotUp = CShort(Players(Clock.Possession, Clock.PlayerWithBall).Rating_PrefDrive + Players(Clock.Possession, Clock.PlayerWithBall).Rating_PrefDunk / 2)
                Else
                    'posts
                    SpotUp = Players(Clock.Possession, Clock.PlayerWithBall).Rating_PrefDunk
                End If

                'lower 3point chance
                If TeamTactics(Clock.Possession).ShootThrees = 1 Then SpotUp = CShort(VB.Int(SpotUp * 0.1))
                'more last second shot chance
                If Clock.Minutes = 0 And Clock.Seconds >= 45 Then
                    If TeamTactics(Clock.Possession).TwoForOne = 1 Then
                        SpotUp = CShort(SpotUp * 2)
                    End If
                End If

                If Clock.Minutes = 0 And Clock.Seconds <= 35 And Clock.ShotClock <= Clock.Seconds Then
                    If TeamTactics(Clock.Possession).LastShot = 1 Then
                        'if more than 5 seconds on the clock, a driving shot can be taken
                        If Clock.Seconds > 5 Then
                            SpotUp = CShort(VB.Int(SpotUp * 0.1))
                            temp = True
                        End If
                    End If
                End If

                SpotUp = CShort(VB.Int(SpotUp * ((100 + prob) / 100)))
                If ShotRoll > SpotUp Then
                    j = False
                    'defender played pass, do it
                    Game1.PlayerDecision = "Pass"
                Else
                    Game1.PlayerDecision = "Drive"
                End If

                'if the ball handler is double teamed, dont let the player drive
                If Clock.DefenseLocation2(Clock.BallPosition) > 0 Then
                    Game1.PlayerDecision = "Pass"
                    j = False
                End If

                sprng = j
            End If
        End If

        GetShotDesire = sprng
    End Function

End Class
