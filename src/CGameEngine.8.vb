Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.DateAndTime
Partial Public Class CGameEngine

    'GUI - checkboxes for deadball-player substitution

    ''' <summary>
    ''' Runs hni only while the ball is on a court spot, then hands over to the second decision
    ''' step.
    ''' </summary>
    Private Sub hlz()
        'in determine action portion of play, second
        'now determine player decision
        If hjn.BallPosition > 0 Then
            hni()
        End If
        hjp.PlayFlag = "DetermineAction2"
    End Sub
    ''' <summary>
    ''' Picks the ball handler's decision. It then routes to free throws, a continued possession, a
    ''' shot-clock violation, or carrying out the action.
    ''' </summary>
    Private Sub hma()
        hjp.PlayerDecision = GetPlayerDecision()
        ' Only a Pass draws a fresh foul check. For other decisions FoulOnPlay keeps the value it
        ' already holds when tested below.
        If hjp.PlayerDecision = "Pass" Then
            hjn.FoulOnPlay = CheckForFoul()
        End If
        If hjn.FoulOnPlay = True Then
            hjn.IsDeadball = True
            CheckForSubs()
            ' Defenders 0 pairs with BonusAway and TeamFoulsHome, and Defenders 1 with BonusHome
            ' and TeamFoulsAway. Without the bonus, no free throws are shot and hng is called
            ' instead.
            If hjn.Defenders = 0 And hjn.BonusAway = True Then
                hjp.IsShootingFoul = True
                If hjn.TeamFoulsHome < 10 Then
                    ' Set when the fouling side has under 10 team fouls; at 10 or more it is 2.
                    ' Here the home count is checked against the away bonus flag, and the next
                    ' branch does the reverse.
                    hjp.FoulShotsLeft = 11
                Else
                    hjp.FoulShotsLeft = 2
                End If
                hjp.PlayFlag = "ShootFreeThrow"
            ElseIf hjn.Defenders = 1 And hjn.BonusHome = True Then
                hjp.IsShootingFoul = True
                If hjn.TeamFoulsAway < 10 Then
                    hjp.FoulShotsLeft = 11
                Else
                    hjp.FoulShotsLeft = 2
                End If
                hjp.PlayFlag = "ShootFreeThrow"
            Else
                hjp.IsShootingFoul = False
                hjp.FoulShotsLeft = 0
                hjp.PlayFlag = "ContinuePossession"
                hng()
            End If
        ElseIf hjn.ShotClock <= 0 And hjp.PlayerDecision <> "Shot" Then
            hnj("horn")
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & _
            "The ref blows the whistle...a shot-clock violation has been called!"
            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
            frmGameScreen.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Shot Clock violation"
            ' Read before hml and hlu are called, so it holds the defender of the ball holder at
            ' the moment of the violation.
            hib = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
            hjp.PlayerDecision = "Dribble"
            hml()
            hlu()
            hjn.BasketScored = False
            hjn.IsDeadball = True
            hjn.IsInbounds = False
            hjn.IsTimeout = False
            ' Position 0 means the ball is on no court spot. hlz skips hni while it stays 0.
            hjn.BallPosition = 0
            hjp.PlayFlag = "ContinuePossession"
            hjn.IsNewPossession = True
            hjp.NewPlayStarted = True
            CheckForSubs()
        Else
            hjp.PlayFlag = "CarryOutAction"
        End If
    End Sub
    ''' <summary>
    ''' Any decision other than these four does nothing.
    ''' </summary>
    Private Sub hmb()
        If hjp.PlayerDecision = "Pass" Then
            B0AAA()
        ElseIf hjp.PlayerDecision = "Drive" Then
            hmc()
        ElseIf hjp.PlayerDecision = "Dribble" Then
            C0AA1()
        ElseIf hjp.PlayerDecision = "Shot" Then
            hmd()
        End If
    End Sub
    ''' <summary>
    ''' Resolves a pass in this order: clock runoff, handing the ball to the target, steal, out of
    ''' bounds, optional foul, then completion or stop.
    ''' </summary>
    Private Sub B0AAA()
        '******************PASS*************************
        Dim passcheck As Short
        Dim passstolen As Boolean = False
        Dim checkforoffensemistake As Boolean = False
        hjn.FoulOnPlay = False
        Dim i As Integer

        'takes time off clock based on reason (1-pass(non-trav))
        Dim timeoffclock As Short = GetTimeOffClock(1, 4)

        'takes time off clock and marks new time left
        TakeTimeOff(timeoffclock)

        ' The passer is recorded before PlayerWithBall switches to the target. After the switch
        ' the passer can no longer be read.
        hjn.PotentialAssistBy = hjn.PlayerWithBall
        hjn.PlayerWithBall = hjp.PassTarget
        ' Scans all 16 slots and the last match wins. If the target is in no slot, BallPosition
        ' keeps its old value.
        For i = 1 To 16
            If hjn.PlayerWithBall = hjn.OffenseLocation(i) Then
                hjn.BallPosition = i
            End If
        Next

        ' Passes off a drive or a double team are never checked for a steal here.
        If hjp.PassedOffDrive = False And hjp.PassedOffDouble = False Then
            'Check if pass is stolen
            passstolen = hnc()
        End If
        If passstolen = False Then
            'check for pass out of bounds
            checkforoffensemistake = Me.CheckForOffenseMistake()
        End If

        If passstolen = True Then
            hml()
            hlu()
            hjp.PlayResult = "PassStolen"
            ' ran is 1 to 100, so 55 and up gives a 46 percent chance of a fast break. Otherwise
            ' the ball is reset to position 0.
            Dim ran As Short = Int(100 * Rnd()) + 1
            If ran >= 55 Then
                hjp.PlayFlag = "PassStealFastBreak"
            Else
                hjn.BallPosition = 0
                hjp.PlayFlag = "ContinuePossession"
            End If
            hig = "Pass"
            frmGameScreen.MoveTimer.Enabled = True
        ElseIf passstolen = False And checkforoffensemistake = True Then
            hml()
            hlu()
            hjn.IsInbounds = False
            hjn.BallPosition = 0
            CheckForSubs()
            hjp.PlayFlag = "ContinuePossession"
            hig = "PassOB"
            frmGameScreen.MoveTimer.Enabled = True
        Else
            ' The checkbox indexed by Defenders decides whether a foul is checked on this pass at
            ' all. The Else branch below repeats the pass outcome without it, so changes there
            ' must be made in both places.
            If hkl(hjn.Defenders).CheckState = CheckState.Checked And passstolen = False Then
                'CheckForFoul returns true or false depending on if ball-handler was fouled
                'or not.
                hjn.FoulOnPlay = CheckForFoul()
                If hjn.FoulOnPlay = True Then
                    hjn.IsDeadball = True
                    CheckForSubs()
                    'since there is a foul, we determine if it is a ball
                    'defense foul or an in the act foul
                    If hjn.Defenders = 0 And hjn.BonusAway = True Then
                        'ball defense foul
                        hjp.IsShootingFoul = True
                        If hjn.TeamFoulsHome < 10 Then
                            hjp.FoulShotsLeft = 11
                        Else
                            hjp.FoulShotsLeft = 2
                        End If
                        hjp.PlayFlag = "ShootFreeThrow"
                    ElseIf hjn.Defenders = 1 And hjn.BonusHome = True Then
                        'ball defense foul
                        hjp.IsShootingFoul = True
                        If hjn.TeamFoulsAway < 10 Then
                            hjp.FoulShotsLeft = 11
                        Else
                            hjp.FoulShotsLeft = 2
                        End If
                        hjp.PlayFlag = "ShootFreeThrow"
                    Else
                        'in the act foul
                        hjp.IsShootingFoul = False
                        hjp.FoulShotsLeft = 0
                        hjp.PlayFlag = "ContinuePossession"
                        'Call to make defenders suffer foul in foulmatrix
                        hng()

                    End If

                ElseIf hjp.PassedOffDrive = False And hjp.PassedOffDouble = False Then
                    '-------------------------------------------------------
                    'in case pass is successful
                    passcheck = Int(100 * Rnd()) + 1
                    'through 7
                    If hjp.DefenseSet >= 2 Then
                        passcheck = 100
                    End If
                    If passcheck > 2 Then
                        ' Each completed pass advances the play. Once the stage passes the limit
                        ' for the set and version, hmn is called with that set. For example,
                        ' OffenseSet 1 going from stage 3 to 4 calls hmn(1).
                        hjp.PlayStage += 1
                        If hjp.OffenseSet = 1 Then
                            If hjp.PlayStage > 3 Then
                                hmn(1)
                            End If
                        ElseIf hjp.OffenseSet = 2 Then
                            If hjp.PlayStage > 5 Then
                                hmn(2)
                            End If
                        ElseIf hjp.OffenseSet = 3 Then
                            If hjp.PlayStage > 5 And hjp.PlayVersion <= 2 Then
                                hmn(3)
                            ElseIf hjp.PlayStage > 4 And hjp.PlayVersion > 2 Then
                                hmn(3)
                            End If
                        ElseIf hjp.OffenseSet = 4 Then
                            If hjp.PlayStage > 5 And (hjp.PlayVersion = 1 Or hjp.PlayVersion = 3) Then
                                hmn(4)
                            ElseIf hjp.PlayStage > 6 And (hjp.PlayVersion = 2 Or hjp.PlayVersion = 4) Then
                                hmn(4)
                            End If
                        ElseIf hjp.OffenseSet = 5 Then
                            If hjp.PlayStage > 6 And hjp.PlayVersion <= 2 Then
                                hmn(5)
                            ElseIf hjp.PlayStage > 7 And hjp.PlayVersion > 2 Then
                                hmn(5)
                            End If
                        ElseIf hjp.OffenseSet = 6 Then
                            If hjp.PlayStage > 6 Then
                                hmn(6)
                            End If
                        ElseIf hjp.OffenseSet = 7 Then
                            If hjp.PlayStage > 6 Then
                                hmn(7)
                            End If
                        End If
                        hnh("PassOK")
                        hjp.PlayResult = "PassOK"
                        hjp.PlayFlag = "DetermineAction"
                        ' PlayerWithBall is already the receiver here, so the touch is credited to
                        ' him, not the passer.
                        hjk(hjn.Possession, hjn.PlayerWithBall).Touches = hjk(hjn.Possession, hjn.PlayerWithBall).Touches + 1
                        hni()
                    Else
                        ' A stopped pass ends the possession as a dead ball with a new play
                        ' started.
                        hnh("PassStop")
                        hjn.IsDeadball = True
                        hjn.IsInbounds = False
                        hjn.IsTimeout = False
                        hjn.IsNewPossession = True
                        hjp.NewPlayStarted = True
                        CheckForSubs()
                        hjp.PlayFlag = "ContinuePossession"
                        hig = "PassOB"
                        frmGameScreen.MoveTimer.Enabled = True
                    End If
                ElseIf hjp.PassedOffDrive = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If hjn.PlayerWithBall = hjn.OffenseLocation(i) Then
                            hjn.BallPosition = i
                        End If
                    Next i
                    hnh("PassHelp")
                    hjp.PlayResult = "PassOK"
                    hjp.PlayFlag = "DetermineAction"
                    hjk(hjn.Possession, hjn.PlayerWithBall).Touches = hjk(hjn.Possession, hjn.PlayerWithBall).Touches + 1
                    hig = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf hjp.PassedOffDouble = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If hjn.PlayerWithBall = hjn.OffenseLocation(i) Then
                            hjn.BallPosition = i
                        End If
                    Next i
                    hnh("PassOK")
                    hjp.PlayResult = "PassOK"
                    hjp.PlayFlag = "DetermineAction"
                    hjk(hjn.Possession, hjn.PlayerWithBall).Touches = hjk(hjn.Possession, hjn.PlayerWithBall).Touches + 1
                End If
                ' Runs after every branch of the foul check, so hig ends as "Pass" even where a
                ' branch above set "PassOB".
                hig = "Pass"
                frmGameScreen.MoveTimer.Enabled = True
            Else 'if Not frmTopBar.chkDeadBall.Checked
                If hjp.PassedOffDrive = False And hjp.PassedOffDouble = False Then
                    '-------------------------------------------------------
                    'in case pass is successful
                    passcheck = Int(100 * Rnd()) + 1
                    'through 7
                    If hjp.DefenseSet >= 2 Then
                        passcheck = 100
                    End If
                    If passcheck > 2 Then
                        hjp.PlayStage += 1
                        If hjp.OffenseSet = 1 Then
                            If hjp.PlayStage > 3 Then
                                hmn(1)
                            End If
                        ElseIf hjp.OffenseSet = 2 Then
                            If hjp.PlayStage > 5 Then
                                hmn(2)
                            End If
                        ElseIf hjp.OffenseSet = 3 Then
                            If hjp.PlayStage > 5 And hjp.PlayVersion <= 2 Then
                                hmn(3)
                            ElseIf hjp.PlayStage > 4 And hjp.PlayVersion > 2 Then
                                hmn(3)
                            End If
                        ElseIf hjp.OffenseSet = 4 Then
                            If hjp.PlayStage > 5 And (hjp.PlayVersion = 1 Or hjp.PlayVersion = 3) Then
                                hmn(4)
                            ElseIf hjp.PlayStage > 6 And (hjp.PlayVersion = 2 Or hjp.PlayVersion = 4) Then
                                hmn(4)
                            End If
                        ElseIf hjp.OffenseSet = 5 Then
                            If hjp.PlayStage > 6 And hjp.PlayVersion <= 2 Then
                                hmn(5)
                            ElseIf hjp.PlayStage > 7 And hjp.PlayVersion > 2 Then
                                hmn(5)
                            End If
                        ElseIf hjp.OffenseSet = 6 Then
                            If hjp.PlayStage > 6 Then
                                hmn(6)
                            End If
                        ElseIf hjp.OffenseSet = 7 Then
                            If hjp.PlayStage > 6 Then
                                hmn(7)
                            End If
                        End If
                        hnh("PassOK")
                        hjp.PlayResult = "PassOK"
                        hjp.PlayFlag = "DetermineAction"
                        hjk(hjn.Possession, hjn.PlayerWithBall).Touches = hjk(hjn.Possession, hjn.PlayerWithBall).Touches + 1
                        hni()
                    Else
                        hnh("PassStop")
                        hjn.IsDeadball = True
                        hjn.IsInbounds = False
                        hjn.IsTimeout = False
                        hjn.IsNewPossession = True
                        hjp.NewPlayStarted = True
                        CheckForSubs()
                        hjp.PlayFlag = "ContinuePossession"
                        hig = "PassOB"
                        frmGameScreen.MoveTimer.Enabled = True
                    End If
                ElseIf hjp.PassedOffDrive = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If hjn.PlayerWithBall = hjn.OffenseLocation(i) Then
                            hjn.BallPosition = i
                        End If
                    Next i
                    hnh("PassHelp")
                    hjp.PlayResult = "PassOK"
                    hjp.PlayFlag = "DetermineAction"
                    hjk(hjn.Possession, hjn.PlayerWithBall).Touches = hjk(hjn.Possession, hjn.PlayerWithBall).Touches + 1
                    hig = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf hjp.PassedOffDouble = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If hjn.PlayerWithBall = hjn.OffenseLocation(i) Then
                            hjn.BallPosition = i
                        End If
                    Next i
                    hnh("PassOK")
                    hjp.PlayResult = "PassOK"
                    hjp.PlayFlag = "DetermineAction"
                    hjk(hjn.Possession, hjn.PlayerWithBall).Touches = hjk(hjn.Possession, hjn.PlayerWithBall).Touches + 1
                    hig = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Moves the dribbler to the slot the called play targets at the current stage, bringing his
    ''' defender along.
    ''' </summary>
    Private Sub C0AA1()
        'Returns time off clock based on reason (2-dribble)
        Dim timeoffclock As Short = GetTimeOffClock(1, 2)
        TakeTimeOff(timeoffclock)
        '-------------------------------------------------
        If PlayList.Item(B7AAA(hjn.Possession).PlayIDs(hjp.OffenseSet - 13)).GetTarget(hjp.PlayStage) = hjn.BallPosition Then
        Else
            'Take player who's getting rotated and give him defender who was guarding dribbler - so they continue fight.
            hjn.OffenseLocation(hjn.BallPosition) = 0
            hjn.OffenseLocation(PlayList.Item(B7AAA(hjn.Possession).PlayIDs(hjp.OffenseSet - 13)).GetTarget(hjp.PlayStage)) = hjn.PlayerWithBall
            ' The defender follows only if one stood at the old slot. His old slot is cleared
            ' after he is copied to the target.
            If hjn.DefenseLocation(hjn.BallPosition) > 0 Then
                hjn.DefenseLocation(PlayList.Item(B7AAA(hjn.Possession).PlayIDs(hjp.OffenseSet - 13)).GetTarget(hjp.PlayStage)) = hjn.DefenseLocation(hjn.BallPosition)
                hjn.DefenseLocation(hjn.BallPosition) = 0
            End If
            hjn.BallPosition = PlayList.Item(B7AAA(hjn.Possession).PlayIDs(hjp.OffenseSet - 13)).GetTarget(hjp.PlayStage)
        End If
        hjp.PlayFlag = "ContinuePossession"
        ' The stage advances whether or not the ball moved.
        hjp.PlayStage += 1
        hig = "HC"
        frmGameScreen.MoveTimer.Enabled = True
    End Sub
End Class
