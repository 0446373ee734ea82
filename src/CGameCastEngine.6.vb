Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine
    Private BallUpAfterScore As Boolean

    Private Sub StartPossession()
        Dim paceSeconds As Short
        'Change PBP To New (If Applicable)
        CurrentPlay.NewPlayStarted = True
        GameClock.IsDeadball = False
        'Determine Defense's Defense Set (Can Change Each Possession)
        CurrentPlay.DefenseSet = Me.GetDefenseSet()
        'Display PBP Header
        If GameClock.Half = 1 Then
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & teams(1).SchoolName & " " & GameClock.ScoreAway & ", " & teams(0).SchoolName & " " & GameClock.ScoreHome & " - " & GameClock.Minutes & ":" & Format(GameClock.Seconds, "00") & ", 1st Half"
        ElseIf GameClock.Half = 2 Then
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & teams(1).SchoolName & " " & GameClock.ScoreAway & ", " & teams(0).SchoolName & " " & GameClock.ScoreHome & " - " & GameClock.Minutes & ":" & Format(GameClock.Seconds, "00") & ", 2nd Half"
        Else
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & teams(1).SchoolName & " " & GameClock.ScoreAway & ", " & teams(0).SchoolName & " " & GameClock.ScoreHome & " - " & GameClock.Minutes & ":" & Format(GameClock.Seconds, "00") & ", Overtime"
        End If
        ' Moving the caret to the end makes the text box scroll to the newest header.
        frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
        frmGameCast.txtPBP.ScrollToCaret()
        'Determine Offense's Defense Pressure (Can Change Each Possession)
        CurrentPlay.DefensePressure = Me.GetDefensePressure()
        'Determine Offense's Off. Pace (Can Change Each Possession)
        CurrentPlay.OffensePace = Me.GetOffensePace()
        'Force Off. Pace, If Time Is Low
        If GameClock.Minutes = 0 And GameClock.Seconds < 30 Then
            CurrentPlay.OffensePace = 4
        End If
        'Determine Offense's Offense Set (Can Change Each Possession)
        CurrentPlay.OffenseSet = Me.GetOffenseSet()
        'Offense Passes Ball Up-Court
        GameClock.IsNewPossession = False
        'Take Pace Time Off
        If GameClock.ShotClock >= 25 And GameClock.Minutes >= 1 Then
            If CurrentPlay.OffensePace = 1 Then
                paceSeconds = [Int](Rnd() * 4) + 4
            ElseIf CurrentPlay.OffensePace = 2 Then
                paceSeconds = [Int](Rnd() * 3) + 4
            ElseIf CurrentPlay.OffensePace = 3 Then
                paceSeconds = [Int](Rnd() * 4) + 3
            ElseIf CurrentPlay.OffensePace = 4 Then
                paceSeconds = [Int](Rnd() * 2) + 3
            Else
                paceSeconds = [Int](Rnd() * 3) + 2
            End If
            TakeTimeOff(paceSeconds)
        End If
        'Update Misc. Before Next Possession
        AdjustFatigue()
    End Sub

    Private Sub InboundBall()
        Dim handlerWeights(2) As Short
        Dim totalWeight As Short
        Dim roll As Short
        Dim playerIndex As Short
        'Identify Player With PnR Ball
        GameClock.PlayerWithBall = 1
        'Take Some Time Off
        Dim timeOff As Short
        timeOff = GetTimeOffClock(1, 1)
        TakeTimeOff(timeOff)
        'Set Ball To Be Inbounds
        GameClock.IsInbounds = True
        GameClock.IsDeadball = False
        'Set Player With Ball (If Specific Play)
        If CurrentPlay.SpecificPlay = True Then
            For playerIndex = 1 To 5
                ' If no slot matches the called player, slot 1 keeps the ball. If several match,
                ' the last one wins.
                If courtPlayers(GameClock.Possession, playerIndex).PlayerID = teams(GameClock.Possession).PlayerCalled(1) Then
                    GameClock.PlayerWithBall = playerIndex
                End If
            Next playerIndex
        End If
        'Increment Touches (Offense)
        courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1
        'Offense Chooses Ball Handler
        If GameClock.BallPosition = 0 Then
            'Ball Is Being Pressed By A Full Court Press
            If CurrentPlay.DefenseSet >= 6 Then
                'End Possession Because Of Steal
                GameClock.BasketScored = True
                'Determine Point Guard
                totalWeight = 0
                ' Player slot 1's handling counts double, so the point guard is favoured over slot
                ' 2.
                handlerWeights(1) = courtPlayers(GameClock.Possession, 1).Rating_Handling * 2
                handlerWeights(2) = courtPlayers(GameClock.Possession, 2).Rating_Handling
                totalWeight = handlerWeights(1) + handlerWeights(2)
                ' If both ratings are zero, this avoids dividing by zero; the split becomes 0/100
                ' and slot 2 always gets the ball, since the roll is at least 1.
                If totalWeight <= 0 Then
                    totalWeight = 1
                End If
                ' Handling is turned into percentages that add to 100. For example, handling 60
                ' and 50 gives weights 120 and 50 and a total of 170, so the split is 70 and 30.
                handlerWeights(1) = [Int]((handlerWeights(1) / totalWeight) * 100)
                handlerWeights(2) = 100 - handlerWeights(1)
                'Randomly Select Player With Ball (On Turnover)
                roll = [Int](Rnd() * 100) + 1
                ' Roll is 1 to 100, so a weight of 70 picks slot 1 on 70 of the 100 values.
                If roll <= handlerWeights(1) Then
                    GameClock.PlayerWithBall = 1
                Else
                    GameClock.PlayerWithBall = 2
                End If
            End If
            CurrentPlay.PlayFlag = "BringBallUp"
        Else
            'Ball Is Up-Court Already
            GameClock.BallPosition = 1
            CurrentPlay.PlayFlag = "DetermineAction"
        End If
        doPlayText("Inbound")
    End Sub

    Private Sub BringBallUp()
        Dim outletPlayer As Short
        Dim timeOff As Short
        If GameClock.BasketScored = False Then
            'Ball Was Not Inbounded After Made Basket
            BallUpAfterScore = False
            'Ball Is Being Brought Up-Court By The Designated Passer
            GameClock.BallPosition = 1
            'Take Some Time Off
            timeOff = GetTimeOffClock(2, 4)
            TakeTimeOff(timeOff)
            'Choose Ball Handler Based On Offense Set
            outletPlayer = GetOutlet()
            If GameClock.PlayerWithBall = outletPlayer Then
                doPlayText("BallUp")
            Else
                GameClock.PotentialAssistBy = GameClock.PlayerWithBall
                GameClock.PlayerWithBall = outletPlayer
                doPlayText("Outlet")
                'Should Only Be Filled If Ball Handler
                'Gets The Ball From The Inbounder
                GameClock.PotentialAssistBy = 0
                CurrentPlay.OffenseSet = Me.GetOffenseSet()
            End If
            'Popsicle Stick Method
            CurrentPlay.PlayFlag = "ContinuePossession"
            'Increment Touches (Offense)
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1
        Else
            'Ball Was Inbounded After Made Basket
            BallUpAfterScore = True
            ' Cleared first so the next call takes the not-after-a-basket path.
            GameClock.BasketScored = False

            If GameClock.BallPosition = 0 Then
                'Ball Is Being Pressed By A Full Court Press
                If CurrentPlay.DefenseSet < 6 Then
                    GameClock.BallPosition = 1

                    'Take Some Time Off
                    timeOff = GetTimeOffClock(2, 5)
                    TakeTimeOff(timeOff)
                    doPlayText("BallUp")
                    CurrentPlay.PlayFlag = "DetermineAction"
                Else
                    CurrentPlay.PressStage = 1
                    RunPress()
                End If
            End If
        End If
    End Sub
End Class
