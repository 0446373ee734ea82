' Runs the middle of a possession as a chain of steps that pass control through PlayCall.PlayFlag.
' DetermineAction lets the defense adjust and names DetermineAction2 as the next step.
' DetermineAction2 picks the ball-handler's decision and settles a foul or a shot-clock violation,
' or else names CarryOutAction. CarryOutAction sends the decision string to the pass, drive,
' dribble or shot resolver. Each step ends by writing the next step's name into PlayFlag rather
' than calling it. Pass and dribble resolution take time off the clock, update Game's ball, player
' and spot arrays, and usually start a move animation by setting MoveName and enabling
' frmGameScreen.MoveTimer.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Data.OleDb
Imports Microsoft.VisualBasic.DateAndTime
Partial Public Class CGameEngine

    'GUI - checkboxes for deadball-player substitution

    Private Sub DetermineAction()
        'in determine action portion of play, second
        'now determine player decision
        If Game.BallPosition > 0 Then
            ' The defense adjusts only when the ball sits on a court spot. The stolen-pass,
            ' out-of-bounds and shot-clock-violation paths reset BallPosition to 0, which skips
            ' this.
            DefenseMod()
        End If
        ' This only records the next step; nothing here calls DetermineAction2.
        PlayCall.PlayFlag = "DetermineAction2"
    End Sub
    ''' <summary>
    ''' Chooses the ball-handler's decision and routes it to a foul, a shot-clock violation or
    ''' CarryOutAction. Only a Pass decision rolls for a foul, so with any other decision FoulOnPlay
    ''' keeps whatever value it already had.
    ''' </summary>
    Private Sub DetermineAction2()
        PlayCall.PlayerDecision = GetPlayerDecision()
        If PlayCall.PlayerDecision = "Pass" Then
            Game.FoulOnPlay = CheckForFoul()
        End If
        ' Defenders 0 is paired with BonusAway and TeamFoulsHome, and Defenders 1 with BonusHome
        ' and TeamFoulsAway. With the matching bonus on, the foul becomes a shooting foul.
        ' FoulShotsLeft is 11 while that team-foul count is under 10 and 2 from 10 up, e.g.
        ' TeamFoulsHome 9 gives 11 and 10 gives 2.
        If Game.FoulOnPlay = True Then
            Game.IsDeadball = True
            CheckForSubs()
            If Game.Defenders = 0 And Game.BonusAway = True Then
                PlayCall.IsShootingFoul = True
                If Game.TeamFoulsHome < 10 Then
                    PlayCall.FoulShotsLeft = 11
                Else
                    PlayCall.FoulShotsLeft = 2
                End If
                PlayCall.PlayFlag = "ShootFreeThrow"
            ElseIf Game.Defenders = 1 And Game.BonusHome = True Then
                PlayCall.IsShootingFoul = True
                If Game.TeamFoulsAway < 10 Then
                    PlayCall.FoulShotsLeft = 11
                Else
                    PlayCall.FoulShotsLeft = 2
                End If
                PlayCall.PlayFlag = "ShootFreeThrow"
            Else
                ' Without the bonus, no free throws are awarded; the offense keeps the ball and
                ' the shot clock restarts.
                PlayCall.IsShootingFoul = False
                PlayCall.FoulShotsLeft = 0
                PlayCall.PlayFlag = "ContinuePossession"
                ResetShotClock()
            End If
        ElseIf Game.ShotClock <= 0 And PlayCall.PlayerDecision <> "Shot" Then
            playSound("horn")
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & _
            "The ref blows the whistle...a shot-clock violation has been called!"
            ' Moving the caret to the end of the text before ScrollToCaret keeps the newest
            ' play-by-play line in view.
            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
            frmGameScreen.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Shot Clock violation"
            ' The defender's spot is read from the current ball-handler before the turnover
            ' handling below runs.
            DefSpot = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
            ' From here on, code that reads PlayerDecision sees Dribble instead of the decision
            ' that was actually chosen.
            PlayCall.PlayerDecision = "Dribble"
            HandleFoulOnPlay()
            StartNewPeriod()
            Game.BasketScored = False
            ' These flags put the game into a dead-ball, out-of-bounds restart, with a fresh
            ' possession and a new play marked as started.
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            ' Position 0 means the ball is on no court spot. DetermineAction skips DefenseMod while it stays 0.
            Game.BallPosition = 0
            PlayCall.PlayFlag = "ContinuePossession"
            Game.IsNewPossession = True
            PlayCall.NewPlayStarted = True
            CheckForSubs()
        Else
            ' No foul and no violation, so the chosen decision is carried out next.
            PlayCall.PlayFlag = "CarryOutAction"
        End If
    End Sub
    ''' <summary>
    ''' Compares the decision string exactly against four values. Any other string matches no
    ''' branch, so nothing runs and PlayFlag is left as it was.
    ''' </summary>
    Private Sub CarryOutAction()
        If PlayCall.PlayerDecision = "Pass" Then
            ResolvePass()
        ElseIf PlayCall.PlayerDecision = "Drive" Then
            ResolveDrive()
        ElseIf PlayCall.PlayerDecision = "Dribble" Then
            C0AA1()
        ElseIf PlayCall.PlayerDecision = "Shot" Then
            DetermineShotResult()
        End If
    End Sub
    ''' <summary>
    ''' Resolves a pass. It runs clock and ball movement first, then the turnover checks, then foul,
    ''' success and play-stage handling. Turnovers and the 2% pass failure end the possession as a
    ''' dead ball with BallPosition or possession flags reset. Successful passes move the ball to
    ''' the receiver's spot and set DetermineAction as the next step.
    ''' </summary>
    Private Sub ResolvePass()
        '******************PASS*************************
        Dim passcheck As Short
        Dim bPassStolen As Boolean = False
        Dim checkforoffensemistake As Boolean = False
        Game.FoulOnPlay = False
        Dim i As Integer

        'takes time off clock based on reason (1-pass(non-trav))
        Dim timeoffclock As Short = GetTimeOffClock(1, 4)

        'takes time off clock and marks new time left
        TakeTimeOff(timeoffclock)

        ' The passer is saved as the potential assister before the ball changes hands.
        Game.PotentialAssistBy = Game.PlayerWithBall
        Game.PlayerWithBall = PlayCall.PassTarget
        ' Scans all 16 offense spots for the receiver. If more than one entry matches, the last
        ' one wins; if none match, BallPosition keeps its old value.
        For i = 1 To 16
            If Game.PlayerWithBall = Game.OffenseLocation(i) Then
                Game.BallPosition = i
            End If
        Next

        ' Passes out of a drive or a double team skip the steal roll. A stolen pass skips the
        ' out-of-bounds check, so at most one turnover is charged per pass.
        If PlayCall.PassedOffDrive = False And PlayCall.PassedOffDouble = False Then
            'Check if pass is stolen
            bPassStolen = PassStolen()
        End If
        If bPassStolen = False Then
            'check for pass out of bounds
            checkforoffensemistake = Me.CheckForOffenseMistake()
        End If

        If bPassStolen = True Then
            HandleFoulOnPlay()
            StartNewPeriod()
            PlayCall.PlayResult = "PassStolen"
            ' ran is 1 to 100. Values 55 through 100 (46 of the 100) lead to a fast break; the
            ' rest reset the ball to no spot and continue a normal possession.
            Dim ran As Short = Int(100 * Rnd()) + 1
            If ran >= 55 Then
                PlayCall.PlayFlag = "PassStealFastBreak"
            Else
                Game.BallPosition = 0
                PlayCall.PlayFlag = "ContinuePossession"
            End If
            MoveName = "Pass"
            frmGameScreen.MoveTimer.Enabled = True
        ElseIf bPassStolen = False And checkforoffensemistake = True Then
            ' Out-of-bounds pass: the same turnover handling, but with an inbound restart and the
            ' PassOB animation.
            HandleFoulOnPlay()
            StartNewPeriod()
            Game.IsInbounds = False
            Game.BallPosition = 0
            CheckForSubs()
            PlayCall.PlayFlag = "ContinuePossession"
            MoveName = "PassOB"
            frmGameScreen.MoveTimer.Enabled = True
        Else
            ' The checkbox is chosen by the Defenders index. When it is checked, the pass first
            ' rolls for a foul on the receiver; otherwise this branch and the Else branch apply
            ' the same pass logic.
            If homebox(Game.Defenders).CheckState = CheckState.Checked And bPassStolen = False Then
                'CheckForFoul returns true or false depending on if ball-handler was fouled
                'or not.
                Game.FoulOnPlay = CheckForFoul()
                If Game.FoulOnPlay = True Then
                    Game.IsDeadball = True
                    CheckForSubs()
                    'since there is a foul, we determine if it is a ball
                    'defense foul or an in the act foul
                    If Game.Defenders = 0 And Game.BonusAway = True Then
                        'ball defense foul
                        PlayCall.IsShootingFoul = True
                        If Game.TeamFoulsHome < 10 Then
                            PlayCall.FoulShotsLeft = 11
                        Else
                            PlayCall.FoulShotsLeft = 2
                        End If
                        PlayCall.PlayFlag = "ShootFreeThrow"
                    ElseIf Game.Defenders = 1 And Game.BonusHome = True Then
                        'ball defense foul
                        PlayCall.IsShootingFoul = True
                        If Game.TeamFoulsAway < 10 Then
                            PlayCall.FoulShotsLeft = 11
                        Else
                            PlayCall.FoulShotsLeft = 2
                        End If
                        PlayCall.PlayFlag = "ShootFreeThrow"
                    Else
                        'in the act foul
                        PlayCall.IsShootingFoul = False
                        PlayCall.FoulShotsLeft = 0
                        PlayCall.PlayFlag = "ContinuePossession"
                        'Call to make defenders suffer foul in foulmatrix
                        ResetShotClock()

                    End If

                ElseIf PlayCall.PassedOffDrive = False And PlayCall.PassedOffDouble = False Then
                    '-------------------------------------------------------
                    'in case pass is successful
                    passcheck = Int(100 * Rnd()) + 1
                    'through 7
                    If PlayCall.DefenseSet >= 2 Then
                        passcheck = 100
                    End If
                    If passcheck > 2 Then
                        ' Each successful pass advances the play, and each offense set has its own
                        ' stage limit for switching plays. For example, OffenseSet 3 with
                        ' PlayVersion 1 transitions once PlayStage reaches 6, and with PlayVersion
                        ' 3 once it reaches 5. Set 4 with a version outside 1 to 4, or any set
                        ' outside 1 to 7, only advances the stage.
                        PlayCall.PlayStage += 1
                        If PlayCall.OffenseSet = 1 Then
                            If PlayCall.PlayStage > 3 Then
                                TransitionPlay(1)
                            End If
                        ElseIf PlayCall.OffenseSet = 2 Then
                            If PlayCall.PlayStage > 5 Then
                                TransitionPlay(2)
                            End If
                        ElseIf PlayCall.OffenseSet = 3 Then
                            If PlayCall.PlayStage > 5 And PlayCall.PlayVersion <= 2 Then
                                TransitionPlay(3)
                            ElseIf PlayCall.PlayStage > 4 And PlayCall.PlayVersion > 2 Then
                                TransitionPlay(3)
                            End If
                        ElseIf PlayCall.OffenseSet = 4 Then
                            If PlayCall.PlayStage > 5 And (PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 3) Then
                                TransitionPlay(4)
                            ElseIf PlayCall.PlayStage > 6 And (PlayCall.PlayVersion = 2 Or PlayCall.PlayVersion = 4) Then
                                TransitionPlay(4)
                            End If
                        ElseIf PlayCall.OffenseSet = 5 Then
                            If PlayCall.PlayStage > 6 And PlayCall.PlayVersion <= 2 Then
                                TransitionPlay(5)
                            ElseIf PlayCall.PlayStage > 7 And PlayCall.PlayVersion > 2 Then
                                TransitionPlay(5)
                            End If
                        ElseIf PlayCall.OffenseSet = 6 Then
                            If PlayCall.PlayStage > 6 Then
                                TransitionPlay(6)
                            End If
                        ElseIf PlayCall.OffenseSet = 7 Then
                            If PlayCall.PlayStage > 6 Then
                                TransitionPlay(7)
                            End If
                        End If
                        PBP_BallHandling("PassOK")
                        PlayCall.PlayResult = "PassOK"
                        PlayCall.PlayFlag = "DetermineAction"
                        ' The touch is credited to the receiver, who now holds the ball.
                        ' DefenseMod runs last so it works from the updated BallPosition.
                        CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                        DefenseMod()
                    Else
                        ' Failed pass: the possession ends in a dead ball with a fresh possession
                        ' and an out-of-bounds animation.
                        PBP_BallHandling("PassStop")
                        Game.IsDeadball = True
                        Game.IsInbounds = False
                        Game.IsTimeout = False
                        Game.IsNewPossession = True
                        PlayCall.NewPlayStarted = True
                        CheckForSubs()
                        PlayCall.PlayFlag = "ContinuePossession"
                        MoveName = "PassOB"
                        frmGameScreen.MoveTimer.Enabled = True
                    End If
                ElseIf PlayCall.PassedOffDrive = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If Game.PlayerWithBall = Game.OffenseLocation(i) Then
                            Game.BallPosition = i
                        End If
                    Next i
                    PBP_BallHandling("PassHelp")
                    PlayCall.PlayResult = "PassOK"
                    PlayCall.PlayFlag = "DetermineAction"
                    CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                    MoveName = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PassedOffDouble = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If Game.PlayerWithBall = Game.OffenseLocation(i) Then
                            Game.BallPosition = i
                        End If
                    Next i
                    PBP_BallHandling("PassOK")
                    PlayCall.PlayResult = "PassOK"
                    PlayCall.PlayFlag = "DetermineAction"
                    CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                End If
                ' On the checked path these two lines run after every inner branch, including the
                ' foul and pass-failure branches.
                MoveName = "Pass"
                frmGameScreen.MoveTimer.Enabled = True
            Else 'if Not frmTopBar.chkDeadBall.Checked
                ' Same pass outcomes as the checked path without the foul roll. Here each branch
                ' sets its own animation, if it sets any.
                If PlayCall.PassedOffDrive = False And PlayCall.PassedOffDouble = False Then
                    '-------------------------------------------------------
                    'in case pass is successful
                    passcheck = Int(100 * Rnd()) + 1
                    'through 7
                    If PlayCall.DefenseSet >= 2 Then
                        passcheck = 100
                    End If
                    If passcheck > 2 Then
                        PlayCall.PlayStage += 1
                        If PlayCall.OffenseSet = 1 Then
                            If PlayCall.PlayStage > 3 Then
                                TransitionPlay(1)
                            End If
                        ElseIf PlayCall.OffenseSet = 2 Then
                            If PlayCall.PlayStage > 5 Then
                                TransitionPlay(2)
                            End If
                        ElseIf PlayCall.OffenseSet = 3 Then
                            If PlayCall.PlayStage > 5 And PlayCall.PlayVersion <= 2 Then
                                TransitionPlay(3)
                            ElseIf PlayCall.PlayStage > 4 And PlayCall.PlayVersion > 2 Then
                                TransitionPlay(3)
                            End If
                        ElseIf PlayCall.OffenseSet = 4 Then
                            If PlayCall.PlayStage > 5 And (PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 3) Then
                                TransitionPlay(4)
                            ElseIf PlayCall.PlayStage > 6 And (PlayCall.PlayVersion = 2 Or PlayCall.PlayVersion = 4) Then
                                TransitionPlay(4)
                            End If
                        ElseIf PlayCall.OffenseSet = 5 Then
                            If PlayCall.PlayStage > 6 And PlayCall.PlayVersion <= 2 Then
                                TransitionPlay(5)
                            ElseIf PlayCall.PlayStage > 7 And PlayCall.PlayVersion > 2 Then
                                TransitionPlay(5)
                            End If
                        ElseIf PlayCall.OffenseSet = 6 Then
                            If PlayCall.PlayStage > 6 Then
                                TransitionPlay(6)
                            End If
                        ElseIf PlayCall.OffenseSet = 7 Then
                            If PlayCall.PlayStage > 6 Then
                                TransitionPlay(7)
                            End If
                        End If
                        PBP_BallHandling("PassOK")
                        PlayCall.PlayResult = "PassOK"
                        PlayCall.PlayFlag = "DetermineAction"
                        CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                        DefenseMod()
                    Else
                        PBP_BallHandling("PassStop")
                        Game.IsDeadball = True
                        Game.IsInbounds = False
                        Game.IsTimeout = False
                        Game.IsNewPossession = True
                        PlayCall.NewPlayStarted = True
                        CheckForSubs()
                        PlayCall.PlayFlag = "ContinuePossession"
                        MoveName = "PassOB"
                        frmGameScreen.MoveTimer.Enabled = True
                    End If
                ElseIf PlayCall.PassedOffDrive = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If Game.PlayerWithBall = Game.OffenseLocation(i) Then
                            Game.BallPosition = i
                        End If
                    Next i
                    PBP_BallHandling("PassHelp")
                    PlayCall.PlayResult = "PassOK"
                    PlayCall.PlayFlag = "DetermineAction"
                    CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                    MoveName = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf PlayCall.PassedOffDouble = True Then
                    'Determines ball position after pass depending on rest of play
                    For i = 1 To 16
                        If Game.PlayerWithBall = Game.OffenseLocation(i) Then
                            Game.BallPosition = i
                        End If
                    Next i
                    PBP_BallHandling("PassOK")
                    PlayCall.PlayResult = "PassOK"
                    PlayCall.PlayFlag = "DetermineAction"
                    CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
                    MoveName = "Pass"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Resolves a dribble by moving the ball-handler to the spot the team's current play names for
    ''' the current PlayStage. The play is looked up through PlayIDs at OffenseSet minus 13, and the
    ''' clock is charged first.
    ''' </summary>
    Private Sub C0AA1()
        'Returns time off clock based on reason (2-dribble)
        Dim timeoffclock As Short = GetTimeOffClock(1, 2)
        TakeTimeOff(timeoffclock)
        '-------------------------------------------------
        If PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetTarget(PlayCall.PlayStage) = Game.BallPosition Then
        Else
            'Take player who's getting rotated and give him defender who was guarding dribbler - so they continue fight.
            Game.OffenseLocation(Game.BallPosition) = 0
            Game.OffenseLocation(PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetTarget(PlayCall.PlayStage)) = Game.PlayerWithBall
            ' If no defender is on the old spot, the target's defense entry is left as it was.
            If Game.DefenseLocation(Game.BallPosition) > 0 Then
                Game.DefenseLocation(PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetTarget(PlayCall.PlayStage)) = Game.DefenseLocation(Game.BallPosition)
                Game.DefenseLocation(Game.BallPosition) = 0
            End If
            Game.BallPosition = PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetTarget(PlayCall.PlayStage)
        End If
        PlayCall.PlayFlag = "ContinuePossession"
        ' The stage advances only after the lookups, so the target above comes from the stage
        ' before the increment.
        PlayCall.PlayStage += 1
        MoveName = "HC"
        frmGameScreen.MoveTimer.Enabled = True
    End Sub
End Class
