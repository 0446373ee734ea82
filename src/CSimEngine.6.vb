Partial Public Class CSimEngine

    Private Sub hqx()
        ' hsb runs only when the ball is on a court spot. PlayFlag becomes "DetermineAction2"
        ' either way.
        If hqk.BallPosition > 0 Then
            'DetermineAction
            hsb()
        End If

        With hqm
            .PlayFlag = "DetermineAction2"
        End With
    End Sub

    Private Sub hqy()
        'Get player decision from Player Object
        hqm.PlayerDecision = Me.GetPlayerDecision

        ' Only a pass is checked for a foul. For any other decision, FoulOnPlay keeps the value it
        ' already had.
        If hqm.PlayerDecision = "Pass" Then
            hqk.FoulOnPlay = Me.CheckForFoul()
        End If

        If hqk.FoulOnPlay = True Then

            hqk.IsDeadball = True
            Me.CheckForSubs()

            ' Defenders 0 pairs BonusAway with TeamFoulsHome, and Defenders 1 pairs BonusHome with
            ' TeamFoulsAway. Fewer than 10 team fouls gives 11 in FoulShotsLeft, and 10 or more
            ' gives 2.
            If hqk.Defenders = 0 And hqk.BonusAway = True Then
                hqm.IsShootingFoul = True
                If hqk.TeamFoulsHome < 10 Then
                    hqm.FoulShotsLeft = 11
                Else
                    hqm.FoulShotsLeft = 2
                End If
                hqm.PlayFlag = "ShootFreeThrow"
                Return
            ElseIf hqk.Defenders = 1 And hqk.BonusHome = True Then
                hqm.IsShootingFoul = True
                If hqk.TeamFoulsAway < 10 Then
                    hqm.FoulShotsLeft = 11
                Else
                    hqm.FoulShotsLeft = 2
                End If
                hqm.PlayFlag = "ShootFreeThrow"
                Return
            Else
                hqm.IsShootingFoul = False
                hqm.FoulShotsLeft = 0
                hqm.PlayFlag = "ContinuePossession"
                Me.hrz()
                Return
            End If
        ElseIf hqk.ShotClock <= 0 And hqm.PlayerDecision <> "Shot" Then
            'check SHOT CLOCK violation
            Me.GameLog.WriteLine("The ref blows the whistle...a shot-clock violation has been called!")
            ' The ball-handler's defender is stored in hoy before B1AAA and hqs run. The decision
            ' is then forced to "Dribble", so the violation is never handled as a pass or a shot.
            Me.hoy = Me.hqe(hqk.Possession, hqk.PlayerWithBall).DefendedBy
            hqm.PlayerDecision = "Dribble"
            Me.B1AAA()
            Me.hqs()
            hqk.BasketScored = False
            hqk.IsDeadball = True
            hqk.IsInbounds = False
            hqk.IsTimeout = False
            ' BallPosition 0 together with IsNewPossession makes the next step restart from an
            ' inbound.
            hqk.BallPosition = 0
            hqm.PlayFlag = "ContinuePossession"
            hqk.IsNewPossession = True
            hqm.NewPlayStarted = True
            Me.CheckForSubs()
            Return
        Else
            hqm.PlayFlag = "CarryOutAction"
        End If
    End Sub

    Private Sub B0AAA()
        ' Any decision other than these four does nothing here, and PlayFlag is left unchanged.
        If hqm.PlayerDecision = "Pass" Then
            Me.C0AA1()
        ElseIf hqm.PlayerDecision = "Drive" Then
            Me.hra()
        ElseIf hqm.PlayerDecision = "Dribble" Then
            Me.hqz()
        ElseIf hqm.PlayerDecision = "Shot" Then
            Me.hrb()
        End If
    End Sub

    Private Sub C0AA1()
        'Pass
        Dim EndPass As Boolean = False
        Dim StealSw As Boolean = False
        Dim PassPercent As Short
        Dim PassGo As Short
        Dim TempOff As Short
        Dim Counter As Short

        hqk.FoulOnPlay = False

        ' A pass takes 1 to 4 off the clock, while a dribble takes 1 to 2.
        PassGo = Me.GetTimeOffClock(1, 4)
        Me.TakeTimeOff(PassGo)

        ' The passer is saved as the potential assist before PlayerWithBall is overwritten.
        ' Swapping these two lines would credit the receiver.
        hqk.PotentialAssistBy = hqk.PlayerWithBall
        hqk.PlayerWithBall = hqm.PassTarget

        'Set ball position
        For Counter = 1 To 16
            ' If several spots hold the receiver, the last match wins. If none does, BallPosition
            ' keeps the passer's spot.
            If hqk.PlayerWithBall = hqk.OffenseLocation(Counter) Then
                hqk.BallPosition = Counter
            End If
        Next Counter

        If hqm.PassedOffDrive = False And hqm.PassedOffDouble = False Then
            ' Only a normal pass can be stolen. A pass off a drive or a double team skips this
            ' check.
            EndPass = Me.hrt()
        Else
            EndPass = False
        End If

        'MISTAKE BY OFFENSE (pass exits court)
        If EndPass = False Then
            StealSw = Me.CheckForOffenseMistake()
        End If

        If EndPass = True Then
            'Steal
            Me.B1AAA()
            Me.hqs()

            hqm.PlayResult = "PassStolen"

            'Check to see if Steal lead to Fast Break
            TempOff = Int(100 * Rnd()) + 1
            ' TempOff runs from 1 to 100, so values 55 to 100 start a fast break. That is 46 in
            ' 100 steals.
            If TempOff >= 55 Then 'Made FB % tougher
                'Real people know to slow the game down
                hqm.PlayFlag = "PassStealFastBreak"
            Else
                'Stopped the break
                hqk.BallPosition = 0
                hqm.PlayFlag = "ContinuePossession"
            End If
        ElseIf EndPass = False And StealSw = True Then
            'Turn Over
            Me.B1AAA()
            Me.hqs()
            hqk.IsInbounds = False
            hqk.BallPosition = 0
            Me.CheckForSubs()
            hqm.PlayFlag = "ContinuePossession"
        Else
            'INTERCEPTION BY DEFENSE
            If Me.hqg(hqk.Defenders).IntFoul = 1 And EndPass = False Then
                'Check for Foul by Offense?
                hqk.FoulOnPlay = Me.CheckForFoul()
                If hqk.FoulOnPlay = True Then
                    hqk.IsDeadball = True
                    Me.CheckForSubs()
                    ' This uses the same bonus pairing and the same 11 or 2 split as the foul on a
                    ' pass decision.
                    If hqk.Defenders = 0 And hqk.BonusAway = True Then
                        hqm.IsShootingFoul = True
                        If hqk.TeamFoulsHome < 10 Then
                            hqm.FoulShotsLeft = 11
                        Else
                            hqm.FoulShotsLeft = 2
                        End If
                        hqm.PlayFlag = "ShootFreeThrow"
                    ElseIf hqk.Defenders = 1 And hqk.BonusHome = True Then
                        hqm.IsShootingFoul = True
                        If hqk.TeamFoulsAway < 10 Then
                            hqm.FoulShotsLeft = 11
                        Else
                            hqm.FoulShotsLeft = 2
                        End If
                        hqm.PlayFlag = "ShootFreeThrow"
                    Else
                        hqm.IsShootingFoul = False
                        hqm.FoulShotsLeft = 0
                        hqm.PlayFlag = "ContinuePossession"
                        Me.hrz()
                    End If
                Else

                    'NORMAL PASS INTERCEPTION
                    If hqm.PassedOffDrive = False And hqm.PassedOffDouble = False Then
                        PassPercent = Int(100 * Rnd()) + 1
                        ' When DefenseSet is 2 or more, the pass always arrives and the PassStop
                        ' branch below cannot run.
                        If hqm.DefenseSet >= 2 Then PassPercent = 100
                        ' PassPercent runs from 1 to 100. Only 1 or 2 stops the pass, so 98 in 100
                        ' passes arrive.
                        If PassPercent > 2 Then
                            'No Turnover - pass made it there in time
                            hqm.PlayStage = hqm.PlayStage + 1

                            ' Each set has a stage limit that depends on its version. Once
                            ' PlayStage passes that limit, hrl resets the set. For example, in set
                            ' 1 a pass that moves the stage from 3 to 4 calls hrl(1).
                            If hqm.OffenseSet = 1 Then
                                If hqm.PlayStage > 3 Then
                                    'can't have 4 stages, sets back to normal
                                    Me.hrl(1)
                                End If
                            ElseIf hqm.OffenseSet = 2 Then
                                If hqm.PlayStage > 5 Then
                                    Me.hrl(2)
                                End If
                            ElseIf hqm.OffenseSet = 3 Then
                                If hqm.PlayStage > 5 And hqm.PlayVersion <= 2 Then
                                    Me.hrl(3)
                                ElseIf hqm.PlayStage > 4 And hqm.PlayVersion > 2 Then
                                    'fakes only have 3 parts
                                    Me.hrl(3)
                                End If
                            ElseIf hqm.OffenseSet = 4 Then
                                If hqm.PlayStage > 5 And (hqm.PlayVersion = 1 Or hqm.PlayVersion = 3) Then
                                    Me.hrl(4)
                                ElseIf hqm.PlayStage > 6 And (hqm.PlayVersion = 2 Or hqm.PlayVersion = 4) Then
                                    Me.hrl(4)
                                End If
                            ElseIf hqm.OffenseSet = 5 Then
                                If hqm.PlayStage > 6 And hqm.PlayVersion <= 2 Then
                                    Me.hrl(5)
                                ElseIf hqm.PlayStage > 7 And hqm.PlayVersion > 2 Then
                                    Me.hrl(5)
                                End If
                            ElseIf hqm.OffenseSet = 6 Then
                                If hqm.PlayStage > 6 Then
                                    Me.hrl(6)
                                End If
                            ElseIf hqm.OffenseSet = 7 Then
                                If hqm.PlayStage > 6 Then
                                    Me.hrl(7)
                                End If
                            End If

                            Me.hsa("PassOK")
                            hqm.PlayResult = "PassOK"
                            hqm.PlayFlag = "DetermineAction"
                            ' The receiver's touch is counted after the stage check, so a reset by
                            ' hrl does not skip the count.
                            Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches =
                                Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches + 1
                            ' Only a normal completed pass goes straight on to hsb. Passes off a
                            ' drive or a double team only set the flag.
                            Me.hsb()
                        Else
                            Me.hsa("PassStop")
                            hqk.IsDeadball = True
                            hqk.IsInbounds = False
                            hqk.IsTimeout = False
                            hqk.IsNewPossession = True
                            hqm.NewPlayStarted = True
                            Me.CheckForSubs()
                            hqm.PlayFlag = "ContinuePossession"
                        End If
                    ElseIf hqm.PassedOffDrive = True Then
                        'HELP DREIVE
                        'Pass ok but dont advance PlayStage

                        'PassTarget 1 and PassedOffDribble initiated HelpDrive
                        'Logic moved to Start()

                        'Set BallPosition back to passtarget
                        For Counter = 1 To 16
                            If hqk.PlayerWithBall = hqk.OffenseLocation(Counter) Then
                                hqk.BallPosition = Counter
                            End If
                        Next Counter

                        Me.hsa("PassHelp") ' release ball for Second Player
                        hqm.PlayResult = "PassOK"
                        hqm.PlayFlag = "DetermineAction"
                        Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches =
                            Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches + 1 'so i get an assist
                    ElseIf hqm.PassedOffDouble = True Then

                        'PassTarget 2 or greater and PassedOffDribble initiated PASS TO OPEN
                        'Logic moved to Start()

                        'PLAY is Over
                        'Set BallPosition back to passtarget
                        For Counter = 1 To 16
                            If hqk.PlayerWithBall = hqk.OffenseLocation(Counter) Then
                                hqk.BallPosition = Counter
                            End If
                        Next Counter

                        Me.hsa("PassOK") ' release ball for Second Player
                        hqm.PlayResult = "PassOK"
                        hqm.PlayFlag = "DetermineAction"
                        Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches =
                            Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches + 1 'so i get an assist
                    End If
                End If
            Else
                If hqm.PassedOffDrive = False And hqm.PassedOffDouble = False Then
                    PassPercent = Int(100 * Rnd()) + 1
                    If hqm.DefenseSet >= 2 Then PassPercent = 100
                    If PassPercent > 2 Then
                        'No Turnover - pass made it there in time
                        hqm.PlayStage = hqm.PlayStage + 1
                        If hqm.OffenseSet = 1 Then
                            If hqm.PlayStage > 3 Then
                                Me.hrl(1)
                            End If
                        ElseIf hqm.OffenseSet = 2 Then
                            If hqm.PlayStage > 5 Then
                                Me.hrl(2)
                            End If
                        ElseIf hqm.OffenseSet = 3 Then
                            If hqm.PlayStage > 5 And hqm.PlayVersion <= 2 Then
                                Me.hrl(3)
                            ElseIf hqm.PlayStage > 4 And hqm.PlayVersion > 2 Then
                                'fakes only have 3 parts
                                Me.hrl(3)
                            End If
                        ElseIf hqm.OffenseSet = 4 Then
                            If hqm.PlayStage > 5 And (hqm.PlayVersion = 1 Or hqm.PlayVersion = 3) Then
                                Me.hrl(4)
                            ElseIf hqm.PlayStage > 6 And (hqm.PlayVersion = 2 Or hqm.PlayVersion = 4) Then
                                Me.hrl(4)
                            End If
                        ElseIf hqm.OffenseSet = 5 Then
                            If hqm.PlayStage > 6 And hqm.PlayVersion <= 2 Then
                                Me.hrl(5)
                            ElseIf hqm.PlayStage > 7 And hqm.PlayVersion > 2 Then
                                Me.hrl(5)
                            End If
                        ElseIf hqm.OffenseSet = 6 Then
                            If hqm.PlayStage > 6 Then
                                Me.hrl(6)
                            End If
                        ElseIf hqm.OffenseSet = 7 Then
                            If hqm.PlayStage > 6 Then
                                Me.hrl(7)
                            End If
                        End If
                        Me.hsa("PassOK")
                        hqm.PlayResult = "PassOK"
                        hqm.PlayFlag = "DetermineAction"
                        Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches = Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches + 1
                        Me.hsb()
                    Else
                        Me.hsa("PassStop")
                        hqk.IsDeadball = True
                        hqk.IsInbounds = False
                        hqk.IsTimeout = False
                        hqk.IsNewPossession = True
                        hqm.NewPlayStarted = True
                        Me.CheckForSubs()
                        hqm.PlayFlag = "ContinuePossession"
                    End If
                ElseIf hqm.PassedOffDrive = True Then
                    'HELP DREIVE
                    'Pass ok but dont advance PlayStage

                    'PassTarget 1 and PassedOffDribble initiated HelpDrive
                    'Logic moved to Start()

                    'Set BallPosition back to passtarget
                    For Counter = 1 To 16
                        If hqk.PlayerWithBall = hqk.OffenseLocation(Counter) Then
                            hqk.BallPosition = Counter
                        End If
                    Next Counter
                    Me.hsa("PassHelp") ' release ball for Second Player
                    hqm.PlayResult = "PassOK"
                    hqm.PlayFlag = "DetermineAction"
                    Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches = Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches + 1 'go ahead and give assist
                ElseIf hqm.PassedOffDouble = True Then
                    'PassTarget 2 or greater and PassedOffDribble initiated PASS TO OPEN
                    'Logic moved to Start()

                    'PLAY is Over
                    'Set BallPosition back to passtarget
                    For Counter = 1 To 16
                        If hqk.PlayerWithBall = hqk.OffenseLocation(Counter) Then
                            hqk.BallPosition = Counter
                        End If
                    Next Counter
                    Me.hsa("PassOK") ' release ball for Second Player
                    hqm.PlayResult = "PassOK"
                    hqm.PlayFlag = "DetermineAction"
                    Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches = Me.hqf(hqk.Possession, hqk.PlayerWithBall).Touches + 1 'go ahead and give assist
                End If
            End If
        End If
    End Sub

    Private Sub hqz()
        'Dribble
        Dim DribbleGo As Short

        DribbleGo = Me.GetTimeOffClock(1, 2)
        Me.TakeTimeOff(DribbleGo)

        ' PlayIDs is indexed by OffenseSet minus 13, so OffenseSet must be large enough for that
        ' to be a valid index. The target is the play's spot for the current PlayStage.
        If modGlobal.PlayList.Item(Me.hqg(hqk.Possession).PlayIDs(hqm.OffenseSet - 13)).GetTarget(hqm.PlayStage) <> hqk.BallPosition Then
            ' These moves read the old BallPosition. BallPosition must be updated last, or the old
            ' spot would not be vacated.
            hqk.OffenseLocation(hqk.BallPosition) = 0 'vacate old spot
            ' Any player already at the target spot is overwritten.
            hqk.OffenseLocation(modGlobal.PlayList.Item(Me.hqg(hqk.Possession).PlayIDs(hqm.OffenseSet - 13)).GetTarget(hqm.PlayStage)) = hqk.PlayerWithBall 'set new
            ' A defender moves only if one guards the old spot. Any defender already at the target
            ' is overwritten.
            If hqk.DefenseLocation(hqk.BallPosition) > 0 Then 'bring defense with you
                hqk.DefenseLocation(modGlobal.PlayList.Item(Me.hqg(hqk.Possession).PlayIDs(hqm.OffenseSet - 13)).GetTarget(hqm.PlayStage)) = hqk.DefenseLocation(hqk.BallPosition)
                hqk.DefenseLocation(hqk.BallPosition) = 0
            End If
            hqk.BallPosition = modGlobal.PlayList.Item(Me.hqg(hqk.Possession).PlayIDs(hqm.OffenseSet - 13)).GetTarget(hqm.PlayStage) 'update BallPosition
        End If

        hqm.PlayFlag = "ContinuePossession"
        ' PlayStage advances even when the target equals the current spot and nobody moves.
        hqm.PlayStage = hqm.PlayStage + 1
    End Sub
End Class
