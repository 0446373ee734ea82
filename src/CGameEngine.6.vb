Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
    Private CurrentAnimation As String
    Private SwishYet As Boolean
    Private CurrentPlayer(,) As CPlayerState
    Private CurrentPlayerHomeAway(,) As CPlayerStats
    Private CurrentTeamHomeAway() As CTeamState
    Private CurrentGameState As CGlobalState
    Private CurrentPlayState As CPlayState
    Private PlayerImagesHome() As PictureBox
    Private PlayerImagesAway() As PictureBox


    Private Sub StartNewPeriod()
        ExtendFatigue()
        ' BallPosition 0 is the backcourt, so every new period starts with the ball there.
        CurrentGameState.BallPosition = 0
        CurrentGameState.PotentialAssistBy = 0

        SwitchPlayerPositions()

        Dim TempP As Short

        ' Possession and defenders swap, so the team that was defending starts the new period with
        ' the ball.
        TempP = CurrentGameState.Possession
        CurrentGameState.Possession = CurrentGameState.Defenders
        CurrentGameState.Defenders = TempP

        CurrentGameState.IsNewPossession = True

        CurrentGameState.TimeOffClock = 0

        ' After a made basket, IsInbounds is cleared. Otherwise it keeps its previous value.
        If CurrentGameState.BasketScored = True Then
            CurrentGameState.IsInbounds = False
        End If

        ' All per-play choices are cleared so nothing carries over from the last possession.
        CurrentPlayState.PlayerDecision = ""
        CurrentPlayState.DesiredLocation = ""
        CurrentPlayState.PlayResult = ""
        CurrentPlayState.PassTarget = 0
        CurrentPlayState.IsShootingFoul = False
        CurrentPlayState.FoulShotsLeft = 0
        CurrentPlayState.PassesNeeded = 0
        CurrentPlayState.NewPlayStarted = True
        CurrentPlayState.PassedOffDrive = False
        CurrentPlayState.PassedOffDouble = False
        CurrentPlayState.SecondChance = False
        CurrentPlayState.MadeRightPass = False

        CurrentGameState.FoulOnPlay = False

        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        ' A TimeOutTeam of -1 means no team has called a timeout.
        TimeOutTeam = -1
        'Code for time outs
        If HomeControl = 1 And CurrentGameState.Possession = 0 Then
            ' Buttons ending in 0 belong to home and those ending in 1 to away. Each is enabled
            ' only for a side with a control value of 1 that has the ball and still has that kind
            ' of timeout left.
            If CurrentGameState.HomeFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout0.Enabled = True
            Else
                frmTopBar.butFullTimeout0.Enabled = False
            End If
            If CurrentGameState.Home30sTimeOuts > 0 Then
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
        If VisitorControl = 1 And CurrentGameState.Possession = 1 Then
            If CurrentGameState.AwayFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout1.Enabled = True
            Else
                frmTopBar.butFullTimeout1.Enabled = False
            End If
            If CurrentGameState.Away30sTimeOuts > 0 Then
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
        CurrentPlayState.NewPlayStarted = True
        CurrentGameState.IsDeadball = False
        CurrentPlayState.DefenseSet = GetDefenseSet()
        ' Halves 1 and 2 are labelled by number. Any other value is logged as Overtime.
        If CurrentGameState.Half = 1 Then
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & CurrentTeamHomeAway(1).SchoolName & _
            " " & CurrentGameState.ScoreAway & ", " & CurrentTeamHomeAway(0).SchoolName & " " & CurrentGameState.ScoreHome & " - " & _
            CurrentGameState.Minutes & ":" & Format(CurrentGameState.Seconds, "00") & ", 1st Half"
        ElseIf CurrentGameState.Half = 2 Then
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & CurrentTeamHomeAway(1).SchoolName & _
            " " & CurrentGameState.ScoreAway & ", " & CurrentTeamHomeAway(0).SchoolName & " " & CurrentGameState.ScoreHome & " - " & _
            CurrentGameState.Minutes & ":" & Format(CurrentGameState.Seconds, "00") & ", 2nd Half"
        Else
            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & vbNewLine & CurrentTeamHomeAway(1).SchoolName & _
            " " & CurrentGameState.ScoreAway & ", " & CurrentTeamHomeAway(0).SchoolName & " " & CurrentGameState.ScoreHome & " - " & _
            CurrentGameState.Minutes & ":" & Format(CurrentGameState.Seconds, "00") & ", Overtime"
        End If
        ' The caret moves to the end so ScrollToCaret keeps the newest entry in view.
        frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
        frmGameScreen.txtPBP.ScrollToCaret()
        CurrentPlayState.DefensePressure = GetDefensePressure()
        CurrentPlayState.OffensePace = GetOffensePace()
        ' Inside the final 30 seconds, pace 4 always replaces the team's chosen pace.
        If CurrentGameState.Minutes = 0 And CurrentGameState.Seconds < 30 Then
            CurrentPlayState.OffensePace = 4
        End If
        CurrentPlayState.OffenseSet = GetOffenseSet()
        'Reset CGameState
        CurrentGameState.IsNewPossession = False
        ' Time comes off only on a fresh shot clock of 25 or more with at least a minute left.
        ' Late in the half, no seconds are spent bringing the ball up.
        If CurrentGameState.ShotClock >= 25 And CurrentGameState.Minutes >= 1 Then
            If CurrentPlayState.OffensePace = 1 Then
                ' This takes 4 to 7 seconds. The other paces take 4 to 6, 3 to 6, 3 to 4, and 2 to
                ' 4 for any other value.
                Outlet = (Int(Rnd() * 4) + 4)
            ElseIf CurrentPlayState.OffensePace = 2 Then
                Outlet = (Int(Rnd() * 3) + 4)
            ElseIf CurrentPlayState.OffensePace = 3 Then
                Outlet = (Int(Rnd() * 4) + 3)
            ElseIf CurrentPlayState.OffensePace = 4 Then
                Outlet = (Int(Rnd() * 2) + 3)
            Else
                Outlet = (Int(Rnd() * 3) + 2)
            End If
            TakeTimeOff(Outlet)
        End If
        ExtendFatigue() 'Increases fatigue for players after time is taken off the clock
    End Sub

    Private Sub BallUp()
        Dim PotentialPlayer As Short
        Dim DefensePie(2) As Short
        Dim FullRand As Short
        'Set the player with the ball to 1, the point guard
        CurrentGameState.PlayerWithBall = 1
        Dim TimeOver As Short = GetTimeOffClock(1, 1)
        TakeTimeOff(TimeOver)
        CurrentGameState.IsInbounds = True
        CurrentGameState.IsDeadball = False
        'If we are calling a specific play, grab the player with the ball off of that play
        If CurrentPlayState.SpecificPlay = True Then
            ' If no slot matches the called player, the point guard keeps the ball. If several
            ' slots match, the last one wins.
            For PotentialPlayer = 1 To 5
                If CurrentPlayer(CurrentGameState.Possession, PotentialPlayer).PlayerID = CurrentTeamHomeAway(CurrentGameState.Possession).PlayerCalled(1) Then
                    CurrentGameState.PlayerWithBall = PotentialPlayer
                End If
            Next PotentialPlayer
        End If
        'Give out touches
        CurrentPlayerHomeAway(CurrentGameState.Possession, CurrentGameState.PlayerWithBall).Touches = CurrentPlayerHomeAway(CurrentGameState.Possession, CurrentGameState.PlayerWithBall).Touches + 1
        'Determine player given the ball based on defense set
        If CurrentGameState.BallPosition = 0 Then
            If CurrentPlayState.DefenseSet >= 6 Then
                ' Setting BasketScored here sends the next Outlet call down its scored-basket
                ' branch instead of an outlet pass.
                CurrentGameState.BasketScored = True
                Dim BallHandlingTotal As Short = 0
                DefensePie(1) = CurrentPlayer(CurrentGameState.Possession, 1).Rating_Handling * 2
                DefensePie(2) = CurrentPlayer(CurrentGameState.Possession, 2).Rating_Handling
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
                    CurrentGameState.PlayerWithBall = 1
                Else
                    CurrentGameState.PlayerWithBall = 2
                End If
            End If
            GrabBallInbounds()
            CurrentPlayState.PlayFlag = "BringBallUp"
        Else
            ' Any nonzero position is forced to 1, the frontcourt.
            CurrentGameState.BallPosition = 1
            ChooseBallUpAction()
            CurrentPlayState.PlayFlag = "DetermineAction"
        End If
        'Draw where the ball is
        DrawWhereBallIs("Inbound")
        CurrentAnimation = "Pass"
        'Turn on the timer
        frmGameScreen.MoveTimer.Enabled = True
    End Sub

    Private Sub Outlet()
        Dim OutletPlayer As Short
        Dim TimeOver As Short
        If CurrentGameState.BasketScored = False Then
            SwishYet = False
            'Regardless of the ball's position, you have the ball up court now
            CurrentGameState.BallPosition = 1
            'When an outlet occurs, add some seconds when between 2 and 4
            TimeOver = GetTimeOffClock(2, 4)
            TakeTimeOff(TimeOver)
            'Figure who is getting the outlet
            OutletPlayer = GetOutlet()
            'If the outlet is the person with the ball, then keep the ball with that person
            If CurrentGameState.PlayerWithBall = OutletPlayer Then
                DrawWhereBallIs("BallUp")
            Else
                ' PotentialAssistBy holds the passer only while the outlet is drawn. It is zero
                ' again right after.
                CurrentGameState.PotentialAssistBy = CurrentGameState.PlayerWithBall
                'Put the ball with the person getting the outlet
                CurrentGameState.PlayerWithBall = OutletPlayer
                DrawWhereBallIs("Outlet")
                'Reset assist by getter to null
                CurrentGameState.PotentialAssistBy = 0
                CurrentPlayState.OffenseSet = GetOffenseSet()
                ' Teams change ends after the first half, so the ball's offset flips. In half 1
                ' the away ball sits 18 to the left and the home ball 30 to the right, and every
                ' later period mirrors this.
                If CurrentGameState.Half = 1 Then
                    If CurrentGameState.Possession = 1 Then
                        frmGameScreen.imgBall.Left = PlayerImagesAway(CurrentGameState.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = PlayerImagesAway(CurrentGameState.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = PlayerImagesHome(CurrentGameState.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = PlayerImagesHome(CurrentGameState.PlayerWithBall).Top + 8
                    End If
                Else
                    If CurrentGameState.Possession = 0 Then
                        frmGameScreen.imgBall.Left = PlayerImagesHome(CurrentGameState.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = PlayerImagesHome(CurrentGameState.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = PlayerImagesAway(CurrentGameState.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = PlayerImagesAway(CurrentGameState.PlayerWithBall).Top + 8
                    End If
                End If
            End If
            'Set next play flag
            CurrentPlayState.PlayFlag = "ContinuePossession"

            ' This touch is added even when the outlet player already had the ball.
            CurrentPlayerHomeAway(CurrentGameState.Possession, CurrentGameState.PlayerWithBall).Touches = CurrentPlayerHomeAway(CurrentGameState.Possession, CurrentGameState.PlayerWithBall).Touches + 1


            'Draw ball moving up court
            CurrentAnimation = "BallUp"
            'Activate the moving ball timer
            frmGameScreen.MoveTimer.Enabled = True
        Else
            SwishYet = True
            CurrentGameState.BasketScored = False
            'If the ball is in the backcourt, the ball needs to be brought up for a shot
            If CurrentGameState.BallPosition = 0 Then
                ' Below set 6 the ball is walked up in 2 to 5 seconds. Sets 6 and above go to the
                ' press logic instead.
                If CurrentPlayState.DefenseSet < 6 Then
                    CurrentGameState.BallPosition = 1
                    TimeOver = GetTimeOffClock(2, 5)
                    TakeTimeOff(TimeOver)
                    DrawWhereBallIs("BallUp")
                    CurrentPlayState.PlayFlag = "DetermineAction"
                    'Draw the ball moving up court
                    CurrentAnimation = "BallUp"
                    'Activate the moving ball timer
                    frmGameScreen.MoveTimer.Enabled = True
                Else
                    'Set Press Stage to know that this is getting a fresh defensive set and now needs to choose if quick pressure applies
                    CurrentPlayState.PressStage = 1
                    BallUpAssessDefense()
                End If
            End If
        End If


    End Sub

End Class
