Option Strict Off
Option Explicit On

Partial Public Class CSimEngine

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

        If CurrentPlay.DefenseSet = 1 Then
            If CurrentPlay.OffenseSet > 7 Then
                CheckForScreenPick = False
            Else
                CheckForScreenPick = True
            End If
        ElseIf CurrentPlay.DefenseSet = 2 Then
            If CurrentPlay.OffenseSet < 8 Then
                'determine the screen defense rating (defense aware rating of defense) and the
                'screen pick rating (offense aware rating of offense)
                defRating = 0
                For x = 1 To 5
                    ' The awareness rating is looked up by the current DefenseSet, so the same
                    ' players can block screens in one set and not in another.
                    defRating = defRating + OnCourt(GameStatus.Defenders, x).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next x

                'if defense rating is 50 or greater then defense picks up off screen
                If Int(defRating / 5) >= 50 Then
                    CheckForScreenPick = False
                Else
                    CheckForScreenPick = True 'send data back to module level
                End If
            ElseIf CurrentPlay.OffenseSet = 8 Or CurrentPlay.OffenseSet = 10 Then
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
        ElseIf CurrentPlay.DefenseSet = 3 Then
            If CurrentPlay.OffenseSet < 8 Then
                'determine the screen defense rating (defense aware rating of defense) and the
                'screen pick rating (offense aware rating of offense)
                defRating = 0
                For x = 1 To 5
                    defRating = defRating + OnCourt(GameStatus.Defenders, x).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next x

                'if defense rating is 50 or greater then defense picks up off screen
                If Int(defRating / 5) >= 50 Then
                    CheckForScreenPick = False
                Else
                    CheckForScreenPick = True 'send data back to module level
                End If
            ElseIf CurrentPlay.OffenseSet = 9 Or CurrentPlay.OffenseSet = 10 Then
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
        ElseIf CurrentPlay.DefenseSet = 4 Or CurrentPlay.DefenseSet = 5 Then
            If CurrentPlay.OffenseSet < 8 Then
                'determine the screen defense rating (defense aware rating of defense) and the
                'screen pick rating (offense aware rating of offense)
                defRating = 0
                For x = 1 To 5
                    defRating = defRating + OnCourt(GameStatus.Defenders, x).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next x

                'if defense rating is 50 or greater then defense picks up off screen
                If Int(defRating / 5) >= 50 Then
                    CheckForScreenPick = False
                Else
                    CheckForScreenPick = True 'send data back to module level
                End If
            ElseIf CurrentPlay.OffenseSet = 8 Or CurrentPlay.OffenseSet = 9 Then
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
        If CheckForScreenPick = True And CurrentPlay.OffenseSet <= 10 Then 'automatic screen rating has been met
            'determine screen pick rating (offense aware rating of offense) and screen defense rating
            '(defense aware rating of defense)
            pickRating = 0
            defRating = 0
            For x = 1 To 5
                pickRating = pickRating + OnCourt(GameStatus.Possession, x).Rating_OffenseAware(CurrentPlay.OffenseSet)
                defRating = defRating + OnCourt(GameStatus.Defenders, x).Rating_DefenseAware(CurrentPlay.DefenseSet)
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
        If GameStatus.BallPosition > 0 Then ' BallPosition is a offense zone (only in fs,fb,tfb,td)
            'possession team steal rating is determined by averaging ballhandling and scoring ability of
            '   possession team.  The personal foul rating is determined by averaging defense skill
            '   rating of opposing players with one defender (self).
            x = Int((10 - 1 + 1) * Rnd()) + 1
            ' Ball in play: the offense rating is half handling plus half scoring, truncated, plus
            ' a roll of 1 to 10. Handling 81 and scoring 60 give Int(70.5) = 70, for a range of 71
            ' to 80.
            iStealRate = Int(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Handling / 2 + OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring / 2) + x
        Else ' BallPosition is a out-of-bounds zone (only in ob)
            'no scoring fund for out of bounds plays
            'possession team steal rating is determined by averaging ballhandling and scoring ability of
            '   possession team.  The personal foul rating is determined by averaging defense skill
            '   rating of opposing players with one defender (self).
            x = Int((10 - 1 + 1) * Rnd()) + 1
            ' Out of bounds: the full handling rating is used with no scoring part, so the same 1
            ' to 10 roll sits on a larger base.
            iStealRate = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Handling + x
        End If

        'the defense defensive rating is simply the 4st primary skill of the defensive man.
        x = Int((45 - 1 + 1) * Rnd()) + 1
        iHandlingRate = Int(OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Steal / 2) + Int(OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender / 2) + x

        'decrease defensive rating for team defense that causes high pressure
        If CurrentPlay.DefenseSet > 5 Then ' 11=full court, 12=half court
            If CurrentPlay.DefensePressure >= 4 Then iHandlingRate = iHandlingRate + 15
            If CurrentPlay.DefensePressure < 4 Then iHandlingRate = iHandlingRate + 10
        Else
            If CurrentPlay.DefensePressure = 5 Then iHandlingRate = iHandlingRate + 15
            If CurrentPlay.DefensePressure = 4 Then iHandlingRate = iHandlingRate + 5
            If CurrentPlay.DefensePressure = 2 Then iHandlingRate = iHandlingRate - 5
            If CurrentPlay.DefensePressure = 1 Then iHandlingRate = iHandlingRate - 15
        End If

        'decrease defensive rating if defensive man is much smaller/weaker then offensive man
        If (OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Weight - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Weight) > 40 Then iHandlingRate = iHandlingRate - 60

        'increment amount of drives faced, for defense
        OnCourtStats(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).DrivesFaced = OnCourtStats(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).DrivesFaced + 1
        'we have the handling ratings for each team(possession and defense).  Highest handling rating steals the ball.
        If iStealRate >= iHandlingRate Then  'offense steals the ball
            GetDoubleSteal = "Offense"
        Else 'defense steals the ball
            GetDoubleSteal = "Defense"
            OnCourtStats(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).DrivesStopped = OnCourtStats(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).DrivesStopped + 1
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
        If CurrentPlay.PlayerDecision = "Shot" Then
            ' Each action uses its own handling weight: 0.5 for a shot, 0.55 for a pass, 0.45 for
            ' a dribble. With handling 70 on a pass, (100 - 70) * 0.55 = 16.5 truncates to 16.
            x = Int((100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Handling) * 0.5)
        ElseIf CurrentPlay.PlayerDecision = "Pass" Then
            ' For a pass the handling rating comes from PotentialAssistBy, not from
            ' PlayerWithBall.
            x = Int((100 - OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Handling) * 0.55)
        Else 'dribble
            x = Int((100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Handling) * 0.45)
        End If

        'increase the handle modifier for zone or trap defenses
        If CurrentPlay.DefenseSet >= 6 Then
            x = x + 2
        End If

        'decrease the mistake modifier based upon teams relative to each other
        If (GameTeams(GameStatus.Possession).TeamOffense / GameTeams(GameStatus.Defenders).TeamOffense) >= 1.25 Then 'possession team signif superior
            x = Int(x * 0.9)
        ElseIf (GameTeams(GameStatus.Possession).TeamOffense / GameTeams(GameStatus.Defenders).TeamOffense) < 0.55 Then  'possession team signif inferior
            x = Int(x * 1.15)
        End If

        'increase the mistake modifier for fatigue
        iFatigueMod = Int((100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy) / 10)

        x = x + iFatigueMod

        'if generated random number is less then or equal to modifier, mistake has been made
        If x >= iRandomNumRange Then 'mistake has been made
            CheckForOffenseMistake = True
            ' The ball is marked dead, out of bounds and not in a timeout before
            ' DeadballHousekeeping runs. The event is added after that.
            GameStatus.IsDeadball = True
            GameStatus.IsInbounds = False
            GameStatus.IsTimeout = False
            DeadballHousekeeping()
            'the type of mistake is based upon what the player is trying to do
            If CurrentPlay.PlayerDecision = "Shot" Then
                WriteGameLogPhrase("BadShotDribble")
            ElseIf CurrentPlay.PlayerDecision = "Pass" Then
                WriteGameLogPhrase("BadPass")
            Else 'dribble
                WriteGameLogPhrase("BadDribble")
            End If
            ' The defender of the ball handler is kept in iDefendedBy only when a mistake is made.
            HelpNeeded = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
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
        If OnCourt(GameStatus.Defenders, OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy).Rating_Defender >= 90 Then
            iRandomNumRange = iRandomNumRange + 10
        End If

        'if generated random number is less then or equal to modifier, mistake has been made
        If iRandomNumRange > 99 Then 'mistake has been made
            CheckForTenSeconds = True
            WriteGameLogPhrase("TenSeconds")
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

        If OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Doubled = 1 Then
            If GameStatus.BallPosition > 1 And GameStatus.BallPosition < 16 Then
                If GameStatus.BallPosition = 2 Then 'rtd
                    If GameStatus.DefenseLocation(1) > 0 Then
                        iTemp = GameStatus.DefenseLocation(1)
                        GameStatus.DefenseLocation2(2) = iTemp
                        GameStatus.DefenseLocation(1) = 0
                    End If
                End If
                If GameStatus.BallPosition = 3 Then 'ltd
                    If GameStatus.DefenseLocation(1) > 0 Then
                        iTemp = GameStatus.DefenseLocation(1)
                        GameStatus.DefenseLocation2(3) = iTemp
                        GameStatus.DefenseLocation(1) = 0
                    End If
                End If
                If GameStatus.BallPosition = 4 Then 'd4
                    If GameStatus.DefenseLocation(2) > 0 Then
                        iTemp = GameStatus.DefenseLocation(2)
                        GameStatus.DefenseLocation2(4) = iTemp
                        GameStatus.DefenseLocation(2) = 0
                    End If
                End If
                If GameStatus.BallPosition = 5 Then 'd5
                    If GameStatus.DefenseLocation(3) > 0 Then
                        iTemp = GameStatus.DefenseLocation(3)
                        GameStatus.DefenseLocation2(5) = iTemp
                        GameStatus.DefenseLocation(3) = 0
                    End If
                End If
                ' From 6 on, each position has fallback sources that are tried in order, so an
                ' earlier slot always wins over a later one.
                If GameStatus.BallPosition = 6 Then  'right block
                    If GameStatus.DefenseLocation(10) > 0 Then 'check for c
                        iTemp = GameStatus.DefenseLocation(10)
                        GameStatus.DefenseLocation2(6) = iTemp
                        GameStatus.DefenseLocation(10) = 0
                    ElseIf GameStatus.DefenseLocation(2) > 0 Then 'check for d4
                        iTemp = GameStatus.DefenseLocation(2)
                        GameStatus.DefenseLocation2(6) = iTemp
                        GameStatus.DefenseLocation(2) = 0
                    End If
                End If
                If GameStatus.BallPosition = 7 Then  'left block
                    If GameStatus.DefenseLocation(11) > 0 Then 'check for b
                        iTemp = GameStatus.DefenseLocation(11)
                        GameStatus.DefenseLocation2(7) = iTemp
                        GameStatus.DefenseLocation(11) = 0
                    ElseIf GameStatus.DefenseLocation(3) > 0 Then 'check for d5
                        iTemp = GameStatus.DefenseLocation(3)
                        GameStatus.DefenseLocation2(7) = iTemp
                        GameStatus.DefenseLocation(3) = 0
                    End If
                End If
                If GameStatus.BallPosition = 8 Then  'right short corner
                    If GameStatus.DefenseLocation(4) > 0 Then 'check for d1
                        iTemp = GameStatus.DefenseLocation(4)
                        GameStatus.DefenseLocation2(8) = iTemp
                        GameStatus.DefenseLocation(4) = 0
                    ElseIf GameStatus.DefenseLocation(6) > 0 Then 'check for rtd
                        iTemp = GameStatus.DefenseLocation(6)
                        GameStatus.DefenseLocation2(8) = iTemp
                        GameStatus.DefenseLocation(6) = 0
                    End If
                End If
                If GameStatus.BallPosition = 9 Then  'left short corner
                    If GameStatus.DefenseLocation(5) > 0 Then 'check for d2
                        iTemp = GameStatus.DefenseLocation(5)
                        GameStatus.DefenseLocation2(9) = iTemp
                        GameStatus.DefenseLocation(5) = 0
                    ElseIf GameStatus.DefenseLocation(7) > 0 Then 'check for ltd
                        iTemp = GameStatus.DefenseLocation(7)
                        GameStatus.DefenseLocation2(9) = iTemp
                        GameStatus.DefenseLocation(7) = 0
                    End If
                End If
                If GameStatus.BallPosition = 10 Then  'right sideline
                    If GameStatus.DefenseLocation(14) > 0 Then 'check for e
                        iTemp = GameStatus.DefenseLocation(14)
                        GameStatus.DefenseLocation2(10) = iTemp
                        GameStatus.DefenseLocation(14) = 0
                    ElseIf GameStatus.DefenseLocation(6) > 0 Then 'check for rtd
                        iTemp = GameStatus.DefenseLocation(6)
                        GameStatus.DefenseLocation2(10) = iTemp
                        GameStatus.DefenseLocation(6) = 0
                    End If
                End If
                If GameStatus.BallPosition = 11 Then  'left sideline
                    If GameStatus.DefenseLocation(14) > 0 Then 'check for e
                        iTemp = GameStatus.DefenseLocation(14)
                        GameStatus.DefenseLocation2(11) = iTemp
                        GameStatus.DefenseLocation(14) = 0
                    ElseIf GameStatus.DefenseLocation(7) > 0 Then 'check for ltd
                        iTemp = GameStatus.DefenseLocation(7)
                        GameStatus.DefenseLocation2(11) = iTemp
                        GameStatus.DefenseLocation(7) = 0
                    End If
                End If
                ' Positions 12 to 15 have three candidate sources. Slots 15 and 14 also act as
                ' fallbacks for 10 and 11, so a defender taken here is no longer available
                ' elsewhere.
                If GameStatus.BallPosition = 12 Then  'right top
                    If GameStatus.DefenseLocation(6) > 0 Then 'check for rtd
                        iTemp = GameStatus.DefenseLocation(6)
                        GameStatus.DefenseLocation2(12) = iTemp
                        GameStatus.DefenseLocation(6) = 0
                    ElseIf GameStatus.DefenseLocation(8) > 0 Then 'check for rtsc
                        iTemp = GameStatus.DefenseLocation(8)
                        GameStatus.DefenseLocation2(12) = iTemp
                        GameStatus.DefenseLocation(8) = 0
                    ElseIf GameStatus.DefenseLocation(15) > 0 Then 'check for a
                        iTemp = GameStatus.DefenseLocation(15)
                        GameStatus.DefenseLocation2(12) = iTemp
                        GameStatus.DefenseLocation(15) = 0
                    End If
                End If
                If GameStatus.BallPosition = 13 Then  'left top
                    If GameStatus.DefenseLocation(7) > 0 Then 'check for ltd
                        iTemp = GameStatus.DefenseLocation(7)
                        GameStatus.DefenseLocation2(13) = iTemp
                        GameStatus.DefenseLocation(7) = 0
                    ElseIf GameStatus.DefenseLocation(9) > 0 Then 'check for ltsc
                        iTemp = GameStatus.DefenseLocation(9)
                        GameStatus.DefenseLocation2(13) = iTemp
                        GameStatus.DefenseLocation(9) = 0
                    ElseIf GameStatus.DefenseLocation(15) > 0 Then 'check for a
                        iTemp = GameStatus.DefenseLocation(15)
                        GameStatus.DefenseLocation2(13) = iTemp
                        GameStatus.DefenseLocation(15) = 0
                    End If
                End If
                If GameStatus.BallPosition = 14 Then  'top key
                    If GameStatus.DefenseLocation(11) > 0 Then 'check for b
                        iTemp = GameStatus.DefenseLocation(11)
                        GameStatus.DefenseLocation2(14) = iTemp
                        GameStatus.DefenseLocation(11) = 0
                    ElseIf GameStatus.DefenseLocation(10) > 0 Then 'check for c
                        iTemp = GameStatus.DefenseLocation(10)
                        GameStatus.DefenseLocation2(14) = iTemp
                        GameStatus.DefenseLocation(10) = 0
                    ElseIf GameStatus.DefenseLocation(1) > 0 Then 'check for ctd
                        iTemp = GameStatus.DefenseLocation(1)
                        GameStatus.DefenseLocation2(14) = iTemp
                        GameStatus.DefenseLocation(1) = 0
                    End If
                End If
                If GameStatus.BallPosition = 15 Then 'wings
                    If GameStatus.DefenseLocation(11) > 0 Then 'check for b
                        iTemp = GameStatus.DefenseLocation(11)
                        GameStatus.DefenseLocation2(15) = iTemp
                        GameStatus.DefenseLocation(11) = 0
                    ElseIf GameStatus.DefenseLocation(10) > 0 Then 'check for c
                        iTemp = GameStatus.DefenseLocation(10)
                        GameStatus.DefenseLocation2(15) = iTemp
                        GameStatus.DefenseLocation(10) = 0
                    ElseIf GameStatus.DefenseLocation(14) > 0 Then 'check for e
                        iTemp = GameStatus.DefenseLocation(14)
                        GameStatus.DefenseLocation2(15) = iTemp
                        GameStatus.DefenseLocation(14) = 0
                    End If
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Runs when an offensive mistake kills the ball. The double-team help that CheckForDefensePick
    ''' set in DefenseLocation2 is called off.
    ''' </summary>
    Private Sub DeadballHousekeeping()
        Dim i As Short

        For i = 1 To 16
            GameStatus.DefenseLocation2(i) = 0
        Next i
    End Sub
End Class
