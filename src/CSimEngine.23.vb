' Decides whether the ball handler shoots, passes or drives, using one random roll of 1 to 100
' compared against a threshold (SpotUp) that is built from the player's shot preference for the
' current court spot. The threshold is then scaled by the defensive set, the team's three-point,
' two-for-one and last-shot strategies, and the game and shot clocks. It is adjusted step by step
' for the defender's rating, height and weight differences, and double teams. The code reads
' GameStatus, OnCourt and GameTeams, writes the chosen label into CurrentPlay.PlayerDecision, and
' returns True for a shot or drive and False for a pass.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CSimEngine

    ''' <summary>
    ''' The first roll is drawn once and reused through every shot stage, so each adjustment only
    ''' moves the threshold; a fresh roll is drawn only for the drive decision.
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
        ' Threshold for shooting: a roll at or below SpotUp means shoot, so raising SpotUp makes a
        ' shot more likely.
        Dim SpotUp As Short
        Dim sprng As Boolean
        Dim prob As Short
        Dim ShotRoll As Short
        Dim heightmod As Short
        Dim weightmod As Short
        ' Holds the double-team or open-player bonus, which is added only in the last stage of
        ' either branch.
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
        ' Spots below 6 use the perimeter preference, 6 to 11 and 14 the jumper preference, and
        ' 12, 13 and 15 up the post preference.
        If GameStatus.BallPosition < 6 Then
            SpotUp = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefPerim
        ElseIf GameStatus.BallPosition >= 6 And GameStatus.BallPosition < 12 Or GameStatus.BallPosition = 14 Then
            SpotUp = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefJumper
        Else
            SpotUp = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefPost
        End If
        If CurrentPlay.DefenseSet = 1 Then  'man to man
            ' With no defender recorded at the ball's spot, DoubleMod equals the whole preference,
            ' which strongly favours shooting in the last stage.
            If GameStatus.DefenseLocation(GameStatus.BallPosition) = 0 Then  'just 1 player
                DoubleMod = SpotUp
            ElseIf GameStatus.DefenseLocation2(GameStatus.BallPosition) > 0 Then  'double team
                ' Int floors toward negative infinity, so a preference of 55 gives 55 times -0.3 =
                ' -16.5, which becomes -17.
                DoubleMod = CShort(VB.Int((SpotUp * -0.3)))
            End If
        ElseIf CurrentPlay.DefenseSet = 2 Then  '2-3
            ' Zone sets 2 to 5 scale the preference by spot instead of setting DoubleMod, so
            ' DoubleMod stays 0 for them.
            If GameStatus.BallPosition >= 12 Then  'perimeter
                SpotUp = CShort(VB.Int(SpotUp * 0.8))
            Else
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        ElseIf CurrentPlay.DefenseSet = 3 Then  '2-1-2
            If GameStatus.BallPosition = 10 Or GameStatus.BallPosition = 11 Or GameStatus.BallPosition <= 3 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.8))
            ElseIf GameStatus.BallPosition <= 7 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.9))
            ElseIf GameStatus.BallPosition = 8 Or GameStatus.BallPosition = 9 Or GameStatus.BallPosition = 12 Or GameStatus.BallPosition = 13 Then
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        ElseIf CurrentPlay.DefenseSet = 4 Then  '1-3-1
            If GameStatus.BallPosition >= 15 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.9))
            ElseIf GameStatus.BallPosition <= 3 Or GameStatus.BallPosition = 6 Or GameStatus.BallPosition = 7 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.85))
            ElseIf GameStatus.BallPosition = 4 Or GameStatus.BallPosition = 5 Or GameStatus.BallPosition = 8 Or GameStatus.BallPosition = 9 Or GameStatus.BallPosition = 10 Or GameStatus.BallPosition = 11 Then
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        ElseIf CurrentPlay.DefenseSet = 5 Then  '3-2
            If GameStatus.BallPosition >= 15 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.9))
            ElseIf GameStatus.BallPosition = 2 Or GameStatus.BallPosition = 3 Or GameStatus.BallPosition = 6 Or GameStatus.BallPosition = 7 Or GameStatus.BallPosition = 10 Or GameStatus.BallPosition = 11 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.85))
            ElseIf GameStatus.BallPosition = 1 Or GameStatus.BallPosition = 4 Or GameStatus.BallPosition = 5 Or GameStatus.BallPosition = 8 Or GameStatus.BallPosition = 9 Then
                SpotUp = CShort(VB.Int(SpotUp * 1.3))
            End If
        End If

        If GameStatus.BallPosition < 6 Then
            ' A three-point team triples perimeter preference, or multiplies it by ten when
            ' Minutes is 0 or less; at other spots the same team keeps a tenth, or nothing when
            ' Minutes is 1 or less.
            If GameTeams(GameStatus.Possession).ShootThrees = 1 Then
                '3pt team gets a lot more 3pt shots
                If GameStatus.Minutes <= 0 Then  'more on last shot of half
                    SpotUp = CShort(SpotUp * 10)
                Else
                    SpotUp = CShort(SpotUp * 3)
                End If
            End If
        ElseIf GameTeams(GameStatus.Possession).ShootThrees = 1 Then
            If GameStatus.Minutes <= 1 Then  'less late in game
                SpotUp = 0
            Else
                SpotUp = CShort(VB.Int(SpotUp * 0.1))
            End If
        End If

        If GameStatus.Minutes = 0 And GameStatus.Seconds >= 45 Then
            ' In the final minute with at least 45 seconds left, a two-for-one team doubles the
            ' threshold to hurry the shot.
            If GameTeams(GameStatus.Possession).TwoForOne = 1 Then SpotUp = CShort(SpotUp * 2)
        End If

        '.....if the shot clock is running down so that the LastShot Flag is set, do a random check to see if a shot is taken at all
        If GameStatus.Minutes = 0 And GameStatus.Seconds <= 35 And GameStatus.ShotClock <= GameStatus.Seconds Then
            ' This branch applies in the last 35 seconds when the shot clock will run out no later
            ' than the game clock; a last-shot team then keeps only 10% of the threshold while
            ' more than 5 seconds remain, so it holds the ball.
            If GameTeams(GameStatus.Possession).LastShot = 1 Then
                'if the time left on the clock is > 5 seconds
                If GameStatus.Seconds > 5 Then
                    SpotUp = CShort(VB.Int(SpotUp * 0.1))
                    temp = True
                End If
            End If
        ElseIf GameTeams(GameStatus.Possession).LastShot = 1 Then
            ' Outside that window a last-shot team still keeps only 15% whenever more than 5
            ' seconds remain, whatever the minute.
            If GameStatus.Seconds > 5 Then
                SpotUp = CShort(VB.Int(SpotUp * 0.15))
                temp = True
            End If
        End If

        'do a check to see if the player will shoot regardless
        If ShotRoll > SpotUp Then
            ' The shoot-or-pass branch is chosen here, before the late-clock +100 below, so that
            ' boost only affects the later stage checks.
            j = False
        End If

        'near end of game, more chance of quick shot
        If GameStatus.Minutes = 0 And GameStatus.Seconds <= 3 Or GameStatus.ShotClock <= 2 Then
            ' And binds tighter than Or, so this fires when under 4 seconds remain in the game or
            ' whenever the shot clock is 2 or less.
            SpotUp = CShort(SpotUp + 100)
            'allow a shot to go up
            sprng = True
        Else
            sprng = j
        End If

        '2nd check out position of defender
        If OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender <= 45 Then
            ' Weaker defenders raise the threshold by up to 10%, and stronger ones cut it by up to
            ' 10%; a rating above 100 leaves prob at 0.
            prob = 10
        ElseIf OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender <= 60 Then
            prob = 5
        ElseIf OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender <= 70 Then
            prob = 0
        ElseIf OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender <= 85 Then
            prob = -5
        ElseIf OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender <= 100 Then
            prob = -10
        End If

        ' Height and weight only matter at spots 12 and up, each giving plus or minus 3% when the
        ' difference reaches 4 height units or 30 weight units.
        If GameStatus.BallPosition >= 12 Then  '........3 point shot, check for height/weight effect
            Select Case OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Height - OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Height
                Case Is >= 4
                    heightmod = 3
                Case Is <= -4
                    heightmod = -3
            End Select

            Select Case OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Weight - OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Weight
                Case Is >= 30
                    weightmod = 3
                Case Is <= -30
                    weightmod = -3
            End Select
        End If
        '...........end height/weight modification

        If j = True Then  'perconder shoot
            CurrentPlay.PlayerDecision = "Shot"
            ' Each stage compounds on the last one and the first failure names the reason; for
            ' example, a threshold of 60 against a roll of 58 with prob -5 becomes Int(57.0) = 57,
            ' so the result is PassDef.
            SpotUp = CShort(VB.Int(SpotUp * ((100 + prob) / 100)))

            If ShotRoll > SpotUp Then
                j = False
                CurrentPlay.PlayerDecision = "PassDef"
            End If
            If j = True Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + heightmod) / 100)))
                If ShotRoll > SpotUp Then
                    j = False
                    CurrentPlay.PlayerDecision = "PassHt"
                End If
            End If
            If j = True Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + weightmod) / 100)))
                If ShotRoll > SpotUp Then
                    j = False
                    CurrentPlay.PlayerDecision = "PassWt"
                End If
            End If
            If j = True Then
                ' A negative DoubleMod from a double team can push the threshold below the roll
                ' even after every earlier stage passed.
                SpotUp = CShort(SpotUp + DoubleMod)
                If ShotRoll > SpotUp Then
                    j = False
                    CurrentPlay.PlayerDecision = "PassDoubled"
                End If
            End If
            sprng = j
        Else  '...................perconder pass
            ' In the pass branch the same stages run, but each one can turn the pass into a shot
            ' when the adjusted threshold reaches the roll.
            SpotUp = CShort(VB.Int(SpotUp * ((100 + prob) / 100)))
            If ShotRoll <= SpotUp Then
                j = True
                CurrentPlay.PlayerDecision = "ShotDef"
            End If

            If j = False Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + heightmod) / 100)))
                If ShotRoll <= SpotUp Then
                    j = True
                    CurrentPlay.PlayerDecision = "ShotHt"
                End If
            End If
            If j = False Then
                SpotUp = CShort(VB.Int(SpotUp * ((100 + weightmod) / 100)))
                If ShotRoll <= SpotUp Then
                    j = True
                    CurrentPlay.PlayerDecision = "ShotWt"
                End If
            End If
            If j = False Then
                SpotUp = SpotUp + DoubleMod
                If ShotRoll <= SpotUp Then
                    j = True
                    CurrentPlay.PlayerDecision = "ShotOpen"
                End If
            End If
            If j = True Then
                sprng = j
                ' Whichever stage turned it into a shot, the stored decision ends as plain Shot.
                CurrentPlay.PlayerDecision = "Shot"
            Else  'decide to drive
                ' The drive roll ranges over 1 to 100 minus the last threshold; a threshold of 40
                ' gives a roll of 1 to 60, so low shot thresholds leave a wider roll for the drive
                ' check.
                ShotRoll = CShort(VB.Int((100 - SpotUp) * VB.Rnd()) + 1)
                j = True
                If GameStatus.BallPosition < 12 Or GameStatus.BallPosition = 14 Then 'driving from perimeter
                    ' CShort rounds to the nearest even value, so a drive of 50 plus a dunk of 45
                    ' gives 72.5, which becomes 72.
                    SpotUp = CShort(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDrive + OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDunk / 2)
                Else
                    'posts
                    SpotUp = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDunk
                End If

                'lower 3point chance
                If GameTeams(GameStatus.Possession).ShootThrees = 1 Then SpotUp = CShort(VB.Int(SpotUp * 0.1))
                'more last second shot chance
                If GameStatus.Minutes = 0 And GameStatus.Seconds >= 45 Then
                    If GameTeams(GameStatus.Possession).TwoForOne = 1 Then
                        SpotUp = CShort(SpotUp * 2)
                    End If
                End If

                ' Unlike the shot path, the drive threshold is cut only inside this late-clock
                ' window.
                If GameStatus.Minutes = 0 And GameStatus.Seconds <= 35 And GameStatus.ShotClock <= GameStatus.Seconds Then
                    If GameTeams(GameStatus.Possession).LastShot = 1 Then
                        'if more than 5 seconds on the clock, a driving shot can be taken
                        If GameStatus.Seconds > 5 Then
                            SpotUp = CShort(VB.Int(SpotUp * 0.1))
                            temp = True
                        End If
                    End If
                End If

                SpotUp = CShort(VB.Int(SpotUp * ((100 + prob) / 100)))
                ' Only the defender adjustment applies to driving; height, weight and DoubleMod
                ' are not used here.
                If ShotRoll > SpotUp Then
                    j = False
                    'defender played pass, do it
                    CurrentPlay.PlayerDecision = "Pass"
                Else
                    CurrentPlay.PlayerDecision = "Drive"
                End If

                'if the ball handler is double teamed, dont let the player drive
                If GameStatus.DefenseLocation2(GameStatus.BallPosition) > 0 Then
                    ' A second defender at the ball's spot overrides a successful drive roll and
                    ' forces a pass.
                    CurrentPlay.PlayerDecision = "Pass"
                    j = False
                End If

                ' In every path sprng ends equal to j, so the late-clock assignment above never
                ' decides the return value by itself.
                sprng = j
            End If
        End If

        ' True means Shot or Drive is in PlayerDecision; False means one of the pass labels.
        GetShotDesire = sprng
    End Function

End Class
