' Runs one possession step by step, with each method storing the next step's name in
' CurrentPlay.PlayFlag instead of calling it directly. DetermineAction refreshes positions.
' DetermineAction2 takes the player's decision and settles fouls and shot-clock violations first.
' Carryout sends the decision to the pass (C0AA1), drive, dribble or shot routine. C0AA1 and
' SimDribble move the ball between the 16 spots held in GameStatus.OffenseLocation and advance
' CurrentPlay.PlayStage, so every step reads and writes the shared GameStatus and CurrentPlay
' objects.
Partial Public Class CSimEngine

    ''' <summary>
    ''' Positions are refreshed only when BallPosition is above 0; the turnover, stopped fast break
    ''' and shot-clock paths in this file set it to 0, so the next step after them skips
    ''' Call_Set_Positions. PlayFlag moves on to DetermineAction2 either way.
    ''' </summary>
    Private Sub DetermineAction()
        If GameStatus.BallPosition > 0 Then
            'DetermineAction
            Call_Set_Positions()
        End If

        With CurrentPlay
            .PlayFlag = "DetermineAction2"
        End With
    End Sub

    Private Sub DetermineAction2()
        'Get player decision from Player Object
        CurrentPlay.PlayerDecision = Me.GetPlayerDecision

        ' FoulOnPlay is recomputed only for a pass; for Drive, Dribble or Shot the value already
        ' held in GameStatus is what the foul test below reads.
        If CurrentPlay.PlayerDecision = "Pass" Then
            GameStatus.FoulOnPlay = Me.CheckForFoul()
        End If

        If GameStatus.FoulOnPlay = True Then

            GameStatus.IsDeadball = True
            Me.CheckForSubs()

            ' Defenders 0 is paired with BonusAway and TeamFoulsHome, Defenders 1 with BonusHome
            ' and TeamFoulsAway. Example: defense 0, BonusAway set, TeamFoulsHome 7 gives
            ' FoulShotsLeft 11, while TeamFoulsHome 10 or more gives 2; either way the next step
            ' is ShootFreeThrow.
            If GameStatus.Defenders = 0 And GameStatus.BonusAway = True Then
                CurrentPlay.IsShootingFoul = True
                If GameStatus.TeamFoulsHome < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If
                CurrentPlay.PlayFlag = "ShootFreeThrow"
                Return
            ElseIf GameStatus.Defenders = 1 And GameStatus.BonusHome = True Then
                CurrentPlay.IsShootingFoul = True
                If GameStatus.TeamFoulsAway < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If
                CurrentPlay.PlayFlag = "ShootFreeThrow"
                Return
            Else
                ' A foul with the fouled side not in the bonus gives no shots; play continues and
                ' SetShotClock runs for the new count.
                CurrentPlay.IsShootingFoul = False
                CurrentPlay.FoulShotsLeft = 0
                CurrentPlay.PlayFlag = "ContinuePossession"
                Me.SetShotClock()
                Return
            End If
        ElseIf GameStatus.ShotClock <= 0 And CurrentPlay.PlayerDecision <> "Shot" Then
            'check SHOT CLOCK violation
            Me.GameLog.WriteLine("The ref blows the whistle...a shot-clock violation has been called!")
            ' The violation fires only when the clock is at or below 0 and the decision is not
            ' Shot, so a shot taken at 0 still goes to CarryOutAction. HelpNeeded and the forced
            ' Dribble decision are set before HandleCharge and EndPossession run, so both calls
            ' see them.
            Me.HelpNeeded = Me.OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
            CurrentPlay.PlayerDecision = "Dribble"
            Me.HandleCharge()
            Me.EndPossession()
            GameStatus.BasketScored = False
            GameStatus.IsDeadball = True
            GameStatus.IsInbounds = False
            GameStatus.IsTimeout = False
            ' BallPosition 0 together with IsNewPossession and NewPlayStarted marks a fresh
            ' possession, and the following DetermineAction will not call Call_Set_Positions.
            GameStatus.BallPosition = 0
            CurrentPlay.PlayFlag = "ContinuePossession"
            GameStatus.IsNewPossession = True
            CurrentPlay.NewPlayStarted = True
            Me.CheckForSubs()
            Return
        Else
            ' No foul and no violation, so the chosen action is carried out next.
            CurrentPlay.PlayFlag = "CarryOutAction"
        End If
    End Sub

    ''' <summary>
    ''' A decision that is none of the four strings does nothing here and leaves PlayFlag as
    ''' DetermineAction2 set it.
    ''' </summary>
    Private Sub Carryout()
        If CurrentPlay.PlayerDecision = "Pass" Then
            Me.C0AA1()
        ElseIf CurrentPlay.PlayerDecision = "Drive" Then
            Me.SimOffensiveDrive()
        ElseIf CurrentPlay.PlayerDecision = "Dribble" Then
            Me.SimDribble()
        ElseIf CurrentPlay.PlayerDecision = "Shot" Then
            Me.RunSpecialBlock()
        End If
    End Sub

    ''' <summary>
    ''' C0AA1 resolves a pass. Clock time is taken before any outcome is decided, so a stolen or
    ''' stopped pass still uses time.
    ''' </summary>
    Private Sub C0AA1()
        'Pass
        Dim EndPass As Boolean = False
        Dim StealSw As Boolean = False
        Dim PassPercent As Short
        Dim PassGo As Short
        Dim TempOff As Short
        Dim Counter As Short

        ' FoulOnPlay is cleared so a foul from an earlier step cannot carry into this pass.
        GameStatus.FoulOnPlay = False

        PassGo = Me.GetTimeOffClock(1, 4)
        Me.TakeTimeOff(PassGo)

        ' The passer is kept as PotentialAssistBy before the ball is handed to PassTarget.
        GameStatus.PotentialAssistBy = GameStatus.PlayerWithBall
        GameStatus.PlayerWithBall = CurrentPlay.PassTarget

        'Set ball position
        For Counter = 1 To 16
            ' If PassTarget holds no spot, BallPosition keeps its old value; if it appears in
            ' several spots, the highest-numbered one wins.
            If GameStatus.PlayerWithBall = GameStatus.OffenseLocation(Counter) Then
                GameStatus.BallPosition = Counter
            End If
        Next Counter

        ' Passes made off a drive or a double are never checked against the post-screen steal
        ' zone, so they cannot be stolen here.
        If CurrentPlay.PassedOffDrive = False And CurrentPlay.PassedOffDouble = False Then
            EndPass = Me.CheckForPostScreenStealZone()
        Else
            EndPass = False
        End If

        'MISTAKE BY OFFENSE (pass exits court)
        If EndPass = False Then
            ' The offensive mistake check runs only when no steal occurred, so a pass ends in at
            ' most one of the two turnovers.
            StealSw = Me.CheckForOffenseMistake()
        End If

        If EndPass = True Then
            'Steal
            Me.HandleCharge()
            Me.EndPossession()

            CurrentPlay.PlayResult = "PassStolen"

            'Check to see if Steal lead to Fast Break
            TempOff = Int(100 * Rnd()) + 1
            ' TempOff is 1 to 100, so 46 values out of 100 (55 and up) turn the steal into a fast
            ' break; the rest reset the ball to spot 0.
            If TempOff >= 55 Then 'Made FB % tougher
                'Real people know to slow the game down
                CurrentPlay.PlayFlag = "PassStealFastBreak"
            Else
                'Stopped the break
                GameStatus.BallPosition = 0
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        ElseIf EndPass = False And StealSw = True Then
            'Turn Over
            Me.HandleCharge()
            Me.EndPossession()
            ' A mistake is a plain turnover: no fast break roll, ball reset to 0, substitutions
            ' checked.
            GameStatus.IsInbounds = False
            GameStatus.BallPosition = 0
            Me.CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        Else
            'INTERCEPTION BY DEFENSE
            If Me.GameTeams(GameStatus.Defenders).IntFoul = 1 And EndPass = False Then
                'Check for Foul by Offense?
                GameStatus.FoulOnPlay = Me.CheckForFoul()
                ' A foul on the pass is looked for only when the defending team's IntFoul is 1,
                ' and EndPass is always False by this point. The bonus and shot counts follow the
                ' same rule as in DetermineAction2.
                If GameStatus.FoulOnPlay = True Then
                    GameStatus.IsDeadball = True
                    Me.CheckForSubs()
                    If GameStatus.Defenders = 0 And GameStatus.BonusAway = True Then
                        CurrentPlay.IsShootingFoul = True
                        If GameStatus.TeamFoulsHome < 10 Then
                            CurrentPlay.FoulShotsLeft = 11
                        Else
                            CurrentPlay.FoulShotsLeft = 2
                        End If
                        CurrentPlay.PlayFlag = "ShootFreeThrow"
                    ElseIf GameStatus.Defenders = 1 And GameStatus.BonusHome = True Then
                        CurrentPlay.IsShootingFoul = True
                        If GameStatus.TeamFoulsAway < 10 Then
                            CurrentPlay.FoulShotsLeft = 11
                        Else
                            CurrentPlay.FoulShotsLeft = 2
                        End If
                        CurrentPlay.PlayFlag = "ShootFreeThrow"
                    Else
                        CurrentPlay.IsShootingFoul = False
                        CurrentPlay.FoulShotsLeft = 0
                        CurrentPlay.PlayFlag = "ContinuePossession"
                        Me.SetShotClock()
                    End If
                Else

                    'NORMAL PASS INTERCEPTION
                    If CurrentPlay.PassedOffDrive = False And CurrentPlay.PassedOffDouble = False Then
                        ' PassPercent is 1 to 100, and a DefenseSet of 2 or more forces it to 100,
                        ' so the pass always arrives. Otherwise only 1 or 2 stops it, a 2 in 100
                        ' chance.
                        PassPercent = Int(100 * Rnd()) + 1
                        If CurrentPlay.DefenseSet >= 2 Then PassPercent = 100
                        If PassPercent > 2 Then
                            'No Turnover - pass made it there in time
                            CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1

                            ' Limits by OffenseSet: set 1 past stage 3, set 2 past 5, set 3 past 5
                            ' (versions up to 2) or 4, set 4 past 5 (versions 1 and 3) or 6 (2 and
                            ' 4), set 5 past 6 (up to 2) or 7, sets 6 and 7 past 6. Example: set 2
                            ' at stage 5 completes a pass, becomes stage 6 and calls
                            ' HandleTransition(2). Other set numbers never transition here.
                            If CurrentPlay.OffenseSet = 1 Then
                                If CurrentPlay.PlayStage > 3 Then
                                    'can't have 4 stages, sets back to normal
                                    Me.HandleTransition(1)
                                End If
                            ElseIf CurrentPlay.OffenseSet = 2 Then
                                If CurrentPlay.PlayStage > 5 Then
                                    Me.HandleTransition(2)
                                End If
                            ElseIf CurrentPlay.OffenseSet = 3 Then
                                If CurrentPlay.PlayStage > 5 And CurrentPlay.PlayVersion <= 2 Then
                                    Me.HandleTransition(3)
                                ElseIf CurrentPlay.PlayStage > 4 And CurrentPlay.PlayVersion > 2 Then
                                    'fakes only have 3 parts
                                    Me.HandleTransition(3)
                                End If
                            ElseIf CurrentPlay.OffenseSet = 4 Then
                                If CurrentPlay.PlayStage > 5 And (CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3) Then
                                    Me.HandleTransition(4)
                                ElseIf CurrentPlay.PlayStage > 6 And (CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4) Then
                                    Me.HandleTransition(4)
                                End If
                            ElseIf CurrentPlay.OffenseSet = 5 Then
                                If CurrentPlay.PlayStage > 6 And CurrentPlay.PlayVersion <= 2 Then
                                    Me.HandleTransition(5)
                                ElseIf CurrentPlay.PlayStage > 7 And CurrentPlay.PlayVersion > 2 Then
                                    Me.HandleTransition(5)
                                End If
                            ElseIf CurrentPlay.OffenseSet = 6 Then
                                If CurrentPlay.PlayStage > 6 Then
                                    Me.HandleTransition(6)
                                End If
                            ElseIf CurrentPlay.OffenseSet = 7 Then
                                If CurrentPlay.PlayStage > 6 Then
                                    Me.HandleTransition(7)
                                End If
                            End If

                            ' The receiver gets the touch credit, and positions are refreshed for
                            ' the new ball spot.
                            Me.WriteGameLogPhrase("PassOK")
                            CurrentPlay.PlayResult = "PassOK"
                            CurrentPlay.PlayFlag = "DetermineAction"
                            Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches =
                                Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1
                            Me.Call_Set_Positions()
                        Else
                            ' A stopped pass gives a dead ball and a new possession but does not
                            ' call HandleCharge or EndPossession.
                            Me.WriteGameLogPhrase("PassStop")
                            GameStatus.IsDeadball = True
                            GameStatus.IsInbounds = False
                            GameStatus.IsTimeout = False
                            GameStatus.IsNewPossession = True
                            CurrentPlay.NewPlayStarted = True
                            Me.CheckForSubs()
                            CurrentPlay.PlayFlag = "ContinuePossession"
                        End If
                    ElseIf CurrentPlay.PassedOffDrive = True Then
                        'HELP DREIVE
                        'Pass ok but dont advance PlayStage

                        'PassTarget 1 and PassedOffDribble initiated HelpDrive
                        'Logic moved to Start()

                        'Set BallPosition back to passtarget
                        For Counter = 1 To 16
                            ' The ball spot is found again for the receiver, and PlayStage is not
                            ' advanced, so the play's sequence is unchanged.
                            If GameStatus.PlayerWithBall = GameStatus.OffenseLocation(Counter) Then
                                GameStatus.BallPosition = Counter
                            End If
                        Next Counter

                        Me.WriteGameLogPhrase("PassHelp") ' release ball for Second Player
                        CurrentPlay.PlayResult = "PassOK"
                        CurrentPlay.PlayFlag = "DetermineAction"
                        ' The touch is still credited, so the passer's PotentialAssistBy can
                        ' count.
                        Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches =
                            Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1 'so i get an assist
                    ElseIf CurrentPlay.PassedOffDouble = True Then

                        'PassTarget 2 or greater and PassedOffDribble initiated PASS TO OPEN
                        'Logic moved to Start()

                        'PLAY is Over
                        'Set BallPosition back to passtarget
                        For Counter = 1 To 16
                            ' Same spot lookup as the drive case, and again PlayStage is left as
                            ' it was.
                            If GameStatus.PlayerWithBall = GameStatus.OffenseLocation(Counter) Then
                                GameStatus.BallPosition = Counter
                            End If
                        Next Counter

                        Me.WriteGameLogPhrase("PassOK") ' release ball for Second Player
                        CurrentPlay.PlayResult = "PassOK"
                        CurrentPlay.PlayFlag = "DetermineAction"
                        Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches =
                            Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1 'so i get an assist
                    End If
                End If
            Else
                ' IntFoul is not 1, so no foul is checked; the pass outcome logic below matches
                ' the foul-free path above.
                If CurrentPlay.PassedOffDrive = False And CurrentPlay.PassedOffDouble = False Then
                    PassPercent = Int(100 * Rnd()) + 1
                    If CurrentPlay.DefenseSet >= 2 Then PassPercent = 100
                    If PassPercent > 2 Then
                        'No Turnover - pass made it there in time
                        CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1
                        If CurrentPlay.OffenseSet = 1 Then
                            If CurrentPlay.PlayStage > 3 Then
                                Me.HandleTransition(1)
                            End If
                        ElseIf CurrentPlay.OffenseSet = 2 Then
                            If CurrentPlay.PlayStage > 5 Then
                                Me.HandleTransition(2)
                            End If
                        ElseIf CurrentPlay.OffenseSet = 3 Then
                            If CurrentPlay.PlayStage > 5 And CurrentPlay.PlayVersion <= 2 Then
                                Me.HandleTransition(3)
                            ElseIf CurrentPlay.PlayStage > 4 And CurrentPlay.PlayVersion > 2 Then
                                'fakes only have 3 parts
                                Me.HandleTransition(3)
                            End If
                        ElseIf CurrentPlay.OffenseSet = 4 Then
                            If CurrentPlay.PlayStage > 5 And (CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3) Then
                                Me.HandleTransition(4)
                            ElseIf CurrentPlay.PlayStage > 6 And (CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4) Then
                                Me.HandleTransition(4)
                            End If
                        ElseIf CurrentPlay.OffenseSet = 5 Then
                            If CurrentPlay.PlayStage > 6 And CurrentPlay.PlayVersion <= 2 Then
                                Me.HandleTransition(5)
                            ElseIf CurrentPlay.PlayStage > 7 And CurrentPlay.PlayVersion > 2 Then
                                Me.HandleTransition(5)
                            End If
                        ElseIf CurrentPlay.OffenseSet = 6 Then
                            If CurrentPlay.PlayStage > 6 Then
                                Me.HandleTransition(6)
                            End If
                        ElseIf CurrentPlay.OffenseSet = 7 Then
                            If CurrentPlay.PlayStage > 6 Then
                                Me.HandleTransition(7)
                            End If
                        End If
                        Me.WriteGameLogPhrase("PassOK")
                        CurrentPlay.PlayResult = "PassOK"
                        CurrentPlay.PlayFlag = "DetermineAction"
                        Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches = Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1
                        Me.Call_Set_Positions()
                    Else
                        Me.WriteGameLogPhrase("PassStop")
                        GameStatus.IsDeadball = True
                        GameStatus.IsInbounds = False
                        GameStatus.IsTimeout = False
                        GameStatus.IsNewPossession = True
                        CurrentPlay.NewPlayStarted = True
                        Me.CheckForSubs()
                        CurrentPlay.PlayFlag = "ContinuePossession"
                    End If
                ElseIf CurrentPlay.PassedOffDrive = True Then
                    'HELP DREIVE
                    'Pass ok but dont advance PlayStage

                    'PassTarget 1 and PassedOffDribble initiated HelpDrive
                    'Logic moved to Start()

                    'Set BallPosition back to passtarget
                    For Counter = 1 To 16
                        ' The help-drive pass keeps PlayStage and only resets the ball spot for
                        ' the receiver.
                        If GameStatus.PlayerWithBall = GameStatus.OffenseLocation(Counter) Then
                            GameStatus.BallPosition = Counter
                        End If
                    Next Counter
                    Me.WriteGameLogPhrase("PassHelp") ' release ball for Second Player
                    CurrentPlay.PlayResult = "PassOK"
                    CurrentPlay.PlayFlag = "DetermineAction"
                    Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches = Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1 'go ahead and give assist
                ElseIf CurrentPlay.PassedOffDouble = True Then
                    'PassTarget 2 or greater and PassedOffDribble initiated PASS TO OPEN
                    'Logic moved to Start()

                    'PLAY is Over
                    'Set BallPosition back to passtarget
                    For Counter = 1 To 16
                        ' The pass off a double is handled like the help pass, with only the log
                        ' phrase differing.
                        If GameStatus.PlayerWithBall = GameStatus.OffenseLocation(Counter) Then
                            GameStatus.BallPosition = Counter
                        End If
                    Next Counter
                    Me.WriteGameLogPhrase("PassOK") ' release ball for Second Player
                    CurrentPlay.PlayResult = "PassOK"
                    CurrentPlay.PlayFlag = "DetermineAction"
                    Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches = Me.OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1 'go ahead and give assist
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' SimDribble moves the ball carrier to the spot the current play calls for at this stage,
    ''' taking clock time from GetTimeOffClock(1, 2) first.
    ''' </summary>
    Private Sub SimDribble()
        'Dribble
        Dim DribbleGo As Short

        DribbleGo = Me.GetTimeOffClock(1, 2)
        Me.TakeTimeOff(DribbleGo)

        ' The target spot comes from the possession team's play, found through PlayIDs(OffenseSet
        ' - 13) in modGlobal.PlayList. Nothing moves if the carrier is already there.
        If modGlobal.PlayList.Item(Me.GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage) <> GameStatus.BallPosition Then
            ' The old spot is cleared before the new one is filled. Both use the old BallPosition,
            ' which is why it is updated last.
            GameStatus.OffenseLocation(GameStatus.BallPosition) = 0 'vacate old spot
            GameStatus.OffenseLocation(modGlobal.PlayList.Item(Me.GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage)) = GameStatus.PlayerWithBall 'set new
            ' The defender at the old spot follows the ball; if no defender is there,
            ' DefenseLocation is left alone.
            If GameStatus.DefenseLocation(GameStatus.BallPosition) > 0 Then 'bring defense with you
                GameStatus.DefenseLocation(modGlobal.PlayList.Item(Me.GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage)) = GameStatus.DefenseLocation(GameStatus.BallPosition)
                GameStatus.DefenseLocation(GameStatus.BallPosition) = 0
            End If
            GameStatus.BallPosition = modGlobal.PlayList.Item(Me.GameTeams(GameStatus.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage) 'update BallPosition
        End If

        CurrentPlay.PlayFlag = "ContinuePossession"
        ' The stage always advances by one, whether or not the carrier moved. Unlike a pass, no
        ' HandleTransition limit is checked here.
        CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1
    End Sub
End Class
