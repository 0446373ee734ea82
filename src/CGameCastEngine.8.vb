' Runs the middle steps of a play: choosing what the ball handler does, checking for fouls and
' shot-clock violations, and resolving passes and dribbles. Each step writes the name of the next
' one into CurrentPlay.PlayFlag. DetermineAction sets DetermineAction2, which sets CarryOutAction
' unless a foul or violation sends play to ShootFreeThrow or ContinuePossession. CarryOutAction
' hands the decision to ResolvePass, ResolveDrive, C0AA1 or DetermineShotResult. All state is
' shared through GameClock (ball slot, holder, court slots, fouls, clock) and CurrentPlay
' (decision, stage, sets, result), with BallPosition indexing the 16-slot OffenseLocation and
' DefenseLocation arrays.
Partial Public Class CGameCastEngine


#Region "Play Calling and Processing"

    '/// 4-Decide what the players will do
    Private Sub DetermineAction()

        '/// Passer (offense) decides what to do
        If GameClock.BallPosition > 0 Then
            ' Court locations are rebuilt only when the ball sits in a slot above 0. Several
            ' turnover paths in this file set BallPosition to 0, and then the call is skipped.
            ' PlayFlag is set either way, so the next step always follows.
            Setup_Offense_Defense_Locations()
        End If

        CurrentPlay.PlayFlag = "DetermineAction2"
    End Sub
    '/// 5-Each player does an action
    Private Sub DetermineAction2()

        '/// Determine what the offense chose to do
        CurrentPlay.PlayerDecision = GetPlayerDecision()

        '/// Determine if foul occurs on pass
        If CurrentPlay.PlayerDecision = "Pass" Then
            ' Only a pass triggers a new foul check. For any other decision, FoulOnPlay keeps
            ' whatever value it already held, and the test below reads that value.
            GameClock.FoulOnPlay = CheckForFoul()
        End If

        If GameClock.FoulOnPlay Then
            GameClock.IsDeadball = True

            '/// Set sub for new dribble
            CheckForSubs()

            ' Free throws are awarded only when the fouled side is in the bonus: Defenders 0 pairs
            ' with BonusAway and the home team-foul count, Defenders 1 with BonusHome and the away
            ' count. For example, Defenders 0, BonusAway set and TeamFoulsHome 7 gives
            ' FoulShotsLeft 11, while 10 or more home fouls gives 2.
            If GameClock.Defenders = 0 And GameClock.BonusAway Then
                CurrentPlay.IsShootingFoul = True

                '/// Set up FTs to be shot
                If GameClock.TeamFoulsHome < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If

                CurrentPlay.PlayFlag = "ShootFreeThrow"
            ElseIf GameClock.Defenders = 1 And GameClock.BonusHome Then
                CurrentPlay.IsShootingFoul = True

                '/// Set up FTs to be shot
                If GameClock.TeamFoulsAway < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If

                CurrentPlay.PlayFlag = "ShootFreeThrow"
            Else
                ' Outside the bonus the foul is non-shooting, so no free throws are queued and the
                ' possession resumes; CheckForSubs runs a second time on this path.
                CurrentPlay.IsShootingFoul = False
                CurrentPlay.FoulShotsLeft = 0
                CurrentPlay.PlayFlag = "ContinuePossession"

                '/// Check for subs
                CheckForSubs()
            End If

            ' Leaving here skips the shot-clock test, so a foul on a pass takes priority over a
            ' violation in the same step.
            Exit Sub

        End If

        ' A violation needs an expired clock and any decision other than Shot, so a shot taken at
        ' zero still goes on to CarryOutAction.
        If GameClock.ShotClock <= 0 And CurrentPlay.PlayerDecision <> "Shot" Then
            '/// Shot clock violation occurred...do not go to CarryOutAction
            ProcessSound("horn")
            ' Appending the text, then moving the caret to the end and scrolling to it, keeps the
            ' newest play-by-play line in view.
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & Chr(13) & Chr(10) & "The ref blows the whistle...a shot-clock violation has been called!"
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Shot Clock violation"

            '/// Find the last defender handling the ball
            ShotBlocker1 = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
            ' ShotBlocker1 takes the ball holder's defender before NewPossession runs. The
            ' decision is overwritten with Dribble, so it no longer reads as a pass or a drive.
            CurrentPlay.PlayerDecision = "Dribble"

            '/// Turn off MPs
            SetupInteriorPass()
            NewPossession()

            '/// Switch possession and setup
            GameClock.BasketScored = False
            ' These flags reset the court: dead ball, no inbound, no timeout, no ball slot, and
            ' both a new possession and a new play marked as started.
            GameClock.IsDeadball = True
            GameClock.IsInbounds = False
            GameClock.IsTimeout = False
            GameClock.BallPosition = 0
            CurrentPlay.PlayFlag = "ContinuePossession"
            GameClock.IsNewPossession = True
            CurrentPlay.NewPlayStarted = True

            '/// Check for subs
            CheckForSubs()

        Else

            CurrentPlay.PlayFlag = "CarryOutAction"

        End If
    End Sub
    '/// 6-Carry out the action
    Private Sub CarryOutAction()
        ' Dispatches on the decision string. An unrecognized value runs nothing and leaves
        ' PlayFlag at CarryOutAction.
        If CurrentPlay.PlayerDecision = "Pass" Then
            ResolvePass()
        ElseIf CurrentPlay.PlayerDecision = "Drive" Then
            ResolveDrive()
        ElseIf CurrentPlay.PlayerDecision = "Dribble" Then
            C0AA1()
        ElseIf CurrentPlay.PlayerDecision = "Shot" Then
            DetermineShotResult()
        End If
    End Sub

    ''' <summary>
    ''' Resolves a pass in a fixed order: take clock time, move the ball to CurrentPlay.PassTarget,
    ''' roll for a steal on ordinary passes, check for an offensive mistake when the pass isn't
    ''' stolen, then run an optional foul check and the success roll. Steals and mistakes call
    ''' NewPossession. A stopped pass restarts through ContinuePossession. A completed pass returns
    ''' to DetermineAction with the receiver holding the ball and one more touch.
    ''' </summary>
    Private Sub ResolvePass()
        Dim bOffenseMistake As Boolean
        Dim bPassStolen As Boolean
        Dim DelayAAA As Short
        Dim stealRoll As Short
        Dim passRoll As Short
        Dim j As Short
        ' FoulOnPlay is cleared first, so a foul left over from an earlier step cannot carry into
        ' this pass.
        GameClock.FoulOnPlay = False
        bOffenseMistake = False
        bPassStolen = False

        DelayAAA = GetTimeOffClock(1, 4)
        TakeTimeOff(DelayAAA)

        ' The passer is recorded as potential assister before PlayerWithBall is overwritten.
        ' Swapping these lines would credit the receiver.
        GameClock.PotentialAssistBy = GameClock.PlayerWithBall

        '/// Toss pass towards target
        GameClock.PlayerWithBall = CurrentPlay.PassTarget

        '/// Set ball position to pass target
        For j = 1 To 16
            ' Scans all 16 offensive slots for the receiver. If several slots match, the last one
            ' wins; if none matches, BallPosition keeps its old value.
            If GameClock.PlayerWithBall = GameClock.OffenseLocation(j) Then
                GameClock.BallPosition = j
            End If
        Next j

        '/// Offense vs defense "attack" on the pass
        If Not CurrentPlay.PassedOffDrive And Not CurrentPlay.PassedOffDouble Then
            ' Passes made off a drive or a double team skip the steal attempt, so bPassStolen
            ' stays False for them.
            bPassStolen = StealAttempt()
        End If

        '/// Check for turnover next
        If Not bPassStolen Then
            bOffenseMistake = CheckForOffenseMistake()
        End If

        '/// Check results of pass
        If bPassStolen Then
            '/// Turn off MPs
            SetupInteriorPass()
            NewPossession()

            CurrentPlay.PlayResult = "PassStolen"
            ' The roll runs from 1 to 100. A roll of 55 or more (46 of the 100 values) gives the
            ' fast-break steal; the rest clear the ball slot and continue the possession.
            stealRoll = CShort((Int(100 * Rnd()) + 1))
            If stealRoll >= 55 Then
                '/// Do a steal - fast-break play
                CurrentPlay.PlayFlag = "PassStealFastBreak"
            Else
                '/// Do a steal - recover play
                GameClock.BallPosition = 0
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        ElseIf Not bPassStolen And bOffenseMistake Then
            '/// Turn off MPs
            SetupInteriorPass()
            ' An offensive mistake ends the possession without any foul check, and the ball leaves
            ' its slot.
            NewPossession()

            GameClock.IsInbounds = False
            GameClock.BallPosition = 0

            '/// Check for subs
            CheckForSubs()

            CurrentPlay.PlayFlag = "ContinuePossession"

        ElseIf IntFoulBoxes(GameClock.Defenders).CheckState = CheckState.Checked And Not bPassStolen Then

            ' The foul check runs only when the checkbox indexed by Defenders is checked. Free
            ' throws are then awarded by the same bonus rules as in DetermineAction2.
            GameClock.FoulOnPlay = CheckForFoul()

            If GameClock.FoulOnPlay Then
                GameClock.IsDeadball = True

                '/// Set sub for new dribble
                CheckForSubs()

                If GameClock.Defenders = 0 And GameClock.BonusAway Then
                    CurrentPlay.IsShootingFoul = True

                    '/// Set up FTs to be shot
                    If GameClock.TeamFoulsHome < 10 Then
                        CurrentPlay.FoulShotsLeft = 11
                    Else
                        CurrentPlay.FoulShotsLeft = 2
                    End If

                    CurrentPlay.PlayFlag = "ShootFreeThrow"

                ElseIf GameClock.Defenders = 1 And GameClock.BonusHome Then
                    CurrentPlay.IsShootingFoul = True

                    '/// Set up FTs to be shot
                    If GameClock.TeamFoulsAway < 10 Then
                        CurrentPlay.FoulShotsLeft = 11
                    Else
                        CurrentPlay.FoulShotsLeft = 2
                    End If

                    CurrentPlay.PlayFlag = "ShootFreeThrow"
                Else
                    CurrentPlay.IsShootingFoul = False
                    CurrentPlay.FoulShotsLeft = 0
                    CurrentPlay.PlayFlag = "ContinuePossession"

                    '/// Check for subs
                    CheckForSubs()
                End If

            ElseIf Not CurrentPlay.PassedOffDrive And Not CurrentPlay.PassedOffDouble Then
                ' With no foul on an ordinary pass, a roll of 1 or 2 stops the pass and 3 to 100
                ' completes it, so 98 of 100 rolls succeed. A DefenseSet of 2 or more forces the
                ' roll to 100, so the pass always completes.
                passRoll = CShort((Int(100 * Rnd()) + 1))

                '/// Defense sets that have high awareness will have a better
                '/// chance to be open on pass plays
                If CurrentPlay.DefenseSet >= 2 Then
                    passRoll = 100
                End If

                If passRoll > 2 Then

                    '/// On pass okay, increase play stage
                    CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1
                    ' Each completed pass advances PlayStage, and UpdatePlayCaller gets the set
                    ' number once the stage passes that set's limit, which for sets 3 to 5 also
                    ' depends on PlayVersion. For example, set 3 version 1 calls it when the stage
                    ' reaches 6, but version 3 calls it at 5.
                    If CurrentPlay.OffenseSet = 1 Then
                        '/// Special plays
                        If CurrentPlay.PlayStage > 3 Then
                            UpdatePlayCaller(1)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 2 Then
                        If CurrentPlay.PlayStage > 5 Then
                            UpdatePlayCaller(2)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 3 Then
                        If CurrentPlay.PlayStage > 5 And CurrentPlay.PlayVersion <= 2 Then
                            '/// Pick and Roll
                            UpdatePlayCaller(3)
                        ElseIf CurrentPlay.PlayStage > 4 And CurrentPlay.PlayVersion > 2 Then
                            UpdatePlayCaller(3)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 4 Then
                        If CurrentPlay.PlayStage > 5 And (CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3) Then
                            '/// Point's choice
                            UpdatePlayCaller(4)
                        ElseIf CurrentPlay.PlayStage > 6 And (CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4) Then
                            UpdatePlayCaller(4)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 5 Then
                        If CurrentPlay.PlayStage > 6 And CurrentPlay.PlayVersion <= 2 Then
                            '/// Screen the Pooh
                            UpdatePlayCaller(5)
                        ElseIf CurrentPlay.PlayStage > 7 And CurrentPlay.PlayVersion > 2 Then
                            UpdatePlayCaller(5)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 6 Then
                        If CurrentPlay.PlayStage > 6 Then
                            UpdatePlayCaller(6)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 7 Then
                        If CurrentPlay.PlayStage > 6 Then
                            UpdatePlayCaller(7)
                        End If
                    End If

                    '/// Turn off MPs
                    doPlayText("PassOK")

                    CurrentPlay.PlayResult = "PassOK"
                    CurrentPlay.PlayFlag = "DetermineAction"

                    '/// Increment touches for receiver
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1

                    ' Locations are rebuilt only on the ordinary-pass path; the drive and
                    ' double-team branches keep the current layout.
                    Setup_Offense_Defense_Locations()

                Else
                    '/// Turn off MPs
                    doPlayText("PassStop")

                    '/// Send back to postup

                    GameClock.IsDeadball = True
                    ' A stopped pass makes no NewPossession call and leaves the receiver holding
                    ' the ball, but marks a dead ball and a new possession so the play restarts.
                    GameClock.IsInbounds = False
                    GameClock.IsTimeout = False
                    GameClock.IsNewPossession = True
                    CurrentPlay.NewPlayStarted = True

                    '/// Check for subs
                    CheckForSubs()

                    CurrentPlay.PlayFlag = "ContinuePossession"

                End If

            ElseIf CurrentPlay.PassedOffDrive Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    ' This scan repeats the one done right after the pass and finds the same slot.
                    ' A pass off a drive shows PassHelp text and does not advance PlayStage or
                    ' roll for success.
                    If GameClock.PlayerWithBall = GameClock.OffenseLocation(j) Then
                        GameClock.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                doPlayText("PassHelp")

                CurrentPlay.PlayResult = "PassOK"
                CurrentPlay.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1

            ElseIf CurrentPlay.PassedOffDouble Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    ' A pass off a double team is handled like a drive pass but shows PassOK text.
                    If GameClock.PlayerWithBall = GameClock.OffenseLocation(j) Then
                        GameClock.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                doPlayText("PassOK")

                CurrentPlay.PlayResult = "PassOK"
                CurrentPlay.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1

            End If

        Else
            ' Reached when the pass is neither stolen nor fumbled and the defending side's foul
            ' box is unchecked. The flow matches the branch above, minus the foul check.
            If Not CurrentPlay.PassedOffDrive And Not CurrentPlay.PassedOffDouble Then
                passRoll = CShort((Int(100 * Rnd()) + 1))

                '/// Defense sets that have high awareness will have a better
                '/// chance to be open on pass plays
                If CurrentPlay.DefenseSet >= 2 Then
                    passRoll = 100
                End If

                If passRoll > 2 Then

                    '/// On pass okay, increase play stage
                    CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1
                    If CurrentPlay.OffenseSet = 1 Then
                        '/// Special plays
                        If CurrentPlay.PlayStage > 3 Then
                            UpdatePlayCaller(1)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 2 Then
                        If CurrentPlay.PlayStage > 5 Then
                            UpdatePlayCaller(2)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 3 Then
                        If CurrentPlay.PlayStage > 5 And CurrentPlay.PlayVersion <= 2 Then
                            '/// Pick and Roll
                            UpdatePlayCaller(3)
                        ElseIf CurrentPlay.PlayStage > 4 And CurrentPlay.PlayVersion > 2 Then
                            UpdatePlayCaller(3)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 4 Then
                        If CurrentPlay.PlayStage > 5 And (CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3) Then
                            '/// Point's choice
                            UpdatePlayCaller(4)
                        ElseIf CurrentPlay.PlayStage > 6 And (CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4) Then
                            UpdatePlayCaller(4)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 5 Then
                        If CurrentPlay.PlayStage > 6 And CurrentPlay.PlayVersion <= 2 Then
                            '/// Screen the Pooh
                            UpdatePlayCaller(5)
                        ElseIf CurrentPlay.PlayStage > 7 And CurrentPlay.PlayVersion > 2 Then
                            UpdatePlayCaller(5)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 6 Then
                        If CurrentPlay.PlayStage > 6 Then
                            UpdatePlayCaller(6)
                        End If
                    ElseIf CurrentPlay.OffenseSet = 7 Then
                        If CurrentPlay.PlayStage > 6 Then
                            UpdatePlayCaller(7)
                        End If
                    End If

                    '/// Turn off MPs
                    doPlayText("PassOK")

                    CurrentPlay.PlayResult = "PassOK"
                    CurrentPlay.PlayFlag = "DetermineAction"

                    '/// Increment touches for receiver
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1

                    Setup_Offense_Defense_Locations()

                Else
                    '/// Turn off MPs
                    doPlayText("PassStop")

                    '/// Send back to postup

                    GameClock.IsDeadball = True
                    GameClock.IsInbounds = False
                    GameClock.IsTimeout = False
                    GameClock.IsNewPossession = True
                    CurrentPlay.NewPlayStarted = True

                    '/// Check for subs
                    CheckForSubs()

                    CurrentPlay.PlayFlag = "ContinuePossession"

                End If

            ElseIf CurrentPlay.PassedOffDrive Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    If GameClock.PlayerWithBall = GameClock.OffenseLocation(j) Then
                        GameClock.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                doPlayText("PassHelp")

                CurrentPlay.PlayResult = "PassOK"
                CurrentPlay.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1

            ElseIf CurrentPlay.PassedOffDouble Then
                '/// Set ball position to pass target
                For j = 1 To 16
                    If GameClock.PlayerWithBall = GameClock.OffenseLocation(j) Then
                        GameClock.BallPosition = j
                    End If
                Next j

                '/// Turn off MPs
                doPlayText("PassOK")

                CurrentPlay.PlayResult = "PassOK"
                CurrentPlay.PlayFlag = "DetermineAction"

                '/// Increment touches for receiver
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1

            End If

        End If

    End Sub

    ''' <summary>
    ''' Moves the ball handler on a dribble to the slot the team's current play lists for this
    ''' stage. The play is PlayList at the index stored in teams(...).PlayIDs(OffenseSet - 13), and
    ''' GetTarget(PlayStage) gives the destination; if that equals BallPosition, nothing moves.
    ''' PlayStage is advanced only at the end, so every GetTarget call here reads the same stage.
    ''' </summary>
    Private Sub C0AA1()
        Dim DelayAAA As Short

        '/// Determine drive time delay - dribble actions take less time
        DelayAAA = GetTimeOffClock(1, 2)

        '/// Deduct time off the clock
        TakeTimeOff(DelayAAA)

        ' For example, with BallPosition 4 and target 7, OffenseLocation(4) becomes 0 and
        ' OffenseLocation(7) takes the ball holder, replacing whatever was stored there.
        If PlayList.Item(teams(GameClock.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage) <> GameClock.BallPosition Then
            '/// Change the ball position
            GameClock.OffenseLocation(GameClock.BallPosition) = 0
            GameClock.OffenseLocation(PlayList.Item(teams(GameClock.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage)) = GameClock.PlayerWithBall

            '/// Move defender too
            If GameClock.DefenseLocation(GameClock.BallPosition) > 0 Then
                ' The defender is copied to the target before the old slot is cleared, because
                ' clearing first would copy 0. An empty defender slot leaves the defense
                ' unchanged.
                GameClock.DefenseLocation(PlayList.Item(teams(GameClock.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage)) = GameClock.DefenseLocation(GameClock.BallPosition)
                GameClock.DefenseLocation(GameClock.BallPosition) = 0
            End If

            ' BallPosition is updated last because the lines above still use the old slot as an
            ' index.
            GameClock.BallPosition = PlayList.Item(teams(GameClock.Possession).PlayIDs(CurrentPlay.OffenseSet - 13)).GetTarget(CurrentPlay.PlayStage)
        End If

        CurrentPlay.PlayFlag = "ContinuePossession"
        CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1

    End Sub

#End Region

End Class
