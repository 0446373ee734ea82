' Runs one step of a simulated basketball game and the automatic coaching around it. RunPossession
' resets the on-screen indicators, refreshes the scoreboard and calls CoachDecisions first. It
' then reads the clock in Game to flag a jump ball, the end of a period or the end of the game,
' and stores the running score for the current four-minute segment. The flag left in
' PlayCall.PlayFlag decides whether StartNewHalf, EndGame or HandleReferee runs next.
' CoachDecisions acts only for a side whose control flag (HomeControl or VisitorControl) is 0. For
' that side it sets the shared timeout fields and the strategy checkbox arrays, and it rewrites
' the Doubled and DefendedBy fields in CourtPlayers.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameEngine


    ''' <summary>
    ''' Called once per possession. The order matters: CoachDecisions sees the clock and score
    ''' before any end-of-period handling. The PlayFlag value written by the clock checks below is
    ''' what the final dispatch reads. Segment stays 0 unless Half is 1 or 2.
    ''' </summary>
    Sub RunPossession()
		Dim Segment As Short

        ' GameSpeed is re-read from the timer every possession, so a change to Timer1.Interval
        ' takes effect on the next possession.
        GameSpeed = frmGameScreen.Timer1.Interval
        frmGameScreen.imgRedBox.Visible = False
        frmGameScreen.imgGreenBox.Visible = False
        frmGameScreen.imgRef.Visible = False

        ' The scoreboard is refreshed before the clock is clamped or the period ends, so it shows
        ' the state going into this possession.
        UpdateScoreboard()

        Call CoachDecisions()

        ' Only whole minutes are tested here. Case 20 matches any second count at 20 minutes, and
        ' in any half. While Minutes is 20 the play-by-play box is reset to a single space on each
        ' call, but a jump ball is flagged only in half 1.
        Select Case Game.Minutes
            Case 20 ' This event happens at 20:00 in the first half (start of the game)
                frmGameScreen.txtPBP.Text = " "
                If Game.Half = 1 Then
                    PlayCall.PlayFlag = "JumpBall"
                End If
            Case 5  ' This event happens at the beginning of every overtime period
                ' Regulation halves also pass through 5:00, so Half > 2 limits this to overtime.
                ' Seconds = 0 limits it to the exact start of the period.
                If Game.Seconds = 0 And Game.Half > 2 Then
                    PlayCall.PlayFlag = "JumpBall"
                End If
            ' Matches 0 and negative minute values. The inner test always holds here, so Minutes
            ' is clamped to 0 before the seconds are checked.
            Case Is < 1
                If Game.Minutes <= 0 Then
                    Game.Minutes = 0
                End If
                ' The period ends only when both minutes and seconds have run out. The negative
                ' seconds are clamped so the display and segment logic see 0.
                If Game.Seconds <= 0 Then
                    Game.Seconds = 0
                    Call playSound("horn")

                    ' The game ends only from the second half on and only when the scores differ.
                    ' A tie falls to the NewH branch, so another period follows. Example: 70–70 at
                    ' the end of half 2 prints "end of regulation" and sets NewH.
                    If Game.Half >= 2 And Game.ScoreAway <> Game.ScoreHome Then
                        Game.IsEndOfGame = True
                    End If
                    If Game.IsEndOfGame = False Then
                        If Game.Half = 1 Then
                            ' With the halftime option on, ResumeAfterHalftime records whether
                            ' play was already paused, so play resumes afterward only if it was
                            ' running. Example: pause unchecked gives True. Pause is then forced
                            ' on, and HalfTimer drives the report.
                            If frmGameScreen.chkHalf.CheckState = System.Windows.Forms.CheckState.Checked Then
                                If frmGameScreen.chkPause.CheckState = System.Windows.Forms.CheckState.Checked Then
                                    ResumeAfterHalftime = False
                                Else
                                    ResumeAfterHalftime = True
                                End If
                                frmGameScreen.chkPause.CheckState = System.Windows.Forms.CheckState.Checked
                                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "That's the end of the half." & vbNewLine & vbNewLine & "<< The halftime report is coming up >>"
                                frmTopBar.labPBP.Text = "Halftime Report Coming Up!"
                                frmGameScreen.HalfTimer.Enabled = True
                            Else
                                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "That's the end of the half."
                            End If
                        ElseIf Game.Half = 2 Then
                            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "That's the end of regulation."
                        Else
                            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "That's the end of the overtime period."
                        End If

                        ' Moving the caret to the end and scrolling keeps the newest play-by-play
                        ' line visible.
                        frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                        frmGameScreen.txtPBP.ScrollToCaret()
                        PlayCall.PlayFlag = "NewH"
                    Else
                        ' Teams(0) is paired with ScoreHome and Teams(1) with ScoreAway, which
                        ' matches the 0 = home, 1 = visitor indexing used throughout.
                        frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & "That's the end of the game." & vbNewLine & "The final score is " & _
                        Teams(0).SchoolName & " " & Game.ScoreHome & " and " & Teams(1).SchoolName & " " & Game.ScoreAway & vbNewLine & vbNewLine & "<< Press the play button to continue to post-game wrap-up >>"

                        frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                        frmGameScreen.txtPBP.ScrollToCaret()
                        frmTopBar.labPBP.Text = "End Of Game - Press Play Button"
                        PlayCall.PlayFlag = "EndGame"
                    End If
                End If
        End Select

        ' Splits each 20-minute half into five four-minute blocks by whole minutes left. In half
        ' 1, 16–20 gives 1, 12–15 gives 2, down to 0–3 giving 5. Half 2 uses 6–10, so 9:xx in half
        ' 2 gives 8. Overtime periods match no case and record no segment score.
        Select Case Game.Half

            Case 1
                If Game.Minutes >= 16 Then
                    Segment = 1
                ElseIf Game.Minutes >= 12 Then
                    Segment = 2
                ElseIf Game.Minutes >= 8 Then
                    Segment = 3
                ElseIf Game.Minutes >= 4 Then
                    Segment = 4
                Else
                    Segment = 5
                End If
            Case 2
                If Game.Minutes >= 16 Then
                    Segment = 6
                ElseIf Game.Minutes >= 12 Then
                    Segment = 7
                ElseIf Game.Minutes >= 8 Then
                    Segment = 8
                ElseIf Game.Minutes >= 4 Then
                    Segment = 9
                Else
                    Segment = 10
                End If
        End Select

        ' The totals are overwritten on every possession within a segment. Each slot therefore
        ' ends up holding the score as of the last possession played in that block.
        If Segment > 0 Then
            Game.HomeScore(Segment) = Game.ScoreHome
            Game.VisitorScore(Segment) = Game.ScoreAway
        End If

        ' PlayFlag is reset after StartNewHalf so the next call does not start the half again. Any
        ' other flag, including JumpBall, goes to HandleReferee unchanged.
        If PlayCall.PlayFlag = "NewH" Then
            Call StartNewHalf()
            PlayCall.PlayFlag = "ContinuePossession"
        ElseIf PlayCall.PlayFlag = "EndGame" Then
            Call EndGame()
        Else
            Call HandleReferee()
        End If

    End Sub


    ''' <summary>
    ''' Makes the automatic coaching choices for each side whose control flag is 0; index 0 is home
    ''' and 1 is visitor in every array used. It never clears TimeOutFlag, so a timeout already
    ''' pending skips the momentum check and stays in place. It rewrites each side's checkboxes from
    ''' scratch on every call.
    ''' </summary>
    Private Sub CoachDecisions()
        Dim Roll As Integer
        Dim rndTemp As Integer
        Dim ItemQty0 As Integer
        Dim ItemQty1 As Integer
        Dim iPosition As Integer
        Dim Doubled As Integer
        Dim WalkOn As Boolean
        Dim iDefender As Integer
        Dim iAttacker As Integer

        ' rndTemp runs from 1 to 500. A value of 1 (1 in 500) can trigger YellRef, 2 or 3 (2 in
        ' 500) can trigger WorkRef, and anything else does nothing.
        rndTemp = Int(500 * Rnd()) + 1

        '-- Check for fights on the court
        If rndTemp = 1 Then
            iPosition = 0
            Do
                ' Only coaches with Temper 9 or 10 can yell. Temper 9 needs Roll = 1 (1 in 50) and
                ' Temper 10 needs Roll of 2 or less (2 in 50). The outburst also needs fewer than
                ' 2 technicals for that team.
                Roll = Int(50 * Rnd()) + 1
                If (Coaches(iPosition).Temper = 9 And Roll = 1) Or (Coaches(iPosition).Temper = 10 And Roll <= 2) Then
                    If iPosition = 0 And Game.HomeTech < 2 And HomeControl = 0 Then
                        YellRef(0)
                    ElseIf iPosition = 1 And Game.VisitorTech < 2 And VisitorControl = 0 Then
                        YellRef(1)
                    End If
                End If
                iPosition = iPosition + 1
            Loop Until iPosition = 2

        ElseIf rndTemp <= 3 Then
            iPosition = 0
            Do
                ' The chance is Temper out of 15, so a coach with Temper 6 works the ref 6 times
                ' in 15 once this branch is reached.
                Roll = Int(15 * Rnd()) + 1
                If Roll <= Coaches(iPosition).Temper Then
                    If iPosition = 0 And Game.HomeTech < 2 And HomeControl = 0 Then
                        WorkRef(0)
                    ElseIf iPosition = 1 And Game.VisitorTech < 2 And VisitorControl = 0 Then
                        WorkRef(1)
                    End If
                End If
                iPosition = iPosition + 1
            Loop Until iPosition = 2
        End If

        '-- End of fights section

        'Check for Timeouts

        If Game.Half >= 2 Then
            ' Late-game timeout from the second half on: in the final minute, the team with the
            ' ball trails by 1 to 9, there is no foul on the play, BallPosition is 0, no play has
            ' been called and OffenseSet is at most 10. Example: home 60, away 65 gives a
            ' difference of 5, so home calls one. A full (60) timeout is preferred over a
            ' 30-second one when any remain.
            If Game.Minutes = 0 Then
                If HomeControl = 0 And Game.Possession = 0 Then
                    If Game.FoulOnPlay = False Then
                        If (Game.ScoreAway - Game.ScoreHome) > 0 And (Game.ScoreAway - Game.ScoreHome) <= 9 Then
                            If (Game.Home30sTimeOuts > 0 Or Game.HomeFullTimeOuts > 0) And Game.BallPosition = 0 And Teams(Game.Possession).PlayCalled = 0 And PlayCall.OffenseSet <= 10 Then
                                TimeOutFlag = True
                                TimeOutTeam = 0
                                If Game.HomeFullTimeOuts > 0 Then
                                    TimeOutLength = 60
                                Else
                                    TimeOutLength = 30
                                End If
                            End If
                        End If
                    End If
                End If

                ' Mirror of the home check for the visitor. Possession can only be 0 or 1 at a
                ' time, so at most one of the two blocks fires.
                If VisitorControl = 0 And Game.Possession = 1 Then
                    If Game.FoulOnPlay = False Then
                        If (Game.ScoreHome - Game.ScoreAway) > 0 And (Game.ScoreHome - Game.ScoreAway) <= 9 Then
                            If (Game.Away30sTimeOuts > 0 Or Game.AwayFullTimeOuts > 0) And Game.BallPosition = 0 And Teams(Game.Possession).PlayCalled = 0 And PlayCall.OffenseSet <= 10 Then
                                TimeOutFlag = True
                                TimeOutTeam = 1
                                If Game.AwayFullTimeOuts > 0 Then
                                    TimeOutLength = 60
                                Else
                                    TimeOutLength = 30
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' ***** Check 'momentum' timeouts

        If TimeOutFlag = False Then
            ' Momentum timeouts apply only if none was set above, and only when the side's
            ' timeout-length counter has reached 240. Home reacts to Momentum of -6 or lower, so
            ' negative values count against home. Its 30-second timeouts are used first. A full
            ' timeout needs more than one full timeout left and Momentum of -8 or lower.
            If HomeControl = 0 And Game.Possession = 0 Then
                If Game.FoulOnPlay = False Then
                    If HomeCoachTimeoutLength >= 240 Then
                        If Game.Momentum <= -3 * 2 Then
                            If Game.Home30sTimeOuts > 0 Then
                                TimeOutFlag = True
                                TimeOutTeam = 0
                                TimeOutLength = 30
                            ElseIf Game.HomeFullTimeOuts > 1 And Game.Momentum <= -4 * 2 Then
                                TimeOutFlag = True
                                TimeOutTeam = 0
                                TimeOutLength = 60
                            End If
                        End If
                    End If
                End If
            End If

            ' Visitor mirror: it fires at Momentum of +6 or more, or +8 for a full timeout.
            If VisitorControl = 0 And Game.Possession = 1 Then
                If Game.FoulOnPlay = False Then
                    If VisitorCoachTimeoutLength >= 240 Then
                        If Game.Momentum >= 3 * 2 Then
                            If Game.Away30sTimeOuts > 0 Then
                                TimeOutFlag = True
                                TimeOutTeam = 1
                                TimeOutLength = 30
                            ElseIf Game.AwayFullTimeOuts > 1 And Game.Momentum >= 4 * 2 Then
                                TimeOutFlag = True
                                TimeOutTeam = 1
                                TimeOutLength = 60
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' ***** End of Timeouts

        'Check all schedule 'keep in' timeouts

        If HomeControl = 0 Then
            ' Each controlled side's homebox is cleared first, so it stays checked only while one
            ' of the rules below still holds. The box is set for the trailing side: down 1–6 with
            ' 30 seconds or less left, down 4–9 earlier in the last minute, or down 7–12 in the
            ' last 30 seconds of minute 1. Example: at 0:20 with home down 5, homebox(0) is
            ' checked. Minute 1 with more than 30 seconds leaves it cleared.
            homebox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If VisitorControl = 0 Then
            homebox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If Game.Half >= 2 Then
            If Game.Minutes = 0 Then
                If Game.Seconds <= 30 Then
                    If HomeControl = 0 Then
                        If (Game.ScoreAway - Game.ScoreHome) > 0 And (Game.ScoreAway - Game.ScoreHome) <= 6 Then
                            homebox(0).CheckState = System.Windows.Forms.CheckState.Checked
                        Else
                            homebox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If (Game.ScoreHome - Game.ScoreAway) > 0 And (Game.ScoreHome - Game.ScoreAway) <= 6 Then
                            homebox(1).CheckState = System.Windows.Forms.CheckState.Checked
                        Else
                            homebox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
                        End If
                    End If
                Else
                    If HomeControl = 0 Then
                        If (Game.ScoreAway - Game.ScoreHome) > 3 And (Game.ScoreAway - Game.ScoreHome) < 10 Then
                            homebox(0).CheckState = System.Windows.Forms.CheckState.Checked
                        Else
                            homebox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If (Game.ScoreHome - Game.ScoreAway) > 3 And (Game.ScoreHome - Game.ScoreAway) < 10 Then
                            homebox(1).CheckState = System.Windows.Forms.CheckState.Checked
                        Else
                            homebox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
                        End If
                    End If
                End If
            ElseIf Game.Minutes = 1 Then
                If Game.Seconds <= 30 Then
                    If HomeControl = 0 Then
                        If (Game.ScoreAway - Game.ScoreHome) > 6 And (Game.ScoreAway - Game.ScoreHome) <= 12 Then
                            homebox(0).CheckState = System.Windows.Forms.CheckState.Checked
                        Else
                            homebox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If (Game.ScoreHome - Game.ScoreAway) > 6 And (Game.ScoreHome - Game.ScoreAway) <= 12 Then
                            homebox(1).CheckState = System.Windows.Forms.CheckState.Checked
                        Else
                            homebox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
                        End If
                    End If
                End If
            End If
        End If
        'Check all schedule 'keep out' timeouts
        If HomeControl = 0 Then
            ' awaybox is also set for the trailing side: ScoreAway - ScoreHome <= -3 means home
            ' leads by 3 or more, which checks awaybox(1). Example: home 70, away 66 at 0:45 gives
            ' -4, so the visitor's box is checked. The rules form one ElseIf chain, so minute 0
            ' with more than 50 seconds, or minute 1 with more than 35, falls to the 15-point
            ' rule, which applies only when Half is exactly 2.
            awaybox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If VisitorControl = 0 Then
            awaybox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If Game.Half >= 2 Then
            If Game.Minutes = 0 And Game.Seconds <= 50 Then
                If (Game.ScoreAway - Game.ScoreHome) <= -3 And VisitorControl = 0 Then
                    awaybox(1).CheckState = System.Windows.Forms.CheckState.Checked
                ElseIf (Game.ScoreAway - Game.ScoreHome) > -3 And VisitorControl = 0 Then
                    awaybox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                If (Game.ScoreHome - Game.ScoreAway) <= -3 And HomeControl = 0 Then
                    awaybox(0).CheckState = System.Windows.Forms.CheckState.Checked
                ElseIf (Game.ScoreHome - Game.ScoreAway) > -3 And HomeControl = 0 Then
                    awaybox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            ElseIf Game.Minutes = 1 And Game.Seconds <= 35 Then
                If (Game.ScoreAway - Game.ScoreHome) <= -8 And VisitorControl = 0 Then
                    awaybox(1).CheckState = System.Windows.Forms.CheckState.Checked
                ElseIf (Game.ScoreAway - Game.ScoreHome) > -8 And VisitorControl = 0 Then
                    awaybox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                If (Game.ScoreHome - Game.ScoreAway) <= -8 And HomeControl = 0 Then
                    awaybox(0).CheckState = System.Windows.Forms.CheckState.Checked
                ElseIf (Game.ScoreHome - Game.ScoreAway) > -8 And HomeControl = 0 Then
                    awaybox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            ElseIf Game.Half = 2 And Game.Minutes <= 3 Then
                If (Game.ScoreAway - Game.ScoreHome) <= -15 And VisitorControl = 0 Then
                    awaybox(1).CheckState = System.Windows.Forms.CheckState.Checked
                ElseIf (Game.ScoreAway - Game.ScoreHome) > -15 And VisitorControl = 0 Then
                    awaybox(1).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
                If (Game.ScoreHome - Game.ScoreAway) <= -15 And HomeControl = 0 Then
                    awaybox(0).CheckState = System.Windows.Forms.CheckState.Checked
                ElseIf (Game.ScoreHome - Game.ScoreAway) > -15 And HomeControl = 0 Then
                    awaybox(0).CheckState = System.Windows.Forms.CheckState.Unchecked
                End If
            End If
        End If
        ' homebox_ft is set for a side trailing by 4 or more with over 40 seconds left in the
        ' final minute. This rule has no half check, so it also applies at the end of the first
        ' half. Example: home 60, away 55 gives a difference of -5 and checks homebox_ft(1).
        If HomeControl = 0 Then
            homebox_ft(0).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If VisitorControl = 0 Then
            homebox_ft(1).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If Game.Minutes = 0 And Game.Seconds > 40 Then
            If (Game.ScoreAway - Game.ScoreHome) < -3 And VisitorControl = 0 Then
                homebox_ft(1).CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf VisitorControl = 0 Then
                homebox_ft(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            If (Game.ScoreHome - Game.ScoreAway) < -3 And HomeControl = 0 Then
                homebox_ft(0).CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf HomeControl = 0 Then
                homebox_ft(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End If
        ' Unlike the boxes above, awaybox_ft is set for the leading side. In the last 36 seconds
        ' of any half, any lead counts. Later in the last two minutes of the second half or
        ' overtime, the lead must exceed 9. Example: away 72, home 70 at 0:30 checks
        ' awaybox_ft(1).
        If HomeControl = 0 Then
            awaybox_ft(0).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If VisitorControl = 0 Then
            awaybox_ft(1).CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        If Game.Minutes = 0 And Game.Seconds <= 36 Then
            If (Game.ScoreAway - Game.ScoreHome) > 0 And VisitorControl = 0 Then
                awaybox_ft(1).CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf VisitorControl = 0 Then
                awaybox_ft(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            If (Game.ScoreHome - Game.ScoreAway) > 0 And HomeControl = 0 Then
                awaybox_ft(0).CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf HomeControl = 0 Then
                awaybox_ft(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        ElseIf Game.Minutes <= 1 And Game.Half >= 2 Then
            If (Game.ScoreAway - Game.ScoreHome) > 9 And VisitorControl = 0 Then
                awaybox_ft(1).CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf VisitorControl = 0 Then
                awaybox_ft(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
            If (Game.ScoreHome - Game.ScoreAway) > 9 And HomeControl = 0 Then
                awaybox_ft(0).CheckState = System.Windows.Forms.CheckState.Checked
            ElseIf HomeControl = 0 Then
                awaybox_ft(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            End If
        End If

        '-- Schedule double teams on the visiting scorers, or remove them
        If HomeControl = 0 Then
            ' For each visiting player on the court with a scoring rating of 50 or more, a roll
            ' from 1 to 100 picks a double team. The chance is 20 in 100 when the home player in
            ' the same slot has under 4 fouls and 10 in 100 at exactly 4. The home player checked
            ' is the one in the same slot, not the assigned defender. With 5 or more fouls, or a
            ' rating under 50, the flag is cleared.
            For ItemQty0 = 1 To 5
                If CourtPlayers(1, ItemQty0).Rating_Scoring >= 50 Then
                    Doubled = Int(100 * Rnd()) + 1
                    If (Doubled <= 20) And CourtStats(0, ItemQty0).Fouls < 4 Then
                        CourtPlayers(1, ItemQty0).Doubled = 1
                    ElseIf (Doubled <= 10) And CourtStats(0, ItemQty0).Fouls = 4 Then
                        CourtPlayers(1, ItemQty0).Doubled = 1
                    Else
                        CourtPlayers(1, ItemQty0).Doubled = 0
                    End If
                Else
                    CourtPlayers(1, ItemQty0).Doubled = 0
                End If
            Next ItemQty0
        End If

        '-- Schedule double teams on the home scorers, or remove them
        If VisitorControl = 0 Then
            ' Same schedule for the home scorers, using the visiting player in the same slot for
            ' the foul count.
            For ItemQty0 = 1 To 5
                If CourtPlayers(0, ItemQty0).Rating_Scoring >= 50 Then

                    Doubled = Int(100 * Rnd()) + 1
                    If (Doubled <= 20) And CourtStats(1, ItemQty0).Fouls < 4 Then
                        CourtPlayers(0, ItemQty0).Doubled = 1
                    ElseIf (Doubled <= 10) And CourtStats(1, ItemQty0).Fouls = 4 Then
                        CourtPlayers(0, ItemQty0).Doubled = 1
                    Else
                        CourtPlayers(0, ItemQty0).Doubled = 0
                    End If
                Else
                    CourtPlayers(0, ItemQty0).Doubled = 0
                End If
            Next ItemQty0
        End If

        '-- Look for defensive mismatches against the visiting scorers
        If HomeControl = 0 Then
            ' For each visiting scorer rated 50 or more whose assigned home defender (a slot
            ' number 1–5) rates under 85 on defense, the code looks for a home player with defense
            ' of 85 or more and scoring under 70. If that player guards a visiting player who
            ' scores under 70, the two visitors' DefendedBy values are swapped.
            For ItemQty0 = 1 To 5
                If CourtPlayers(1, ItemQty0).Rating_Scoring >= 50 Then   'offensive player

                    'Is the scorer guarded by a weaker defender?
                    If (CourtPlayers(0, CourtPlayers(1, ItemQty0).DefendedBy).Rating_Defender < 85) Then

                        'Look for a strong defender on the court who guards a lesser scorer
                        WalkOn = False
                        For iDefender = 1 To 5
                            If CourtPlayers(0, iDefender).Rating_Defender >= 85 And CourtPlayers(0, iDefender).Rating_Scoring < 70 Then
                                For iAttacker = 1 To 5 'LOOK FOR A NON GREAT SCORER TO BE REPLACED
                                    If CourtPlayers(1, iAttacker).DefendedBy = iDefender Then
                                        ' Size rule: the current defender may be at most 2 shorter
                                        ' than the strong defender and at most 20 heavier.
                                        ' Example: heights 78 against 80 give -2 and pass, while
                                        ' 78 against 81 gives -3 and fails.
                                        If CourtPlayers(1, iAttacker).Rating_Scoring < 70 And CourtPlayers(0, CourtPlayers(1, ItemQty0).DefendedBy).Height - CourtPlayers(0, CourtPlayers(1, iAttacker).DefendedBy).Height >= -2 And CourtPlayers(0, CourtPlayers(1, ItemQty0).DefendedBy).Weight - CourtPlayers(0, CourtPlayers(1, iAttacker).DefendedBy).Weight <= 20 Then    'replace them
                                            '-- Make the swap of offensive players!!!!!!!!
                                            ItemQty1 = CourtPlayers(1, ItemQty0).DefendedBy
                                            CourtPlayers(1, ItemQty0).DefendedBy = CourtPlayers(1, iAttacker).DefendedBy
                                            CourtPlayers(1, iAttacker).DefendedBy = ItemQty1
                                            ' Setting the loop variable to its limit makes Next
                                            ' end the loop after this pass. Together with WalkOn
                                            ' below, this allows at most one swap per scorer, so
                                            ' no further matches are tested against the
                                            ' just-changed DefendedBy values.
                                            iAttacker = 5 'potential bug but trying to avoid a loop within a loop
                                            WalkOn = True
                                        End If
                                    End If
                                Next iAttacker
                            End If
                            If WalkOn = True Then
                                iDefender = 5 'potential bug but trying to avoid a loop within a loop
                            End If
                        Next iDefender
                    End If
                End If
            Next ItemQty0
        End If

        '-- Look for defensive mismatches against the home scorers
        If VisitorControl = 0 Then
            ' Mirror of the visiting-scorer mismatch search, with home scorers and visiting
            ' defenders.
            For ItemQty0 = 1 To 5
                If CourtPlayers(0, ItemQty0).Rating_Scoring >= 50 Then   'offensive player

                    'Is the scorer guarded by a weaker defender?
                    If (CourtPlayers(1, CourtPlayers(0, ItemQty0).DefendedBy).Rating_Defender < 85) Then

                        'Look for a strong defender on the court who guards a lesser scorer
                        WalkOn = False
                        For iDefender = 1 To 5
                            If CourtPlayers(1, iDefender).Rating_Defender >= 85 And CourtPlayers(1, iDefender).Rating_Scoring < 70 Then
                                For iAttacker = 1 To 5 'LOOK FOR A NON GREAT SCORER TO BE REPLACED
                                    If CourtPlayers(0, iAttacker).DefendedBy = iDefender Then
                                        If CourtPlayers(0, iAttacker).Rating_Scoring < 70 And CourtPlayers(1, CourtPlayers(0, ItemQty0).DefendedBy).Height - CourtPlayers(1, CourtPlayers(0, iAttacker).DefendedBy).Height >= -2 And CourtPlayers(1, CourtPlayers(0, ItemQty0).DefendedBy).Weight - CourtPlayers(1, CourtPlayers(0, iAttacker).DefendedBy).Weight <= 20 Then    'replace them
                                            '-- Make the swap of offensive players!!!!!!!!
                                            ItemQty1 = CourtPlayers(0, ItemQty0).DefendedBy
                                            CourtPlayers(0, ItemQty0).DefendedBy = CourtPlayers(0, iAttacker).DefendedBy
                                            CourtPlayers(0, iAttacker).DefendedBy = ItemQty1
                                            iAttacker = 5 'potential bug but trying to avoid a loop within a loop
                                            WalkOn = True
                                        End If
                                    End If
                                Next iAttacker
                            End If
                            If WalkOn = True Then
                                iDefender = 5 'potential bug but trying to avoid a loop within a loop
                            End If
                        Next iDefender
                    End If
                End If
            Next ItemQty0
        End If

        '-- Move defenders in foul trouble away from the visiting scorers
        If HomeControl = 0 Then
            ' Foul-trouble swaps for visiting scorers apply only when the current home defender's
            ' PlayerList entry has Credits of 1600 or more. The defender must also have 2 or more
            ' fouls in half 1, or exactly 4 in half 2 with at least 5 minutes left. A home
            ' defender rated 65 or more then takes this scorer if the player he currently guards
            ' scores less than the scorer and the same size rule holds.
            For ItemQty0 = 1 To 5
                'offensive player
                If CourtPlayers(1, ItemQty0).Rating_Scoring >= 50 Then
                    If modGlobal.PlayerList.Item(CourtPlayers(0, CourtPlayers(1, ItemQty0).DefendedBy).PlayerID).Credits >= 1600 Then    '**HARDCODED SET!!**
                        'The defender of this scorer has fouls
                        If (CourtStats(0, CourtPlayers(1, ItemQty0).DefendedBy).Fouls >= 2 And Game.Half = 1) Or (CourtStats(0, CourtPlayers(1, ItemQty0).DefendedBy).Fouls = 4 And Game.Half = 2 And Game.Minutes >= 5) Then
                            WalkOn = False
                            For iDefender = 1 To 5
                                'look for a good defender on the court
                                If CourtPlayers(0, iDefender).Rating_Defender >= 65 Then
                                    For iAttacker = 1 To 5
                                        ' Because the candidate must score strictly less than the
                                        ' scorer, the scorer can never be swapped with itself. Two
                                        ' scorers with equal ratings are also never swapped.
                                        If CourtPlayers(1, iAttacker).DefendedBy = iDefender Then
                                            'swap only for a lesser scorer of a similar size
                                            If CourtPlayers(1, iAttacker).Rating_Scoring < CourtPlayers(1, ItemQty0).Rating_Scoring And CourtPlayers(0, CourtPlayers(1, ItemQty0).DefendedBy).Height - CourtPlayers(0, CourtPlayers(1, iAttacker).DefendedBy).Height >= -2 And CourtPlayers(0, CourtPlayers(1, ItemQty0).DefendedBy).Weight - CourtPlayers(0, CourtPlayers(1, iAttacker).DefendedBy).Weight <= 20 Then    '-- Replace them check 2
                                                '-- Make the swap of offensive players!!!!!!!!
                                                ItemQty1 = CourtPlayers(1, ItemQty0).DefendedBy
                                                CourtPlayers(1, ItemQty0).DefendedBy = CourtPlayers(1, iAttacker).DefendedBy
                                                CourtPlayers(1, iAttacker).DefendedBy = ItemQty1
                                                iAttacker = 5 ' potential bug but trying to avoid a loop within a loop
                                                WalkOn = True
                                            End If
                                        End If
                                    Next iAttacker
                                End If
                                If WalkOn = True Then
                                    iDefender = 5 'potential bug but trying to avoid a loop within a loop
                                End If
                            Next iDefender
                        End If
                    End If
                End If
            Next ItemQty0
        End If

        '-- Move defenders in foul trouble away from the home scorers
        If VisitorControl = 0 Then
            ' Mirror of the foul-trouble swap for home scorers, using the visiting defender's
            ' Credits and fouls.
            For ItemQty0 = 1 To 5
                'offensive player
                If CourtPlayers(0, ItemQty0).Rating_Scoring >= 50 Then
                    If modGlobal.PlayerList.Item(CourtPlayers(1, CourtPlayers(0, ItemQty0).DefendedBy).PlayerID).Credits >= 1600 Then
                        'The defender of this scorer has fouls
                        If (CourtStats(1, CourtPlayers(0, ItemQty0).DefendedBy).Fouls >= 2 And Game.Half = 1) Or (CourtStats(1, CourtPlayers(0, ItemQty0).DefendedBy).Fouls = 4 And Game.Half = 2 And Game.Minutes >= 5) Then
                            WalkOn = False
                            For iDefender = 1 To 5
                                'look for a good defender on the court
                                If CourtPlayers(1, iDefender).Rating_Defender >= 65 Then
                                    For iAttacker = 1 To 5
                                        If CourtPlayers(0, iAttacker).DefendedBy = iDefender Then
                                            'swap only for a lesser scorer of a similar size
                                            If CourtPlayers(0, iAttacker).Rating_Scoring < CourtPlayers(0, ItemQty0).Rating_Scoring And CourtPlayers(1, CourtPlayers(0, ItemQty0).DefendedBy).Height - CourtPlayers(1, CourtPlayers(0, iAttacker).DefendedBy).Height >= -2 And CourtPlayers(1, CourtPlayers(0, ItemQty0).DefendedBy).Weight - CourtPlayers(1, CourtPlayers(0, iAttacker).DefendedBy).Weight <= 20 Then    '-- Replace them check 2
                                                '-- Make the swap of offensive players!!!!!!!!
                                                ItemQty1 = CourtPlayers(0, ItemQty0).DefendedBy
                                                CourtPlayers(0, ItemQty0).DefendedBy = CourtPlayers(0, iAttacker).DefendedBy
                                                CourtPlayers(0, iAttacker).DefendedBy = ItemQty1
                                                iAttacker = 5 'potential bug but trying to avoid a loop within a loop
                                                WalkOn = True
                                            End If
                                        End If
                                    Next iAttacker
                                End If
                                If WalkOn = True Then
                                    iDefender = 5 'potential bug but trying to avoid a loop within a loop
                                End If
                            Next iDefender
                        End If
                    End If
                End If
            Next ItemQty0
        End If
    End Sub

End Class
