Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine
    Private hda As Boolean

    Private Sub StartPossession()
        Dim paceSeconds As Short
        'Change PBP To New (If Applicable)
        B7AAA.NewPlayStarted = True
        hei.IsDeadball = False
        'Determine Defense's Defense Set (Can Change Each Possession)
        B7AAA.DefenseSet = Me.GetDefenseSet()
        'Display PBP Header
        If hei.Half = 1 Then
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & hee(1).SchoolName & " " & hei.ScoreAway & ", " & hee(0).SchoolName & " " & hei.ScoreHome & " - " & hei.Minutes & ":" & Format(hei.Seconds, "00") & ", 1st Half"
        ElseIf hei.Half = 2 Then
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & hee(1).SchoolName & " " & hei.ScoreAway & ", " & hee(0).SchoolName & " " & hei.ScoreHome & " - " & hei.Minutes & ":" & Format(hei.Seconds, "00") & ", 2nd Half"
        Else
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & hee(1).SchoolName & " " & hei.ScoreAway & ", " & hee(0).SchoolName & " " & hei.ScoreHome & " - " & hei.Minutes & ":" & Format(hei.Seconds, "00") & ", Overtime"
        End If
        ' Moving the caret to the end makes the text box scroll to the newest header.
        frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
        frmGameCast.txtPBP.ScrollToCaret()
        'Determine Offense's Defense Pressure (Can Change Each Possession)
        B7AAA.DefensePressure = Me.GetDefensePressure()
        'Determine Offense's Off. Pace (Can Change Each Possession)
        B7AAA.OffensePace = Me.GetOffensePace()
        'Force Off. Pace, If Time Is Low
        If hei.Minutes = 0 And hei.Seconds < 30 Then
            B7AAA.OffensePace = 4
        End If
        'Determine Offense's Offense Set (Can Change Each Possession)
        B7AAA.OffenseSet = Me.GetOffenseSet()
        'Offense Passes Ball Up-Court
        hei.IsNewPossession = False
        'Take Pace Time Off
        If hei.ShotClock >= 25 And hei.Minutes >= 1 Then
            If B7AAA.OffensePace = 1 Then
                paceSeconds = [Int](Rnd() * 4) + 4
            ElseIf B7AAA.OffensePace = 2 Then
                paceSeconds = [Int](Rnd() * 3) + 4
            ElseIf B7AAA.OffensePace = 3 Then
                paceSeconds = [Int](Rnd() * 4) + 3
            ElseIf B7AAA.OffensePace = 4 Then
                paceSeconds = [Int](Rnd() * 2) + 3
            Else
                paceSeconds = [Int](Rnd() * 3) + 2
            End If
            TakeTimeOff(paceSeconds)
        End If
        'Update Misc. Before Next Possession
        C1AA1()
    End Sub

    Private Sub InboundBall()
        Dim handlerWeights(2) As Short
        Dim totalWeight As Short
        Dim roll As Short
        Dim playerIndex As Short
        'Identify Player With PnR Ball
        hei.PlayerWithBall = 1
        'Take Some Time Off
        Dim timeOff As Short
        timeOff = GetTimeOffClock(1, 1)
        TakeTimeOff(timeOff)
        'Set Ball To Be Inbounds
        hei.IsInbounds = True
        hei.IsDeadball = False
        'Set Player With Ball (If Specific Play)
        If B7AAA.SpecificPlay = True Then
            For playerIndex = 1 To 5
                ' If no slot matches the called player, slot 1 keeps the ball. If several match,
                ' the last one wins.
                If hec(hei.Possession, playerIndex).PlayerID = hee(hei.Possession).PlayerCalled(1) Then
                    hei.PlayerWithBall = playerIndex
                End If
            Next playerIndex
        End If
        'Increment Touches (Offense)
        hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1
        'Offense Chooses Ball Handler
        If hei.BallPosition = 0 Then
            'Ball Is Being Pressed By A Full Court Press
            If B7AAA.DefenseSet >= 6 Then
                'End Possession Because Of Steal
                hei.BasketScored = True
                'Determine Point Guard
                totalWeight = 0
                ' Player slot 1's handling counts double, so the point guard is favoured over slot
                ' 2.
                handlerWeights(1) = hec(hei.Possession, 1).Rating_Handling * 2
                handlerWeights(2) = hec(hei.Possession, 2).Rating_Handling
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
                    hei.PlayerWithBall = 1
                Else
                    hei.PlayerWithBall = 2
                End If
            End If
            B7AAA.PlayFlag = "BringBallUp"
        Else
            'Ball Is Up-Court Already
            hei.BallPosition = 1
            B7AAA.PlayFlag = "DetermineAction"
        End If
        hhr("Inbound")
    End Sub

    Private Sub BringBallUp()
        Dim outletPlayer As Short
        Dim timeOff As Short
        If hei.BasketScored = False Then
            'Ball Was Not Inbounded After Made Basket
            hda = False
            'Ball Is Being Brought Up-Court By The Designated Passer
            hei.BallPosition = 1
            'Take Some Time Off
            timeOff = GetTimeOffClock(2, 4)
            TakeTimeOff(timeOff)
            'Choose Ball Handler Based On Offense Set
            outletPlayer = GetOutlet()
            If hei.PlayerWithBall = outletPlayer Then
                hhr("BallUp")
            Else
                hei.PotentialAssistBy = hei.PlayerWithBall
                hei.PlayerWithBall = outletPlayer
                hhr("Outlet")
                'Should Only Be Filled If Ball Handler
                'Gets The Ball From The Inbounder
                hei.PotentialAssistBy = 0
                B7AAA.OffenseSet = Me.GetOffenseSet()
            End If
            'Popsicle Stick Method
            B7AAA.PlayFlag = "ContinuePossession"
            'Increment Touches (Offense)
            hed(hei.Possession, hei.PlayerWithBall).Touches = hed(hei.Possession, hei.PlayerWithBall).Touches + 1
        Else
            'Ball Was Inbounded After Made Basket
            hda = True
            ' Cleared first so the next call takes the not-after-a-basket path.
            hei.BasketScored = False

            If hei.BallPosition = 0 Then
                'Ball Is Being Pressed By A Full Court Press
                If B7AAA.DefenseSet < 6 Then
                    hei.BallPosition = 1

                    'Take Some Time Off
                    timeOff = GetTimeOffClock(2, 5)
                    TakeTimeOff(timeOff)
                    hhr("BallUp")
                    B7AAA.PlayFlag = "DetermineAction"
                Else
                    B7AAA.PressStage = 1
                    hgn()
                End If
            End If
        End If
    End Sub
End Class
