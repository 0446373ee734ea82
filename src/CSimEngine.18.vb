Option Strict Off
Option Explicit On

Partial Public Class CSimEngine
    ''' <summary>
    ''' Set by CheckForOffenseMistake when a mistake occurs.
    ''' </summary>
    Private iDefendedBy As Short
    Private clsPlayers(,) As CPlayer
    Private clsPerformance(,) As CPerformance
    Private clsTeamInfo() As CTeamInfo
    Private clsBall As CBall
    Private clsSimSwitches As CSimSwitches

    ''' <summary>
    ''' Decides whether the offense picks off a screen. An automatic gate is set for each defense
    ''' set, then the team average pick rating is rolled against a damped defense rating.
    ''' </summary>
    Private Function CheckForScreenPick() As Boolean
        Dim iTemp As Boolean '                       flag to indicate found
        Dim defRating As Short
        Dim pickRating As Short
        Dim x As Short
        Dim iRandom As Short

        iTemp = False

        If clsSimSwitches.DefenseSet = 1 Then
            If clsSimSwitches.OffenseSet > 7 Then
                CheckForScreenPick = False
            Else
                CheckForScreenPick = True
            End If
        ElseIf clsSimSwitches.DefenseSet = 2 Then
            If clsSimSwitches.OffenseSet < 8 Then
                'determine the screen defense rating (defense aware rating of defense) and the
                'screen pick rating (offense aware rating of offense)
                defRating = 0
                For x = 1 To 5
                    ' The awareness rating is looked up by the current DefenseSet, so the same
                    ' players can block screens in one set and not in another.
                    defRating = defRating + clsPlayers(clsBall.Defenders, x).Rating_DefenseAware(clsSimSwitches.DefenseSet)
                Next x

                'if defense rating is 50 or greater then defense picks up off screen
                If Int(defRating / 5) >= 50 Then
                    CheckForScreenPick = False
                Else
                    CheckForScreenPick = True 'send data back to module level
                End If
            ElseIf clsSimSwitches.OffenseSet = 8 Or clsSimSwitches.OffenseSet = 10 Then
                'hold break (defense) versus pick and roll (offense)
                'if generated random number is less then or equal to 25 then take break away from pick
                iRandom = Int((100 - 1 + 1) * Rnd()) + 1
                If iRandom <= 25 Then  'take break away from pick
                    CheckForScreenPick = True
                Else
                    CheckForScreenPick = False
                End If
            Else
                CheckForScreenPick = True
            End If
        ElseIf clsSimSwitches.DefenseSet = 3 Then
            If clsSimSwitches.OffenseSet < 8 Then
                'determine the screen defense rating (defense aware rating of defense) and the
                'screen pick rating (offense aware rating of offense)
                defRating = 0
                For x = 1 To 5
                    defRating = defRating + clsPlayers(clsBall.Defenders, x).Rating_DefenseAware(clsSimSwitches.DefenseSet)
                Next x

                'if defense rating is 50 or greater then defense picks up off screen
                If Int(defRating / 5) >= 50 Then
                    CheckForScreenPick = False
                Else
                    CheckForScreenPick = True 'send data back to module level
                End If
            ElseIf clsSimSwitches.OffenseSet = 9 Or clsSimSwitches.OffenseSet = 10 Then
                'hold break (defense) versus pick and roll (offense)
                'if generated random number is less then or equal to 25 then take break away from pick
                iRandom = Int((100 - 1 + 1) * Rnd()) + 1
                If iRandom <= 25 Then  'take break away from pick
                    CheckForScreenPick = True
                Else
                    CheckForScreenPick = False
                End If
            Else
                CheckForScreenPick = True
            End If
        ElseIf clsSimSwitches.DefenseSet = 4 Or clsSimSwitches.DefenseSet = 5 Then
            If clsSimSwitches.OffenseSet < 8 Then
                'determine the screen defense rating (defense aware rating of defense) and the
                'screen pick rating (offense aware rating of offense)
                defRating = 0
                For x = 1 To 5
                    defRating = defRating + clsPlayers(clsBall.Defenders, x).Rating_DefenseAware(clsSimSwitches.DefenseSet)
                Next x

                'if defense rating is 50 or greater then defense picks up off screen
                If Int(defRating / 5) >= 50 Then
                    CheckForScreenPick = False
                Else
                    CheckForScreenPick = True 'send data back to module level
                End If
            ElseIf clsSimSwitches.OffenseSet = 8 Or clsSimSwitches.OffenseSet = 9 Then
                'hold break (defense) versus pick and roll (offense)
                'if generated random number is less then or equal to 25 then take break away from pick
                iRandom = Int((100 - 1 + 1) * Rnd()) + 1
                If iRandom <= 25 Then  'take break away from pick
                    CheckForScreenPick = True
                Else
                    CheckForScreenPick = False
                End If
            Else
                CheckForScreenPick = True
            End If
        End If

        'proceed if automatic screen rating is met
        If CheckForScreenPick = True And clsSimSwitches.OffenseSet <= 10 Then 'automatic screen rating has been met
            'determine screen pick rating (offense aware rating of offense) and screen defense rating
            '(defense aware rating of defense)
            pickRating = 0
            defRating = 0
            For x = 1 To 5
                pickRating = pickRating + clsPlayers(clsBall.Possession, x).Rating_OffenseAware(clsSimSwitches.OffenseSet)
                defRating = defRating + clsPlayers(clsBall.Defenders, x).Rating_DefenseAware(clsSimSwitches.DefenseSet)
            Next x
            pickRating = Int(pickRating / 5)
            ' Worked example: five defense-aware ratings summing to 300 average 60, and 60 * 0.95
            ' gives 57. A pick average of 70 then becomes Int(70 * (1 - 0.57)) = 30, so the screen
            ' is picked off on rolls 1 to 30, a 30% chance.
            defRating = Int(defRating / 5 * 0.95) 'screen rating (pick rating) is slightly higher
            ' A defensive average of 100 or more leaves a pick rating of 0, so the roll at 131 can
            ' never succeed.
            pickRating = Int(pickRating * (1 - (defRating / 100)))

            'generate random number
            iRandom = Int((100 - 1 + 1) * Rnd()) + 1
            If iRandom <= pickRating Then  'offense picks off screen
                iTemp = True
            Else
                iTemp = False
            End If
        End If

        Return iTemp
    End Function

    '----------------------------------------------------------------------
    'PURPOSE: Check for double team 'steal of the ball' before the action is checked
    '           for and offensive mistake.
    Private Function GetDoubleSteal() As String
        Dim iStealRate As Short ' steal rate 	
        Dim iHandlingRate As Short 'ball handling rating		
        Dim x As Short

        'the possession team steal rate is determined by averaging the ball handling/passing and
        '	scoring ability of the possession team
        'the defense is just one defender attempting to steal the ball
        'the possession team ballhandling/passing rating is determined by averaging the 
        '	ballhandling rating of the ball handler and the offensive aware rating of every other
        '	offensive player
        If clsBall.BallPosition > 0 Then ' BallPosition is a offense zone (only in fs,fb,tfb,td)
            'possession team steal rating is determined by averaging ballhandling and scoring ability of
            '   possession team.  The personal foul rating is determined by averaging defense skill
            '   rating of opposing players with one defender (self).
            x = Int((10 - 1 + 1) * Rnd()) + 1
            ' Ball in play: the offense rating is half handling plus half scoring, truncated, plus
            ' a roll of 1 to 10. Handling 81 and scoring 60 give Int(70.5) = 70, for a range of 71
            ' to 80.
            iStealRate = Int(clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Rating_Handling / 2 + clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Rating_Scoring / 2) + x
        Else ' BallPosition is a out-of-bounds zone (only in ob)
            'no scoring fund for out of bounds plays
            'possession team steal rating is determined by averaging ballhandling and scoring ability of
            '   possession team.  The personal foul rating is determined by averaging defense skill
            '   rating of opposing players with one defender (self).
            x = Int((10 - 1 + 1) * Rnd()) + 1
            ' Out of bounds: the full handling rating is used with no scoring part, so the same 1
            ' to 10 roll sits on a larger base.
            iStealRate = clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Rating_Handling + x
        End If

        'the defense defensive rating is simply the 4st primary skill of the defensive man.
        x = Int((45 - 1 + 1) * Rnd()) + 1
        iHandlingRate = Int(clsPlayers(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).Rating_Steal / 2) + Int(clsPlayers(clsBall.Defenders, clsBall.PlayerWithBall).Rating_Defender / 2) + x

        'decrease defensive rating for team defense that causes high pressure
        If clsSimSwitches.DefenseSet > 5 Then ' 11=full court, 12=half court
            If clsSimSwitches.DefensePressure >= 4 Then iHandlingRate = iHandlingRate + 15
            If clsSimSwitches.DefensePressure < 4 Then iHandlingRate = iHandlingRate + 10
        Else
            If clsSimSwitches.DefensePressure = 5 Then iHandlingRate = iHandlingRate + 15
            If clsSimSwitches.DefensePressure = 4 Then iHandlingRate = iHandlingRate + 5
            If clsSimSwitches.DefensePressure = 2 Then iHandlingRate = iHandlingRate - 5
            If clsSimSwitches.DefensePressure = 1 Then iHandlingRate = iHandlingRate - 15
        End If

        'decrease defensive rating if defensive man is much smaller/weaker then offensive man
        If (clsPlayers(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).Weight - clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Weight) > 40 Then iHandlingRate = iHandlingRate - 60

        'increment amount of drives faced, for defense
        clsPerformance(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).DrivesFaced = clsPerformance(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).DrivesFaced + 1
        'we have the handling ratings for each team(possession and defense).  Highest handling rating steals the ball.
        If iStealRate >= iHandlingRate Then  'offense steals the ball
            GetDoubleSteal = "Offense"
        Else 'defense steals the ball
            GetDoubleSteal = "Defense"
            clsPerformance(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).DrivesStopped = clsPerformance(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).DrivesStopped + 1
        End If

        Return GetDoubleSteal
    End Function

    '----------------------------------------------------------------------
    'PURPOSE: Check for an offensive mistake
    Public Function CheckForOffenseMistake() As Boolean
        Dim x As Short
        Dim iRandomNumRange As Short
        Dim iFatigueMod As Short

        x = 0
        ' The mistake roll runs from 1 to 800. A modifier of 22 gives a mistake on rolls 1 to 22,
        ' about 2.75%.
        iRandomNumRange = Int((800 - 1 + 1) * Rnd()) + 1

        'get handle modifier based upon the type of action
        If clsSimSwitches.PlayerDecision = "Shot" Then
            ' Each action uses its own handling weight: 0.5 for a shot, 0.55 for a pass, 0.45 for
            ' a dribble. With handling 70 on a pass, (100 - 70) * 0.55 = 16.5 truncates to 16.
            x = Int((100 - clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Rating_Handling) * 0.5)
        ElseIf clsSimSwitches.PlayerDecision = "Pass" Then
            ' For a pass the handling rating comes from PotentialAssistBy, not from
            ' PlayerWithBall.
            x = Int((100 - clsPlayers(clsBall.Possession, clsBall.PotentialAssistBy).Rating_Handling) * 0.55)
        Else 'dribble
            x = Int((100 - clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Rating_Handling) * 0.45)
        End If

        'increase the handle modifier for zone or trap defenses
        If clsSimSwitches.DefenseSet >= 6 Then
            x = x + 2
        End If

        'decrease the mistake modifier based upon teams relative to each other
        If (clsTeamInfo(clsBall.Possession).TeamOffense / clsTeamInfo(clsBall.Defenders).TeamOffense) >= 1.25 Then 'possession team signif superior
            x = Int(x * 0.9)
        ElseIf (clsTeamInfo(clsBall.Possession).TeamOffense / clsTeamInfo(clsBall.Defenders).TeamOffense) < 0.55 Then  'possession team signif inferior
            x = Int(x * 1.15)
        End If

        'increase the mistake modifier for fatigue
        iFatigueMod = Int((100 - clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Rating_CurrentEnergy) / 10)

        x = x + iFatigueMod

        'if generated random number is less then or equal to modifier, mistake has been made
        If x >= iRandomNumRange Then 'mistake has been made
            CheckForOffenseMistake = True
            ' The ball is marked dead, out of bounds and not in a timeout before
            ' DeadballHousekeeping runs. The event is added after that.
            clsBall.IsDeadball = True
            clsBall.IsInbounds = False
            clsBall.IsTimeout = False
            DeadballHousekeeping()
            'the type of mistake is based upon what the player is trying to do
            If clsSimSwitches.PlayerDecision = "Shot" Then
                AddEventToPlay("BadShotDribble")
            ElseIf clsSimSwitches.PlayerDecision = "Pass" Then
                AddEventToPlay("BadPass")
            Else 'dribble
                AddEventToPlay("BadDribble")
            End If
            ' The defender of the ball handler is kept in iDefendedBy only when a mistake is made.
            iDefendedBy = clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy
        Else
            CheckForOffenseMistake = False
        End If

        Return CheckForOffenseMistake
    End Function

    Public Function CheckForTenSeconds() As Boolean
        Dim x As Short
        Dim iRandomNumRange As Short

        x = 0

        'compute random number
        iRandomNumRange = Int((100 - 1 + 1) * Rnd()) + 1

        'if the ball handler is defending a great defensive player then increase the range
        If clsPlayers(clsBall.Defenders, clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).DefendedBy).Rating_Defender >= 90 Then
            iRandomNumRange = iRandomNumRange + 10
        End If

        'if generated random number is less then or equal to modifier, mistake has been made
        If iRandomNumRange > 99 Then 'mistake has been made
            CheckForTenSeconds = True
            AddEventToPlay("TenSeconds")
        Else
            CheckForTenSeconds = False
        End If

        Return CheckForTenSeconds
    End Function

    '--------------------------------------------------------------------------
    'PURPOSE:	Increments the defense location of the draft defender.
    '			The purpose is of this is that every defender that is shifted
    '           to post the ball; there must be another defender to pick up the
    '			zone he left.  At this point in the sim the defender
    '			that is closest will pick it up.  The basic reason
    '           is to alert the user of any defender
    '			that will be open to receive an inbound pass.
    Private Sub CheckForDefensePick()
        Dim iTemp As Short

        'if the defense doubled and the ball is in the 3 seconds and the player
        '   passes to the post then, the player on the creaseswitch (rtdefender)
        '   is posting up the closest defender to the top will pick up the zone.

        If clsPlayers(clsBall.Possession, clsBall.PlayerWithBall).Doubled = 1 Then
            If clsBall.BallPosition > 1 And clsBall.BallPosition < 16 Then
                If clsBall.BallPosition = 2 Then 'rtd
                    If clsBall.DefenseLocation(1) > 0 Then
                        iTemp = clsBall.DefenseLocation(1)
                        clsBall.DefenseLocation2(2) = iTemp
                        clsBall.DefenseLocation(1) = 0
                    End If
                End If
                If clsBall.BallPosition = 3 Then 'ltd
                    If clsBall.DefenseLocation(1) > 0 Then
                        iTemp = clsBall.DefenseLocation(1)
                        clsBall.DefenseLocation2(3) = iTemp
                        clsBall.DefenseLocation(1) = 0
                    End If
                End If
                If clsBall.BallPosition = 4 Then 'd4
                    If clsBall.DefenseLocation(2) > 0 Then
                        iTemp = clsBall.DefenseLocation(2)
                        clsBall.DefenseLocation2(4) = iTemp
                        clsBall.DefenseLocation(2) = 0
                    End If
                End If
                If clsBall.BallPosition = 5 Then 'd5
                    If clsBall.DefenseLocation(3) > 0 Then
                        iTemp = clsBall.DefenseLocation(3)
                        clsBall.DefenseLocation2(5) = iTemp
                        clsBall.DefenseLocation(3) = 0
                    End If
                End If
                ' From 6 on, each position has fallback sources that are tried in order, so an
                ' earlier slot always wins over a later one.
                If clsBall.BallPosition = 6 Then  'right block
                    If clsBall.DefenseLocation(10) > 0 Then 'check for c
                        iTemp = clsBall.DefenseLocation(10)
                        clsBall.DefenseLocation2(6) = iTemp
                        clsBall.DefenseLocation(10) = 0
                    ElseIf clsBall.DefenseLocation(2) > 0 Then 'check for d4
                        iTemp = clsBall.DefenseLocation(2)
                        clsBall.DefenseLocation2(6) = iTemp
                        clsBall.DefenseLocation(2) = 0
                    End If
                End If
                If clsBall.BallPosition = 7 Then  'left block
                    If clsBall.DefenseLocation(11) > 0 Then 'check for b
                        iTemp = clsBall.DefenseLocation(11)
                        clsBall.DefenseLocation2(7) = iTemp
                        clsBall.DefenseLocation(11) = 0
                    ElseIf clsBall.DefenseLocation(3) > 0 Then 'check for d5
                        iTemp = clsBall.DefenseLocation(3)
                        clsBall.DefenseLocation2(7) = iTemp
                        clsBall.DefenseLocation(3) = 0
                    End If
                End If
                If clsBall.BallPosition = 8 Then  'right short corner
                    If clsBall.DefenseLocation(4) > 0 Then 'check for d1
                        iTemp = clsBall.DefenseLocation(4)
                        clsBall.DefenseLocation2(8) = iTemp
                        clsBall.DefenseLocation(4) = 0
                    ElseIf clsBall.DefenseLocation(6) > 0 Then 'check for rtd
                        iTemp = clsBall.DefenseLocation(6)
                        clsBall.DefenseLocation2(8) = iTemp
                        clsBall.DefenseLocation(6) = 0
                    End If
                End If
                If clsBall.BallPosition = 9 Then  'left short corner
                    If clsBall.DefenseLocation(5) > 0 Then 'check for d2
                        iTemp = clsBall.DefenseLocation(5)
                        clsBall.DefenseLocation2(9) = iTemp
                        clsBall.DefenseLocation(5) = 0
                    ElseIf clsBall.DefenseLocation(7) > 0 Then 'check for ltd
                        iTemp = clsBall.DefenseLocation(7)
                        clsBall.DefenseLocation2(9) = iTemp
                        clsBall.DefenseLocation(7) = 0
                    End If
                End If
                If clsBall.BallPosition = 10 Then  'right sideline
                    If clsBall.DefenseLocation(14) > 0 Then 'check for e
                        iTemp = clsBall.DefenseLocation(14)
                        clsBall.DefenseLocation2(10) = iTemp
                        clsBall.DefenseLocation(14) = 0
                    ElseIf clsBall.DefenseLocation(6) > 0 Then 'check for rtd
                        iTemp = clsBall.DefenseLocation(6)
                        clsBall.DefenseLocation2(10) = iTemp
                        clsBall.DefenseLocation(6) = 0
                    End If
                End If
                If clsBall.BallPosition = 11 Then  'left sideline
                    If clsBall.DefenseLocation(14) > 0 Then 'check for e
                        iTemp = clsBall.DefenseLocation(14)
                        clsBall.DefenseLocation2(11) = iTemp
                        clsBall.DefenseLocation(14) = 0
                    ElseIf clsBall.DefenseLocation(7) > 0 Then 'check for ltd
                        iTemp = clsBall.DefenseLocation(7)
                        clsBall.DefenseLocation2(11) = iTemp
                        clsBall.DefenseLocation(7) = 0
                    End If
                End If
                ' Positions 12 to 15 have three candidate sources. Slots 15 and 14 also act as
                ' fallbacks for 10 and 11, so a defender taken here is no longer available
                ' elsewhere.
                If clsBall.BallPosition = 12 Then  'right top
                    If clsBall.DefenseLocation(6) > 0 Then 'check for rtd
                        iTemp = clsBall.DefenseLocation(6)
                        clsBall.DefenseLocation2(12) = iTemp
                        clsBall.DefenseLocation(6) = 0
                    ElseIf clsBall.DefenseLocation(8) > 0 Then 'check for rtsc
                        iTemp = clsBall.DefenseLocation(8)
                        clsBall.DefenseLocation2(12) = iTemp
                        clsBall.DefenseLocation(8) = 0
                    ElseIf clsBall.DefenseLocation(15) > 0 Then 'check for a
                        iTemp = clsBall.DefenseLocation(15)
                        clsBall.DefenseLocation2(12) = iTemp
                        clsBall.DefenseLocation(15) = 0
                    End If
                End If
                If clsBall.BallPosition = 13 Then  'left top
                    If clsBall.DefenseLocation(7) > 0 Then 'check for ltd
                        iTemp = clsBall.DefenseLocation(7)
                        clsBall.DefenseLocation2(13) = iTemp
                        clsBall.DefenseLocation(7) = 0
                    ElseIf clsBall.DefenseLocation(9) > 0 Then 'check for ltsc
                        iTemp = clsBall.DefenseLocation(9)
                        clsBall.DefenseLocation2(13) = iTemp
                        clsBall.DefenseLocation(9) = 0
                    ElseIf clsBall.DefenseLocation(15) > 0 Then 'check for a
                        iTemp = clsBall.DefenseLocation(15)
                        clsBall.DefenseLocation2(13) = iTemp
                        clsBall.DefenseLocation(15) = 0
                    End If
                End If
                If clsBall.BallPosition = 14 Then  'top key
                    If clsBall.DefenseLocation(11) > 0 Then 'check for b
                        iTemp = clsBall.DefenseLocation(11)
                        clsBall.DefenseLocation2(14) = iTemp
                        clsBall.DefenseLocation(11) = 0
                    ElseIf clsBall.DefenseLocation(10) > 0 Then 'check for c
                        iTemp = clsBall.DefenseLocation(10)
                        clsBall.DefenseLocation2(14) = iTemp
                        clsBall.DefenseLocation(10) = 0
                    ElseIf clsBall.DefenseLocation(1) > 0 Then 'check for ctd
                        iTemp = clsBall.DefenseLocation(1)
                        clsBall.DefenseLocation2(14) = iTemp
                        clsBall.DefenseLocation(1) = 0
                    End If
                End If
                If clsBall.BallPosition = 15 Then 'wings
                    If clsBall.DefenseLocation(11) > 0 Then 'check for b
                        iTemp = clsBall.DefenseLocation(11)
                        clsBall.DefenseLocation2(15) = iTemp
                        clsBall.DefenseLocation(11) = 0
                    ElseIf clsBall.DefenseLocation(10) > 0 Then 'check for c
                        iTemp = clsBall.DefenseLocation(10)
                        clsBall.DefenseLocation2(15) = iTemp
                        clsBall.DefenseLocation(10) = 0
                    ElseIf clsBall.DefenseLocation(14) > 0 Then 'check for e
                        iTemp = clsBall.DefenseLocation(14)
                        clsBall.DefenseLocation2(15) = iTemp
                        clsBall.DefenseLocation(14) = 0
                    End If
                End If
            End If
        End If
    End Sub

End Class
