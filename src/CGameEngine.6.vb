Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
    Private PlayerImagesHome() As PictureBox
    Private PlayerImagesAway() As PictureBox


    Private Sub StartNewPeriod()
        PlayerLeavesCourt()
        ' BallPosition 0 is the backcourt, so every new period starts with the ball there.
        Game.BallPosition = 0
        Game.PotentialAssistBy = 0

        SwitchPlayerPositions()

        Dim TempP As Short

        ' Possession and defenders swap, so the team that was defending starts the new period with
        ' the ball.
        TempP = Game.Possession
        Game.Possession = Game.Defenders
        Game.Defenders = TempP

        Game.IsNewPossession = True

        Game.TimeOffClock = 0

        ' After a made basket, IsInbounds is cleared. Otherwise it keeps its previous value.
        If Game.BasketScored = True Then
            Game.IsInbounds = False
        End If

        ' All per-play choices are cleared so nothing carries over from the last possession.
        PlayCall.PlayerDecision = ""
        PlayCall.DesiredLocation = ""
        PlayCall.PlayResult = ""
        PlayCall.PassTarget = 0
        PlayCall.IsShootingFoul = False
        PlayCall.FoulShotsLeft = 0
        PlayCall.PassesNeeded = 0
        PlayCall.NewPlayStarted = True
        PlayCall.PassedOffDrive = False
        PlayCall.PassedOffDouble = False
        PlayCall.SecondChance = False
        PlayCall.MadeRightPass = False

        Game.FoulOnPlay = False

        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        ' A TimeOutTeam of -1 means no team has called a timeout.
        TimeOutTeam = -1
        'Code for time outs
        If HomeControl = 1 And Game.Possession = 0 Then
            ' Buttons ending in 0 belong to home and those ending in 1 to away. Each is enabled
            ' only for a side with a control value of 1 that has the ball and still has that kind
            ' of timeout left.
            If Game.HomeFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout0.Enabled = True
            Else
                frmTopBar.butFullTimeout0.Enabled = False
            End If
            If Game.Home30sTimeOuts > 0 Then
                frmTopBar.but30Timeout0.Enabled = True
            Else
                frmTopBar.but30Timeout0.Enabled = False
            End If
        Else
            frmTopBar.butFullTimeout0.Enabled = False
            frmTopBar.but30Timeout0.Enabled = False
        End If
        ' The other team's buttons are always disabled, so only the side with the ball can call a
        ' timeout here.
        If VisitorControl = 1 And Game.Possession = 1 Then
            If Game.AwayFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout1.Enabled = True
            Else
                frmTopBar.butFullTimeout1.Enabled = False
            End If
            If Game.Away30sTimeOuts > 0 Then
                frmTopBar.but30Timeout1.Enabled = True
            Else
                frmTopBar.but30Timeout1.Enabled = False
            End If
        Else
            frmTopBar.butFullTimeout1.Enabled = False
            frmTopBar.but30Timeout1.Enabled = False
        End If
    End Sub

    Private Sub BringBallUp()
        Dim Outlet As Short
        PlayCall.NewPlayStarted = True
        Game.IsDeadball = False
        PlayCall.DefenseSet = GetDefenseSet()
        ' Halves 1 and 2 are labelled by number. Any other value is logged as Overtime.
        If Game.Half = 1 Then
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & Teams(1).SchoolName & _
            " " & Game.ScoreAway & ", " & Teams(0).SchoolName & " " & Game.ScoreHome & " - " & _
            Game.Minutes & ":" & Format(Game.Seconds, "00") & ", 1st Half"
        ElseIf Game.Half = 2 Then
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & Teams(1).SchoolName & _
            " " & Game.ScoreAway & ", " & Teams(0).SchoolName & " " & Game.ScoreHome & " - " & _
            Game.Minutes & ":" & Format(Game.Seconds, "00") & ", 2nd Half"
        Else
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & Teams(1).SchoolName & _
            " " & Game.ScoreAway & ", " & Teams(0).SchoolName & " " & Game.ScoreHome & " - " & _
            Game.Minutes & ":" & Format(Game.Seconds, "00") & ", Overtime"
        End If
        ' The caret moves to the end so ScrollToCaret keeps the newest entry in view.
        frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
        frmGameScreen.txtPBP.ScrollToCaret()
        PlayCall.DefensePressure = GetDefensePressure()
        PlayCall.OffensePace = GetOffensePace()
        ' Inside the final 30 seconds, pace 4 always replaces the team's chosen pace.
        If Game.Minutes = 0 And Game.Seconds < 30 Then
            PlayCall.OffensePace = 4
        End If
        PlayCall.OffenseSet = GetOffenseSet()
        'Reset CGameState
        Game.IsNewPossession = False
        ' Time comes off only on a fresh shot clock of 25 or more with at least a minute left.
        ' Late in the half, no seconds are spent bringing the ball up.
        If Game.ShotClock >= 25 And Game.Minutes >= 1 Then
            If PlayCall.OffensePace = 1 Then
                ' This takes 4 to 7 seconds. The other paces take 4 to 6, 3 to 6, 3 to 4, and 2 to
                ' 4 for any other value.
                Outlet = (Int(Rnd() * 4) + 4)
            ElseIf PlayCall.OffensePace = 2 Then
                Outlet = (Int(Rnd() * 3) + 4)
            ElseIf PlayCall.OffensePace = 3 Then
                Outlet = (Int(Rnd() * 4) + 3)
            ElseIf PlayCall.OffensePace = 4 Then
                Outlet = (Int(Rnd() * 2) + 3)
            Else
                Outlet = (Int(Rnd() * 3) + 2)
            End If
            TakeTimeOff(Outlet)
        End If
        PlayerLeavesCourt() 'Increases fatigue for players after time is taken off the clock
        ' The local Outlet hides the method of that name, hence Me.
        Me.Outlet()
    End Sub

    Private Sub BallUp()
        Dim PotentialPlayer As Short
        Dim DefensePie(2) As Short
        Dim FullRand As Short
        'Set the player with the ball to 1, the point guard
        Game.PlayerWithBall = 1
        Dim TimeOver As Short = GetTimeOffClock(1, 1)
        TakeTimeOff(TimeOver)
        Game.IsInbounds = True
        Game.IsDeadball = False
        'If we are calling a specific play, grab the player with the ball off of that play
        If PlayCall.SpecificPlay = True Then
            ' If no slot matches the called player, the point guard keeps the ball. If several
            ' slots match, the last one wins.
            For PotentialPlayer = 1 To 5
                If CourtPlayers(Game.Possession, PotentialPlayer).PlayerID = Teams(Game.Possession).PlayerCalled(1) Then
                    Game.PlayerWithBall = PotentialPlayer
                End If
            Next PotentialPlayer
        End If
        'Give out touches
        CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
        'Determine player given the ball based on defense set
        If Game.BallPosition = 0 Then
            If PlayCall.DefenseSet >= 6 Then
                ' Setting BasketScored here sends the next Outlet call down its scored-basket
                ' branch instead of an outlet pass.
                Game.BasketScored = True
                Dim BallHandlingTotal As Short = 0
                DefensePie(1) = CourtPlayers(Game.Possession, 1).Rating_Handling * 2
                DefensePie(2) = CourtPlayers(Game.Possession, 2).Rating_Handling
                BallHandlingTotal = DefensePie(1) + DefensePie(2)
                ' A zero total is raised to 1 to avoid dividing by zero. The point guard's share
                ' then becomes 0, so the ball always goes to player 2.
                If BallHandlingTotal <= 0 Then
                    BallHandlingTotal = 1
                End If
                ' Each guard's share of 100 comes from handling ratings, with the point guard's
                ' counted double. For example, ratings 60 and 80 give 120 and 80, a total of 200,
                ' so the point guard gets Int(120 / 200 * 100) = 60 and the other guard gets 40.
                DefensePie(1) = Int(DefensePie(1) / BallHandlingTotal * 100)
                DefensePie(2) = 100 - DefensePie(1)
                FullRand = (Int(Rnd() * 100) + 1)
                ' FullRand runs from 1 to 100, so a share of 60 wins on rolls 1 through 60.
                If FullRand <= DefensePie(1) Then
                    Game.PlayerWithBall = 1
                Else
                    Game.PlayerWithBall = 2
                End If
            End If
            GrabBallInbounds()
            PlayCall.PlayFlag = "BringBallUp"
        Else
            ' Any nonzero position is forced to 1, the frontcourt.
            Game.BallPosition = 1
            ChooseBallUpAction()
            PlayCall.PlayFlag = "DetermineAction"
        End If
        'Draw where the ball is
        PBP_BallHandling("Inbound")
        MoveName = "Pass"
        'Turn on the timer
        frmGameScreen.MoveTimer.Enabled = True
    End Sub

    Private Sub Outlet()
        Dim OutletPlayer As Short
        Dim TimeOver As Short
        If Game.BasketScored = False Then
            SwishYet = False
            'Regardless of the ball's position, you have the ball up court now
            Game.BallPosition = 1
            'When an outlet occurs, add some seconds when between 2 and 4
            TimeOver = GetTimeOffClock(2, 4)
            TakeTimeOff(TimeOver)
            'Figure who is getting the outlet
            OutletPlayer = GetOutlet()
            'If the outlet is the person with the ball, then keep the ball with that person
            If Game.PlayerWithBall = OutletPlayer Then
                PBP_BallHandling("BallUp")
            Else
                ' PotentialAssistBy holds the passer only while the outlet is drawn. It is zero
                ' again right after.
                Game.PotentialAssistBy = Game.PlayerWithBall
                'Put the ball with the person getting the outlet
                Game.PlayerWithBall = OutletPlayer
                PBP_BallHandling("Outlet")
                'Reset assist by getter to null
                Game.PotentialAssistBy = 0
                PlayCall.OffenseSet = GetOffenseSet()
                ' Teams change ends after the first half, so the ball's offset flips. In half 1
                ' the away ball sits 18 to the left and the home ball 30 to the right, and every
                ' later period mirrors this.
                If Game.Half = 1 Then
                    If Game.Possession = 1 Then
                        frmGameScreen.imgBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                    End If
                Else
                    If Game.Possession = 0 Then
                        frmGameScreen.imgBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                    End If
                End If
            End If
            'Set next play flag
            PlayCall.PlayFlag = "ContinuePossession"

            ' This touch is added even when the outlet player already had the ball.
            CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1


            'Draw ball moving up court
            MoveName = "BallUp"
            'Activate the moving ball timer
            frmGameScreen.MoveTimer.Enabled = True
        Else
            SwishYet = True
            Game.BasketScored = False
            'If the ball is in the backcourt, the ball needs to be brought up for a shot
            If Game.BallPosition = 0 Then
                ' Below set 6 the ball is walked up in 2 to 5 seconds. Sets 6 and above go to the
                ' press logic instead.
                If PlayCall.DefenseSet < 6 Then
                    Game.BallPosition = 1
                    TimeOver = GetTimeOffClock(2, 5)
                    TakeTimeOff(TimeOver)
                    PBP_BallHandling("BallUp")
                    PlayCall.PlayFlag = "DetermineAction"
                    'Draw the ball moving up court
                    MoveName = "BallUp"
                    'Activate the moving ball timer
                    frmGameScreen.MoveTimer.Enabled = True
                Else
                    'Set Press Stage to know that this is getting a fresh defensive set and now needs to choose if quick pressure applies
                    PlayCall.PressStage = 1
                    BallUpAssessDefense()
                End If
            End If
        End If


    End Sub

End Class
