Partial Public Class CGameCastEngine

    Private B3AAA As Short

#Region "Play Calling and Processing"

    '/// 4-Decide what the players will do
    Private Sub hgo()

        '/// Passer (offense) decides what to do
        If hei.BallPosition > 0 Then
            hht()
        End If

        B7AAA.PlayFlag = "DetermineAction2"
    End Sub
    '/// 5-Each player does an action
    Private Sub hgp()

        '/// Determine what the offense chose to do
        B7AAA.PlayerDecision = GetPlayerDecision()

        '/// Determine if foul occurs on pass
        If B7AAA.PlayerDecision = "Pass" Then
            hei.FoulOnPlay = CheckForFoul()
        End If

        If hei.FoulOnPlay Then
            hei.IsDeadball = True

            '/// Set sub for new dribble
            CheckForSubs()

            ' Defenders 0 pairs with the away bonus and home team fouls. Defenders 1 pairs with
            ' the home bonus and away team fouls. Below 10 team fouls FoulShotsLeft is set to 11,
            ' from 10 on it is set to 2.
            If hei.Defenders = 0 And hei.BonusAway Then
                B7AAA.IsShootingFoul = True

                '/// Set up FTs to be shot
                If hei.TeamFoulsHome < 10 Then
                    B7AAA.FoulShotsLeft = 11
                Else
                    B7AAA.FoulShotsLeft = 2
                End If

                B7AAA.PlayFlag = "ShootFreeThrow"
            ElseIf hei.Defenders = 1 And hei.BonusHome Then
                B7AAA.IsShootingFoul = True

                '/// Set up FTs to be shot
                If hei.TeamFoulsAway < 10 Then
                    B7AAA.FoulShotsLeft = 11
                Else
                    B7AAA.FoulShotsLeft = 2
                End If

                B7AAA.PlayFlag = "ShootFreeThrow"
            Else
                B7AAA.IsShootingFoul = False
                B7AAA.FoulShotsLeft = 0
                B7AAA.PlayFlag = "ContinuePossession"

                '/// Check for subs
                hhq()
            End If

            ' Leaving here skips the shot-clock check, so a foul on the pass is handled instead of
            ' a violation.
            Exit Sub

        End If

        ' A shot still goes ahead with the clock at zero or below; any other decision is a
        ' violation.
        If hei.ShotClock <= 0 And B7AAA.PlayerDecision <> "Shot" Then
            '/// Shot clock violation occurred...do not go to CarryOutAction
            hhu("horn")
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & Chr(13) & Chr(10) & "The ref blows the whistle...a shot-clock violation has been called!"
            ' Moves the caret to the end and scrolls so the newest play-by-play line stays
            ' visible.
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Shot Clock violation"

            '/// Find the last defender handling the ball
            B3AAA = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
            B7AAA.PlayerDecision = "Dribble"

            '/// Turn off MPs
            hha()
            hgj()

            '/// Switch possession and setup
            hei.BasketScored = False
            hei.IsDeadball = True
            hei.IsInbounds = False
            hei.IsTimeout = False
            hei.BallPosition = 0
            B7AAA.PlayFlag = "ContinuePossession"
            hei.IsNewPossession = True
            B7AAA.NewPlayStarted = True

            '/// Check for subs
            CheckForSubs()

        Else

            B7AAA.PlayFlag = "CarryOutAction"

        End If
    End Sub
    '/// 6-Carry out the action
    Private Sub hgq()
        ' A decision other than these four does nothing here and leaves PlayFlag as it was.
        If B7AAA.PlayerDecision = "Pass" Then
            B0AAA()
        ElseIf B7AAA.PlayerDecision = "Drive" Then
            hgr()
        ElseIf B7AAA.PlayerDecision = "Dribble" Then
            C0AA1()
        ElseIf B7AAA.PlayerDecision = "Shot" Then
            hgs()
        End If
    End Sub

    Private Sub B0AAA()
        Dim B4AAA As Boolean
        Dim B5AAA As Boolean
        Dim DelayAAA As Short
        Dim B1AAA As Short
        Dim B6AAA As Short
        Dim j As Short
        hei.FoulOnPlay = False
        B4AAA = False
        B5AAA = False

        ' Clock time is taken before the outcome is known, so stolen passes and turnovers also use
        ' time.
        DelayAAA = GetTimeOffClock(1, 4)
        TakeTimeOff(DelayAAA)

        ' The passer is recorded for assist credit before PlayerWithBall is overwritten.
        hei.PotentialAssistBy = hei.PlayerWithBall

        '/// Toss pass towards target
        hei.PlayerWithBall = B7AAA.PassTarget

        '/// Set ball position to pass target
        For j = 1 To 16
            If hei.PlayerWithBall = hei.OffenseLocation(j) Then
                hei.BallPosition = j
            End If
        Next j

        '/// Offense vs defense "attack" on the pass
        If Not B7AAA.PassedOffDrive And Not B7AAA.PassedOffDouble Then
            ' Steals are only rolled on plain passes, so a pass off a drive or a double team is
            ' never stolen. A turnover is only checked when no steal occurred.
            B5AAA = C2AA1()
        End If

        '/// Check for turnover next
        If Not B5AAA Then
            B4AAA = CheckForOffenseMistake()
        End If

        '/// Check results of pass
        If B5AAA Then
            '/// Turn off MPs
            hha()
            hgj()

            B7AAA.PlayResult = "PassStolen"
            ' Roll of 1 to 100: 55 and up (46 in 100) gives a fast-break steal. The rest (54 in
            ' 100) gives a recovered ball with BallPosition 0.
            B1AAA = CShort((Int(100 * Rnd()) + 1))
            If B1AAA >= 55 Then
                '/// Do a steal - fast-break play
                B7AAA.PlayFlag = "PassStealFastBreak"
            Else
                '/// Do a steal - recover play
                hei.BallPosition = 0
                B7AAA.PlayFlag = "ContinuePossession"
            End If
        ElseIf Not B5AAA And B4AAA Then
            '/// Turn off MPs
            hha()
            hgj()

            hei.IsInbounds = False
            hei.BallPosition = 0

            '/// Check for subs
            CheckForSubs()

            B7AAA.PlayFlag = "ContinuePossession"

        ElseIf hfa(hei.Defenders).CheckState = CheckState.Checked And Not B5AAA Then

            hei.FoulOnPlay = CheckForFoul()

            If hei.FoulOnPlay Then
                hei.IsDeadball = True

                '/// Set sub for new dribble
                CheckForSubs()

                ' Same free-throw setup as in hgp; keep the two in step.
                If hei.Defenders = 0 And hei.BonusAway Then
                    B7AAA.IsShootingFoul = True

                    '/// Set up FTs to be shot
                    If hei.TeamFoulsHome < 10 Then
                        B7AAA.FoulShotsLeft = 11
                    Else
                        B7AAA.FoulShotsLeft = 2
                    End If

                    B7AAA.PlayFlag = "ShootFreeThrow"

                ElseIf hei.Defenders = 1 And hei.BonusHome Then
                    B7AAA.IsShootingFoul = True

                    '/// Set up FTs to be shot
                    If hei.TeamFoulsAway < 10 Then
                        B7AAA.FoulShotsLeft = 11
                    Else
                        B7AAA.FoulShotsLeft = 2
                    End If

                    B7AAA.PlayFlag = "ShootFreeThrow"
                Else
                    B7AAA.IsShootingFoul = False
                    B7AAA.FoulShotsLeft = 0
                    B7AAA.PlayFlag = "ContinuePossession"

                    '/// Check for subs
                    hhq()
                End If

            ElseIf Not B7AAA.PassedOffDrive And Not B7AAA.PassedOffDouble Then
                B6AAA = CShort((Int(100 * Rnd()) + 1))

                '/// Defense sets that have high awareness will have a better
                '/// chance to be open on pass plays
                If B7AAA.DefenseSet >= 2 Then
                    ' With DefenseSet 2 or more the roll is forced to 100, so the pass is never
                    ' stopped. Otherwise a roll of 1 or 2 (2 in 100) stops it.
                    B6AAA = 100
                End If

                If B6AAA > 2 Then

                    '/// On pass okay, increase play stage
                    B7AAA.PlayStage = B7AAA.PlayStage + 1
                    If B7AAA.OffenseSet = 1 Then
                        '/// Special plays
                        If B7AAA.PlayStage > 3 Then
                            hhb(1)
                        End If
                    ElseIf B7AAA.OffenseSet = 2 Then
                        If B7AAA.PlayStage > 5 Then
                            hhb(2)
                        End If
                    ElseIf B7AAA.OffenseSet = 3 Then
                        If B7AAA.PlayStage > 5 And B7AAA.PlayVersion <= 2 Then
                            '/// Pick and Roll
                            hhb(3)
                        ElseIf B7AAA.PlayStage > 4 And B7AAA.PlayVersion > 2 Then
                            hhb(3)
                        End If
                    ElseIf B7AAA.OffenseSet = 4 Then
                        If B7AAA.PlayStage > 5 And (B7AAA.PlayVersion = 1 Or B7AAA.PlayVersion = 3) Then
                            '/// Point's choice
                            hhb(4)
                        ElseIf B7AAA.PlayStage > 6 And (B7AAA.PlayVersion = 2 Or B7AAA.PlayVersion = 4) Then
                            hhb(4)
                        End If
                    ElseIf B7AAA.OffenseSet = 5 Then
                        If B7AAA.PlayStage > 6 And B7AAA.PlayVersion <= 2 Then
                            '/// Screen the Pooh
                            hhb(5)
                        ElseIf B7AAA.PlayStage > 7 And B7AAA.PlayVersion > 2 Then
                            hhb(5)
                        End If
                    ElseIf B7AAA.OffenseSet = 6 Then
                        If B7AAA.PlayStage > 6 Then
                            hhb(6)
                        End If
                    ElseIf B7AAA.OffenseSet = 7 Then
                        If B7AAA.PlayStage > 6 Then
                            hhb(7)
                        End If
                    End If

                    '/// Turn off MPs
                    hhr("PassOK")

                    B7AAA.PlayResult = "PassOK"
                    B7AAA.PlayFlag = "DetermineAction"

                    '/// Increment touches for receiver
                    hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1

                    ' Only a plain pass calls hht again; passes off a drive or a double team do
                    ' not.
                    hht()

                Else
                    '/// Turn off MPs
                    hhr("PassStop")

                    '/// Send back to postup

                    hei.IsDeadball = True
                    ' Marks a new possession but leaves BallPosition and Possession unchanged
                    ' here.
                    hei.IsInbounds = False
                    hei.IsTimeout = False
                    hei.IsNewPossession = True
                    B7AAA.NewPlayStarted = True

                    '/// Check for subs
                    CheckForSubs()

                    B7AAA.PlayFlag = "ContinuePossession"

                End If

            ElseIf B7AAA.PassedOffDrive Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    If hei.PlayerWithBall = hei.OffenseLocation(j) Then
                        hei.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                hhr("PassHelp")

                B7AAA.PlayResult = "PassOK"
                B7AAA.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1

            ElseIf B7AAA.PassedOffDouble Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    If hei.PlayerWithBall = hei.OffenseLocation(j) Then
                        hei.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                hhr("PassOK")

                B7AAA.PlayResult = "PassOK"
                B7AAA.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1

            End If

        Else
            ' Same pass-outcome logic as the branch above, without the foul check.
            If Not B7AAA.PassedOffDrive And Not B7AAA.PassedOffDouble Then
                B6AAA = CShort((Int(100 * Rnd()) + 1))

                '/// Defense sets that have high awareness will have a better
                '/// chance to be open on pass plays
                If B7AAA.DefenseSet >= 2 Then
                    B6AAA = 100
                End If

                If B6AAA > 2 Then

                    '/// On pass okay, increase play stage
                    B7AAA.PlayStage = B7AAA.PlayStage + 1
                    If B7AAA.OffenseSet = 1 Then
                        '/// Special plays
                        If B7AAA.PlayStage > 3 Then
                            hhb(1)
                        End If
                    ElseIf B7AAA.OffenseSet = 2 Then
                        If B7AAA.PlayStage > 5 Then
                            hhb(2)
                        End If
                    ElseIf B7AAA.OffenseSet = 3 Then
                        If B7AAA.PlayStage > 5 And B7AAA.PlayVersion <= 2 Then
                            '/// Pick and Roll
                            hhb(3)
                        ElseIf B7AAA.PlayStage > 4 And B7AAA.PlayVersion > 2 Then
                            hhb(3)
                        End If
                    ElseIf B7AAA.OffenseSet = 4 Then
                        If B7AAA.PlayStage > 5 And (B7AAA.PlayVersion = 1 Or B7AAA.PlayVersion = 3) Then
                            '/// Point's choice
                            hhb(4)
                        ElseIf B7AAA.PlayStage > 6 And (B7AAA.PlayVersion = 2 Or B7AAA.PlayVersion = 4) Then
                            hhb(4)
                        End If
                    ElseIf B7AAA.OffenseSet = 5 Then
                        If B7AAA.PlayStage > 6 And B7AAA.PlayVersion <= 2 Then
                            '/// Screen the Pooh
                            hhb(5)
                        ElseIf B7AAA.PlayStage > 7 And B7AAA.PlayVersion > 2 Then
                            hhb(5)
                        End If
                    ElseIf B7AAA.OffenseSet = 6 Then
                        If B7AAA.PlayStage > 6 Then
                            hhb(6)
                        End If
                    ElseIf B7AAA.OffenseSet = 7 Then
                        If B7AAA.PlayStage > 6 Then
                            hhb(7)
                        End If
                    End If

                    '/// Turn off MPs
                    hhr("PassOK")

                    B7AAA.PlayResult = "PassOK"
                    B7AAA.PlayFlag = "DetermineAction"

                    '/// Increment touches for receiver
                    hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1

                    hht()

                Else
                    '/// Turn off MPs
                    hhr("PassStop")

                    '/// Send back to postup

                    hei.IsDeadball = True
                    hei.IsInbounds = False
                    hei.IsTimeout = False
                    hei.IsNewPossession = True
                    B7AAA.NewPlayStarted = True

                    '/// Check for subs
                    CheckForSubs()

                    B7AAA.PlayFlag = "ContinuePossession"

                End If

            ElseIf B7AAA.PassedOffDrive Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    If hei.PlayerWithBall = hei.OffenseLocation(j) Then
                        hei.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                hhr("PassHelp")

                B7AAA.PlayResult = "PassOK"
                B7AAA.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1

            ElseIf B7AAA.PassedOffDouble Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    If hei.PlayerWithBall = hei.OffenseLocation(j) Then
                        hei.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                hhr("PassOK")

                B7AAA.PlayResult = "PassOK"
                B7AAA.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1

            End If

        End If

    End Sub

    Private Sub C0AA1()
        Dim DelayAAA As Short

        '/// Determine drive time delay - dribble actions take less time
        DelayAAA = GetTimeOffClock(1, 2)

        '/// Deduct time off the clock
        TakeTimeOff(DelayAAA)

        ' OffenseSet is offset by 13 to index the team's play list, so set 14 reads PlayIDs(1),
        ' and a set below 13 gives a negative index. GetTarget gives the court spot for the
        ' current PlayStage. If the handler already stands there, nothing moves.
        If PlayList.Item(hee(hei.Possession).PlayIDs(B7AAA.OffenseSet - 13)).GetTarget(B7AAA.PlayStage) <> hei.BallPosition Then
            '/// Change the ball position
            hei.OffenseLocation(hei.BallPosition) = 0
            hei.OffenseLocation(PlayList.Item(hee(hei.Possession).PlayIDs(B7AAA.OffenseSet - 13)).GetTarget(B7AAA.PlayStage)) = hei.PlayerWithBall

            '/// Move defender too
            If hei.DefenseLocation(hei.BallPosition) > 0 Then
                hei.DefenseLocation(PlayList.Item(hee(hei.Possession).PlayIDs(B7AAA.OffenseSet - 13)).GetTarget(B7AAA.PlayStage)) = hei.DefenseLocation(hei.BallPosition)
                hei.DefenseLocation(hei.BallPosition) = 0
            End If

            hei.BallPosition = PlayList.Item(hee(hei.Possession).PlayIDs(B7AAA.OffenseSet - 13)).GetTarget(B7AAA.PlayStage)
        End If

        B7AAA.PlayFlag = "ContinuePossession"
        ' The stage advances after the target is read, and also when no move was needed.
        B7AAA.PlayStage = B7AAA.PlayStage + 1

    End Sub

#End Region

End Class
