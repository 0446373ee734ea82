' Runs one step of a simulated basketball game cast. RunPossession refreshes the scoreboard and
' lets CoachDecisions adjust tactics for each side whose control value is 0. It then handles
' period and game endings from the clock, records a score snapshot, and hands off by the play flag
' to UpdateHalfScore, EndGame or RestartClockAllEvents. CoachDecisions works only through shared
' state: it may call WorkRef or YellRef, sets TimeOutFlag, TimeOutTeam and TimeOutLength, ticks
' strategy check boxes, and rewrites Doubled and DefendedBy on the court players. WorkRef changes
' referee tolerance and favor and shows a popup with the team logo. Index 0 is the home team and 1
' the visitor throughout.
Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Written only in RunPossession at the end of the first half, and only when the automatic
    ''' half-end pause option is checked; otherwise it keeps whatever value it had.
    ''' </summary>
    Private ResumeAfterHalftime As Boolean

    ''' <summary>
    ''' CoachDecisions allows a momentum timeout for a side only when that side's value here is at
    ''' least 240.
    ''' </summary>
    Private HomeCoachTimeoutLength, VisitorCoachTimeoutLength As Short


    ''' <summary>
    ''' These four check-box arrays are indexed 0 for home and 1 for visitor. On each call
    ''' CoachDecisions unchecks the box of every side whose control value is 0 and rechecks it only
    ''' while its rule holds, so such a box drops as soon as the situation passes. Boxes of a side
    ''' with a nonzero control value are never touched here.
    ''' </summary>
    Private IntFoulBoxes() As System.Windows.Forms.CheckBox
    Private ShootThreesBoxes() As System.Windows.Forms.CheckBox
    Private FullCourtPressBoxes() As System.Windows.Forms.CheckBox
    Private ProtectLeadBoxes() As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Called once per possession step. The order matters: the scoreboard and coach decisions run
    ''' before the clock is examined, so the end-of-period branch reads the clock exactly as the
    ''' previous play left it.
    ''' </summary>
    Public Sub RunPossession()

        ' Index into the per-segment score arrays: 1 to 5 for the first half and 6 to 10 for the
        ' second, one slot per four-minute band; 0 means no snapshot, which is the case in any
        ' period after the second.
        Dim intDummy594 As Short

        ' Keeps GameSpeed in step with the form timer's current interval, so a speed change made
        ' on the form is picked up on every possession.
        GameSpeed = frmGameCast.Timer1.Interval

        ' Clears the shot and referee pictures left from the previous play before anything new is
        ' shown.
        frmGameCast.picMadeShot.Visible = False
        frmGameCast.picMissedShot.Visible = False
        frmGameCast.imgRef.Visible = False

        UpdateScoreboard()
        CoachDecisions()

        ' Only three clock readings do anything here: 20 minutes, which starts a half; 5:00 in a
        ' period after the second; and under one minute, where the period-end check lives.
        Select Case GameClock.Minutes
            ' At 20 minutes the play-by-play box is blanked for the new half, but only the first
            ' half begins with a jump ball.
            Case 20
                frmGameCast.txtPBP.Text = " "
                If GameClock.Half = 1 Then
                    CurrentPlay.PlayFlag = "JumpBall"
                End If

            ' Periods after the second start at 5:00, so reaching exactly 5 minutes and 0 seconds
            ' in one of them begins it with a jump ball.
            Case 5
                If GameClock.Seconds = 0 And GameClock.Half > 2 Then
                    CurrentPlay.PlayFlag = "JumpBall"
                End If

            Case Is < 1
                ' Clamps a clock that ran below zero, so the messages below start from 0:00.
                If GameClock.Minutes <= 0 Then
                    GameClock.Minutes = 0
                End If

                ' Zero or negative seconds with zero minutes means the period has expired. A
                ' negative seconds value is set to 0 before the horn sounds.
                If GameClock.Seconds <= 0 Then
                    GameClock.Seconds = 0
                    ProcessSound("horn")

                    ' The game ends only after the second half or a later period, and only when
                    ' the scores differ. A tie, such as 70–70 at the end of half 2, leaves
                    ' IsEndOfGame False and takes the end-of-regulation branch instead.
                    If GameClock.Half >= 2 And GameClock.ScoreAway <> GameClock.ScoreHome Then
                        GameClock.IsEndOfGame = True
                    End If

                    If GameClock.IsEndOfGame = False Then 'This is not the end of the game

                        If GameClock.Half = 1 Then

                            ' With the half-end pause option on, the pause box is forced on and
                            ' the halftime report is announced. With the option off, only the
                            ' end-of-half line is written.
                            If frmGameCast.chkHalf.CheckState = CheckState.Checked Then 'Auto endhalf pause is ON
                                If frmGameCast.chkPause.CheckState = CheckState.Checked Then
                                    ' ResumeAfterHalftime records whether the pause was off before it is forced on
                                    ' here. True means this code turned the pause on.
                                    ResumeAfterHalftime = False
                                Else
                                    ResumeAfterHalftime = True
                                End If
                                ' Forcing the pause on and enabling HalfTimer happen together, so
                                ' the report timer always runs with the game paused.
                                frmGameCast.chkPause.CheckState = CheckState.Checked
                                frmGameCast.txtPBP.Text &= vbCrLf & "That's the end of the half." & vbCrLf & vbCrLf & "<< The halftime report is coming up >>"
                                frmTopBar.labPBP.Text = "Halftime Report Coming Up!"
                                frmGameCast.HalfTimer.Enabled = True
                            Else
                                frmGameCast.txtPBP.Text &= vbCrLf & "That's the end of the half."
                            End If

                        Else
                            ' Reaching this branch in half 2 means the score was tied, as the
                            ' end-of-game test above shows. Later halves are overtime periods.
                            If GameClock.Half = 2 Then
                                frmGameCast.txtPBP.Text &= vbCrLf & "That's the end of regulation."
                            Else
                                frmGameCast.txtPBP.Text &= vbCrLf & "That's the end of the overtime period."
                            End If
                        End If
                        ' Moving the caret to the end and scrolling keeps the newest line visible
                        ' in the play-by-play box.
                        frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                        frmGameCast.txtPBP.ScrollToCaret()
                        ' NewH is consumed after the snapshot below: UpdateHalfScore runs and the
                        ' flag becomes ContinuePossession.
                        CurrentPlay.PlayFlag = "NewH"
                    Else
                        ' The final line names teams(0) with ScoreHome first, then teams(1) with
                        ' ScoreAway.
                        frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & "That's the end of the game." & vbCrLf & "The final score is " & teams(0).SchoolName & " " & GameClock.ScoreHome & " and " & teams(1).SchoolName & " " & GameClock.ScoreAway & vbCrLf & vbCrLf & "<< Press the play button to continue to post-game wrap-up >>"
                        frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                        frmGameCast.txtPBP.ScrollToCaret()
                        frmTopBar.labPBP.Text = "End Of Game - Press Play Button"
                        ' EndGame itself is called at the bottom of this method, after the score
                        ' snapshot has been stored.
                        CurrentPlay.PlayFlag = "EndGame"
                    End If
                End If
        End Select

        ' Maps the clock to a four-minute band. In half 1, 16 or more minutes gives 1, 12–15 gives
        ' 2, 8–11 gives 3, 4–7 gives 4 and 0–3 gives 5; half 2 adds 5 to each. Example: half 2 at
        ' 13:20 gives 7.
        intDummy594 = 0
        If GameClock.Half = 1 Then
            If GameClock.Minutes >= 16 Then
                intDummy594 = 1
            ElseIf GameClock.Minutes >= 12 Then
                intDummy594 = 2
            ElseIf GameClock.Minutes >= 8 Then
                intDummy594 = 3
            ElseIf GameClock.Minutes >= 4 Then
                intDummy594 = 4
            Else
                intDummy594 = 5
            End If

        ElseIf GameClock.Half = 2 Then
            If GameClock.Minutes >= 16 Then
                intDummy594 = 6
            ElseIf GameClock.Minutes >= 12 Then
                intDummy594 = 7
            ElseIf GameClock.Minutes >= 8 Then
                intDummy594 = 8
            ElseIf GameClock.Minutes >= 4 Then
                intDummy594 = 9
            Else
                intDummy594 = 10
            End If
        End If

        ' The slot is overwritten on every possession in its band, so it ends up holding the score
        ' from the last possession processed in that band. Overtime leaves both arrays unchanged.
        If intDummy594 > 0 Then
            GameClock.HomeScore(intDummy594) = GameClock.ScoreHome
            GameClock.VisitorScore(intDummy594) = GameClock.ScoreAway
        End If

        ' Dispatch on the play flag. NewH finishes the period and becomes ContinuePossession, and
        ' EndGame hands off to EndGame. Any other flag, including the JumpBall set above, restarts
        ' the clock through RestartClockAllEvents.
        If CurrentPlay.PlayFlag = "NewH" Then
            UpdateHalfScore()
            CurrentPlay.PlayFlag = "ContinuePossession"

        ElseIf CurrentPlay.PlayFlag = "EndGame" Then
            EndGame()

        Else
            RestartClockAllEvents()
        End If

    End Sub
    ''' <summary>
    ''' Applies automatic coaching for each side whose control value (HomeControl or VisitorControl)
    ''' is 0. The steps run in a fixed order: random referee complaints, timeouts, intentional
    ''' fouls, the three-point push, full-court press, lead protection, double teams and defensive
    ''' matchups. Nothing is returned; every effect lands on shared state such as the referee, the
    ''' timeout fields, the check boxes and courtPlayers.
    ''' </summary>
    Private Sub CoachDecisions()

        ' Flag records that a matchup swap happened, so the search for a replacement defender
        ' stops for the current scorer.
        Dim Flag As Boolean
        Dim intDummy, intDummy451, Q, intDummy524, intDummy529, intDummy533, intDummy540 As Integer

        'Referee Related Stuff
        intDummy = CInt(Int((500 * Rnd()) + 1))
        ' intDummy is 1 to 500. A roll of 1 (1 in 500) tries the YellRef path; a roll of 2 or 3 (2
        ' in 500) tries the WorkRef path. Each path then rolls again for each team against its
        ' Temper.
        If intDummy = 1 Then 'bias a technical foul
            For Q = 0 To 1
                intDummy451 = CInt(Int((50 * Rnd()) + 1))
                ' And binds tighter than Or, so this reads as (Temper 9 and a roll of 1 in 50) or
                ' (Temper 10 and a roll of 1 or 2 in 50). Any other Temper never reaches YellRef
                ' here.
                If TeamStrategy(Q).Temper = 9 And intDummy451 = 1 Or TeamStrategy(Q).Temper = 10 And intDummy451 <= 2 Then
                    ' A team is skipped when its control value is nonzero or its GameClock
                    ' technical value has reached 2.
                    If Q = 0 And GameClock.HomeTech < 2 And HomeControl = 0 Then
                        YellRef(0)
                    ElseIf Q = 1 And GameClock.VisitorTech < 2 And VisitorControl = 0 Then
                        YellRef(1)
                    End If
                End If
            Next

        ElseIf intDummy <= 3 Then
            For Q = 0 To 1
                intDummy451 = CInt(Int((15 * Rnd()) + 1))
                ' The chance grows with Temper. A Temper of 6 works the referee on rolls 1 to 6 of
                ' 15, which is 40%; a Temper of 15 or more always does.
                If intDummy451 <= TeamStrategy(Q).Temper Then
                    If Q = 0 And GameClock.HomeTech < 2 And HomeControl = 0 Then
                        WorkRef(0)
                    ElseIf Q = 1 And GameClock.VisitorTech < 2 And VisitorControl = 0 Then
                        WorkRef(1)
                    End If
                End If
            Next
        End If

        'Automatic Timeouts
        If GameClock.Half >= 2 Then
            ' Automatic timeouts are considered only in the final minute of the second half or a
            ' later period.
            If GameClock.Minutes = 0 Then
                'for the home team
                If HomeControl = 0 And GameClock.Possession = 0 And GameClock.FoulOnPlay = False Then
                    ' The home side, holding the ball, must trail by 1 to 9 points. It also needs
                    ' a timeout left, BallPosition 0, no play yet called and OffenseSet of 10 or
                    ' less. A full 60 is used while one remains; otherwise it takes a 30.
                    If GameClock.ScoreAway - GameClock.ScoreHome > 0 And GameClock.ScoreAway - GameClock.ScoreHome <= 9 Then
                        If (GameClock.Home30sTimeOuts > 0 Or GameClock.HomeFullTimeOuts > 0) And GameClock.BallPosition = 0 And teams(GameClock.Possession).PlayCalled = 0 And CurrentPlay.OffenseSet <= 10 Then
                            TimeOutFlag = True
                            TimeOutTeam = 0
                            If GameClock.HomeFullTimeOuts > 0 Then
                                TimeOutLength = 60
                            Else
                                TimeOutLength = 30
                            End If
                        End If
                    End If
                End If
                ' Mirror of the home check. Each test requires Possession to be a different value,
                ' 0 or 1, so at most one of them can set the timeout on a given call.
                If VisitorControl = 0 And GameClock.Possession = 1 And GameClock.FoulOnPlay = False Then
                    If GameClock.ScoreHome - GameClock.ScoreAway > 0 And GameClock.ScoreHome - GameClock.ScoreAway <= 9 Then
                        'for the away team
                        If (GameClock.Away30sTimeOuts > 0 Or GameClock.AwayFullTimeOuts > 0) And GameClock.BallPosition = 0 And teams(GameClock.Possession).PlayCalled = 0 And CurrentPlay.OffenseSet <= 10 Then
                            TimeOutFlag = True
                            TimeOutTeam = 1
                            If GameClock.AwayFullTimeOuts > 0 Then
                                TimeOutLength = 60
                            Else
                                TimeOutLength = 30
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' CoachDecisions only ever sets TimeOutFlag and never clears it. A flag that is already set skips the
        ' momentum timeout.
        If TimeOutFlag = False Then
            ' Momentum timeout for the home side while it has the ball; negative Momentum counts
            ' against home. At -6 or below a 30 is used if any remain. With no 30s left, a 60 is
            ' used only when more than one full timeout remains and Momentum is -8 or below.
            ' Example: Momentum -7 with no 30s and three full timeouts calls nothing.
            If HomeControl = 0 And GameClock.Possession = 0 And GameClock.FoulOnPlay = False And HomeCoachTimeoutLength >= 240 Then
                If GameClock.Momentum <= -6 Then
                    If GameClock.Home30sTimeOuts > 0 Then
                        TimeOutFlag = True
                        TimeOutTeam = 0
                        TimeOutLength = 30
                    ElseIf GameClock.HomeFullTimeOuts > 1 And GameClock.Momentum <= -8 Then
                        TimeOutFlag = True
                        TimeOutTeam = 0
                        TimeOutLength = 60
                    End If
                End If
            End If
            ' Visitor mirror with the sign reversed. Momentum of 6 or more triggers a 30; 8 or
            ' more, with more than one full timeout left, triggers a 60.
            If VisitorControl = 0 And GameClock.Possession = 1 And GameClock.FoulOnPlay = False And VisitorCoachTimeoutLength >= 240 Then
                If GameClock.Momentum >= 6 Then
                    If GameClock.Away30sTimeOuts > 0 Then
                        TimeOutFlag = True
                        TimeOutTeam = 1
                        TimeOutLength = 30
                    ElseIf GameClock.AwayFullTimeOuts > 1 And GameClock.Momentum >= 8 Then
                        TimeOutFlag = True
                        TimeOutTeam = 1
                        TimeOutLength = 60
                    End If
                End If
            End If
        End If

        ' Intentional-foul boxes are cleared first. The rules below recheck them only in the last
        ' 1:30 of the second half or a later period, so earlier in the game they stay unchecked.
        If HomeControl = 0 Then IntFoulBoxes(0).CheckState = CheckState.Unchecked
        If VisitorControl = 0 Then IntFoulBoxes(1).CheckState = CheckState.Unchecked

        'Intentional Fouls
        If GameClock.Half >= 2 Then
            ' A side turns its box on at these trailing margins: down 1–6 from 0:00 to 0:30, down
            ' 4–9 from 0:31 to 0:59, and down 7–12 from 1:00 to 1:30. Example: down 5 at 0:40
            ' checks the box, and so does down 5 at 0:20, but down 11 at 0:20 does not.
            If GameClock.Minutes = 0 Then
                If GameClock.Seconds <= 30 Then
                    'one to six point lead
                    If HomeControl = 0 Then
                        If GameClock.ScoreAway - GameClock.ScoreHome > 0 And GameClock.ScoreAway - GameClock.ScoreHome <= 6 Then
                            IntFoulBoxes(0).CheckState = CheckState.Checked
                        Else
                            IntFoulBoxes(0).CheckState = CheckState.Unchecked
                        End If
                    End If

                    If VisitorControl = 0 Then
                        If GameClock.ScoreHome - GameClock.ScoreAway > 0 And GameClock.ScoreHome - GameClock.ScoreAway <= 6 Then
                            IntFoulBoxes(1).CheckState = CheckState.Checked
                        Else
                            IntFoulBoxes(1).CheckState = CheckState.Unchecked
                        End If
                    End If
                Else
                    'four to nine point lead
                    If HomeControl = 0 Then
                        If GameClock.ScoreAway - GameClock.ScoreHome > 3 And GameClock.ScoreAway - GameClock.ScoreHome < 10 Then
                            IntFoulBoxes(0).CheckState = CheckState.Checked
                        Else
                            IntFoulBoxes(0).CheckState = CheckState.Unchecked
                        End If
                    End If

                    If VisitorControl = 0 Then
                        If GameClock.ScoreHome - GameClock.ScoreAway > 3 And GameClock.ScoreHome - GameClock.ScoreAway < 10 Then
                            IntFoulBoxes(1).CheckState = CheckState.Checked
                        Else
                            IntFoulBoxes(1).CheckState = CheckState.Unchecked
                        End If
                    End If
                End If
            ElseIf GameClock.Minutes = 1 Then
                ' From 1:31 to 1:59 nothing rechecks the box, so it stays cleared.
                If GameClock.Seconds <= 30 Then
                    'seven to twelve point lead
                    If HomeControl = 0 Then
                        If GameClock.ScoreAway - GameClock.ScoreHome > 6 And GameClock.ScoreAway - GameClock.ScoreHome <= 12 Then
                            IntFoulBoxes(0).CheckState = CheckState.Checked
                        Else
                            IntFoulBoxes(0).CheckState = CheckState.Unchecked
                        End If
                    End If

                    If VisitorControl = 0 Then
                        If GameClock.ScoreHome - GameClock.ScoreAway > 6 And GameClock.ScoreHome - GameClock.ScoreAway <= 12 Then
                            IntFoulBoxes(1).CheckState = CheckState.Checked
                        Else
                            IntFoulBoxes(1).CheckState = CheckState.Unchecked
                        End If
                    End If
                End If
            End If
        End If


        ' Three-point boxes are cleared and then checked for a side trailing by at least a margin
        ' that widens with the time left.
        If HomeControl = 0 Then ShootThreesBoxes(0).CheckState = CheckState.Unchecked
        If VisitorControl = 0 Then ShootThreesBoxes(1).CheckState = CheckState.Unchecked

        'Engineer A Comeback
        If GameClock.Half >= 2 Then
            ' The thresholds are down 3 or more at 0:50 or less, down 8 or more from 1:00 to 1:35,
            ' and down 15 or more at any other time with 3 minutes or less left, that last rule
            ' only in half 2. Example: half 2, 0:55, down 10 gives no box because the 15-point
            ' rule applies. In an overtime period at 0:55 no rule applies at all.
            If GameClock.Minutes = 0 And GameClock.Seconds <= 50 Then
                '3 points down
                If (GameClock.ScoreAway - GameClock.ScoreHome) <= -3 And VisitorControl = 0 Then
                    ShootThreesBoxes(1).CheckState = CheckState.Checked
                ElseIf (GameClock.ScoreAway - GameClock.ScoreHome) > -3 And VisitorControl = 0 Then
                    ShootThreesBoxes(1).CheckState = CheckState.Unchecked
                End If

                If (GameClock.ScoreHome - GameClock.ScoreAway) <= -3 And HomeControl = 0 Then
                    ShootThreesBoxes(0).CheckState = CheckState.Checked
                ElseIf (GameClock.ScoreHome - GameClock.ScoreAway) > -3 And HomeControl = 0 Then
                    ShootThreesBoxes(0).CheckState = CheckState.Unchecked
                End If

            ElseIf GameClock.Minutes = 1 And GameClock.Seconds <= 35 Then
                '8 points down
                If (GameClock.ScoreAway - GameClock.ScoreHome) <= -8 And VisitorControl = 0 Then
                    ShootThreesBoxes(1).CheckState = CheckState.Checked
                ElseIf (GameClock.ScoreAway - GameClock.ScoreHome) > -8 And VisitorControl = 0 Then
                    ShootThreesBoxes(1).CheckState = CheckState.Unchecked
                End If

                If (GameClock.ScoreHome - GameClock.ScoreAway) <= -8 And HomeControl = 0 Then
                    ShootThreesBoxes(0).CheckState = CheckState.Checked
                ElseIf (GameClock.ScoreHome - GameClock.ScoreAway) > -8 And HomeControl = 0 Then
                    ShootThreesBoxes(0).CheckState = CheckState.Unchecked
                End If
            ElseIf GameClock.Half = 2 And GameClock.Minutes <= 3 Then
                '15 points down
                If (GameClock.ScoreAway - GameClock.ScoreHome) <= -15 And VisitorControl = 0 Then
                    ShootThreesBoxes(1).CheckState = CheckState.Checked
                ElseIf (GameClock.ScoreAway - GameClock.ScoreHome) > -15 And VisitorControl = 0 Then
                    ShootThreesBoxes(1).CheckState = CheckState.Unchecked
                End If

                If (GameClock.ScoreHome - GameClock.ScoreAway) <= -15 And HomeControl = 0 Then
                    ShootThreesBoxes(0).CheckState = CheckState.Checked
                ElseIf (GameClock.ScoreHome - GameClock.ScoreAway) > -15 And HomeControl = 0 Then
                    ShootThreesBoxes(0).CheckState = CheckState.Unchecked
                End If

            End If
        End If

        'Full Court Press
        If HomeControl = 0 Then FullCourtPressBoxes(0).CheckState = CheckState.Unchecked
        ' The press rule has no half test, so it also applies in the first half. At 0 minutes with
        ' 41–59 seconds left, a side trailing by 4 or more presses. At 0:40 or less the box stays
        ' cleared.
        If VisitorControl = 0 Then FullCourtPressBoxes(1).CheckState = CheckState.Unchecked
        If GameClock.Minutes = 0 And GameClock.Seconds > 40 Then
            If GameClock.ScoreAway - GameClock.ScoreHome < -3 And VisitorControl = 0 Then
                FullCourtPressBoxes(1).CheckState = CheckState.Checked
            ElseIf VisitorControl = 0 Then
                FullCourtPressBoxes(1).CheckState = CheckState.Unchecked
            End If

            If GameClock.ScoreHome - GameClock.ScoreAway < -3 And HomeControl = 0 Then
                FullCourtPressBoxes(0).CheckState = CheckState.Checked
            ElseIf HomeControl = 0 Then
                FullCourtPressBoxes(0).CheckState = CheckState.Unchecked
            End If
        End If

        'Zone To Protect 1 Point Lead
        If HomeControl = 0 Then ProtectLeadBoxes(0).CheckState = CheckState.Unchecked
        ' Lead protection: in the last 36 seconds of any period, any lead checks the box.
        ' Otherwise, from 0:37 to 1:59 of the second half or a later period, the lead must be 10
        ' or more. Example: half 2, 1:10, up 8 stays unchecked, while up 10 checks it.
        If VisitorControl = 0 Then ProtectLeadBoxes(1).CheckState = CheckState.Unchecked
        If GameClock.Minutes = 0 And GameClock.Seconds <= 36 Then
            'end of game, small lead
            If GameClock.ScoreAway - GameClock.ScoreHome > 0 And VisitorControl = 0 Then
                ProtectLeadBoxes(1).CheckState = CheckState.Checked
            ElseIf VisitorControl = 0 Then
                ProtectLeadBoxes(1).CheckState = CheckState.Unchecked
            End If

            If GameClock.ScoreHome - GameClock.ScoreAway > 0 And HomeControl = 0 Then
                ProtectLeadBoxes(0).CheckState = CheckState.Checked
            ElseIf HomeControl = 0 Then
                ProtectLeadBoxes(0).CheckState = CheckState.Unchecked
            End If
        ElseIf GameClock.Minutes <= 1 And GameClock.Half >= 2 Then
            'last two minutes, large lead
            If GameClock.ScoreAway - GameClock.ScoreHome > 9 And VisitorControl = 0 Then
                ProtectLeadBoxes(1).CheckState = CheckState.Checked
            ElseIf VisitorControl = 0 Then
                ProtectLeadBoxes(1).CheckState = CheckState.Unchecked
            End If

            If GameClock.ScoreHome - GameClock.ScoreAway > 9 And HomeControl = 0 Then
                ProtectLeadBoxes(0).CheckState = CheckState.Checked
            ElseIf HomeControl = 0 Then
                ProtectLeadBoxes(0).CheckState = CheckState.Unchecked
            End If
        End If

        'Double Team Star Scorer
        If (HomeControl = 0) Then
            ' For each visitor on court with scoring of 50 or more, the home side rolls 1–100. A
            ' double team comes 20% of the time when the home player in the same slot index has
            ' fewer than 4 fouls, 10% when that player has exactly 4, and never with 5 or more.
            ' Visitors scoring under 50 have Doubled cleared.
            For intDummy529 = 1 To 5
                If courtPlayers(1, intDummy529).Rating_Scoring >= 50 Then
                    intDummy533 = CInt(Int((100 * Rnd()) + 1))
                    If intDummy533 <= 20 And courtPlayerStats(0, intDummy529).Fouls < 4 Then
                        courtPlayers(1, intDummy529).Doubled = 1
                    ElseIf intDummy533 <= 10 And courtPlayerStats(0, intDummy529).Fouls = 4 Then
                        courtPlayers(1, intDummy529).Doubled = 1
                    Else
                        courtPlayers(1, intDummy529).Doubled = 0
                    End If
                Else
                    courtPlayers(1, intDummy529).Doubled = 0
                End If
            Next
        End If

        ' The same rule, with the visitor side doubling home scorers.
        If VisitorControl = 0 Then
            For intDummy524 = 1 To 5
                If courtPlayers(0, intDummy524).Rating_Scoring >= 50 Then
                    intDummy540 = CInt(Int((100 * Rnd()) + 1))
                    If intDummy540 <= 20 And courtPlayerStats(1, intDummy524).Fouls < 4 Then
                        courtPlayers(0, intDummy524).Doubled = 1
                    ElseIf intDummy540 <= 10 And courtPlayerStats(1, intDummy524).Fouls = 4 Then
                        courtPlayers(0, intDummy524).Doubled = 1
                    Else
                        courtPlayers(0, intDummy524).Doubled = 0
                    End If
                Else
                    courtPlayers(0, intDummy524).Doubled = 0
                End If
            Next
        End If

        ' intDummy16647 walks candidate defenders, intDummy16748 walks the opponents to find whom
        ' that candidate guards, and intDummy16849 holds a defender index during a swap.
        Dim intDummy16647 As Integer
        Dim intDummy16748 As Integer

        Dim intDummy16849 As Integer

        'Change player's defensive assignment
        If (HomeControl = 0) Then
            ' Home matchup pass. For each visitor scorer rated 50 or more whose current home
            ' defender rates below 85, it looks for a home player rated 85 or more on defense and
            ' under 70 on scoring. It then finds the visitor that player guards and swaps the two
            ' DefendedBy values. Later scorers in the loop see the assignments already changed by
            ' earlier swaps.
            For intDummy529 = 1 To 5                            ' The player
                If courtPlayers(1, intDummy529).Rating_Scoring >= 50 Then ' As a scorer
                    If (courtPlayers(0, courtPlayers(1, intDummy529).DefendedBy).Rating_Defender < 85) Then ' Having a Great Defender

                        Flag = False
                        For intDummy16647 = 1 To 5               ' Check rest of Avail TAM
                            If (courtPlayers(0, intDummy16647).Rating_Defender >= 85 And courtPlayers(0, intDummy16647).Rating_Scoring < 70) Then ' Has a Great Defender...
                                ' And is not a scorer.

                                For intDummy16748 = 1 To 5
                                    ' Loop for check in List
                                    If courtPlayers(1, intDummy16748).DefendedBy = intDummy16647 Then
                                        ' if existe on List then

                                        'Check if the scorer is Short and the great defender is tall.
                                        If (courtPlayers(1, intDummy16748).Rating_Scoring < 70 And _
                                            (courtPlayers(0, courtPlayers(1, intDummy529).DefendedBy).Height - courtPlayers(0, courtPlayers(1, intDummy16748).DefendedBy).Height >= -2) And _
                                           ((courtPlayers(0, courtPlayers(1, intDummy529).DefendedBy).Weight) - (courtPlayers(0, courtPlayers(1, intDummy16748).DefendedBy).Weight) <= 20)) Then
                                            'The quick forward will defend Great Defender

                                            intDummy16849 = courtPlayers(1, intDummy529).DefendedBy
                                            ' Swapping the two DefendedBy values through
                                            ' intDummy16849 leaves each defender with as many
                                            ' opponents as before. The swap needs the other
                                            ' visitor to score under 70, the current defender to
                                            ' be at most 2 shorter and at most 20 heavier than the
                                            ' great defender. Example: heights 78 and 76 and
                                            ' weights 210 and 200 give 2 and 10, which pass, so
                                            ' the two visitors trade defenders.
                                            courtPlayers(1, intDummy529).DefendedBy = courtPlayers(1, intDummy16748).DefendedBy
                                            courtPlayers(1, intDummy16748).DefendedBy = intDummy16849
                                            ' Setting the counter to 5 makes the next Next step it
                                            ' to 6 and end the loop, so each candidate yields at
                                            ' most one swap. The Flag test after this loop ends
                                            ' the candidate search the same way.
                                            intDummy16748 = 5
                                            Flag = True
                                        End If
                                    End If
                                Next
                            End If
                            If Flag = True Then intDummy16647 = 5
                        Next
                    End If
                End If
            Next
        End If

        ' Visitor matchup pass: the same rule with the teams reversed.
        If VisitorControl = 0 Then
            For intDummy529 = 1 To 5                            ' The player
                If courtPlayers(0, intDummy529).Rating_Scoring >= 50 Then ' As a scorer
                    If (courtPlayers(1, courtPlayers(0, intDummy529).DefendedBy).Rating_Defender < 85) Then ' Having a Great Defender

                        Flag = False
                        For intDummy16647 = 1 To 5               ' Check rest of Avail TAM
                            If (courtPlayers(1, intDummy16647).Rating_Defender >= 85 And courtPlayers(1, intDummy16647).Rating_Scoring < 70) Then ' Has a Great Defender...
                                ' And is not a scorer.

                                For intDummy16748 = 1 To 5
                                    ' Loop for check in List
                                    If courtPlayers(0, intDummy16748).DefendedBy = intDummy16647 Then
                                        ' if existe on List then

                                        'Check if the scorer is Short and the great defender is tall.
                                        If (courtPlayers(0, intDummy16748).Rating_Scoring < 70 And _
                                            (courtPlayers(1, courtPlayers(0, intDummy529).DefendedBy).Height - courtPlayers(1, courtPlayers(0, intDummy16748).DefendedBy).Height >= -2) And _
                                            ((courtPlayers(1, courtPlayers(0, intDummy529).DefendedBy).Weight) - (courtPlayers(1, courtPlayers(0, intDummy16748).DefendedBy).Weight) <= 20)) Then
                                            'The quick forward will defend Great Defender

                                            intDummy16849 = courtPlayers(0, intDummy529).DefendedBy
                                            courtPlayers(0, intDummy529).DefendedBy = courtPlayers(0, intDummy16748).DefendedBy
                                            courtPlayers(0, intDummy16748).DefendedBy = intDummy16849
                                            intDummy16748 = 5
                                            Flag = True
                                        End If
                                    End If
                                Next
                            End If
                            If Flag = True Then intDummy16647 = 5
                        Next
                    End If
                End If
            Next
        End If

        'Change player's defensive assignment - slow bigs in foul trouble
        If (HomeControl = 0) Then
            ' Foul-trouble pass for the home side. A visitor scorer rated 50 or more is considered
            ' only when his home defender has PlayerList Credits of 1600 or more. That defender
            ' must also be in foul trouble: 2 or more fouls in half 1, or exactly 4 fouls in half
            ' 2 with 5 or more minutes left, since And binds before Or.
            For intDummy529 = 1 To 5
                If courtPlayers(1, intDummy529).Rating_Scoring >= 50 Then
                    'Check if the home player is 1600 credits or more
                    If PlayerList.Item(courtPlayers(0, courtPlayers(1, intDummy529).DefendedBy).PlayerID).Credits >= 1600 Then
                        If courtPlayerStats(0, courtPlayers(1, intDummy529).DefendedBy).Fouls >= 2 And GameClock.Half = 1 _
                        Or courtPlayerStats(0, courtPlayers(1, intDummy529).DefendedBy).Fouls = 4 And GameClock.Half = 2 And GameClock.Minutes >= 5 Then

                            Flag = False
                            For intDummy16647 = 1 To 5               ' Check rest of Avail TAM
                                ' Any home player rated 65 or more on defense is a candidate,
                                ' including the fouled defender himself. For him the guarded
                                ' visitor found is the scorer, who fails the lower-scoring test,
                                ' so no swap follows.
                                If (courtPlayers(0, intDummy16647).Rating_Defender >= 65) Then ' Has a Good Defender

                                    For intDummy16748 = 1 To 5
                                        ' Loop for check in List
                                        If courtPlayers(1, intDummy16748).DefendedBy = intDummy16647 Then
                                            ' if existe on List then

                                            'Check if the scorer is Short and the good defender is tall.
                                            If courtPlayers(1, intDummy16748).Rating_Scoring < courtPlayers(1, intDummy529).Rating_Scoring And _
                                            (courtPlayers(0, courtPlayers(1, intDummy529).DefendedBy).Height - courtPlayers(0, courtPlayers(1, intDummy16748).DefendedBy).Height >= -2) And _
                                            ((courtPlayers(0, courtPlayers(1, intDummy529).DefendedBy).Weight) - (courtPlayers(0, courtPlayers(1, intDummy16748).DefendedBy).Weight) <= 20) Then
                                                'The quick forward will defend Great Defender
                                                intDummy16849 = courtPlayers(1, intDummy529).DefendedBy
                                                ' The swap moves the fouled defender onto a visitor
                                                ' who scores less than the scorer, under the same
                                                ' height limit (-2) and weight limit (20) as the
                                                ' matchup pass.
                                                courtPlayers(1, intDummy529).DefendedBy = courtPlayers(1, intDummy16748).DefendedBy
                                                courtPlayers(1, intDummy16748).DefendedBy = intDummy16849
                                                intDummy16748 = 5
                                                Flag = True
                                            End If
                                        End If
                                    Next
                                End If
                                If Flag = True Then intDummy16647 = 5
                            Next
                        End If
                    End If
                End If
            Next
        End If

        ' Visitor foul-trouble pass, the mirror of the home one.
        If VisitorControl = 0 Then
            For intDummy529 = 1 To 5
                If courtPlayers(0, intDummy529).Rating_Scoring >= 50 Then
                    'Check if the visitor player is 1600 credits or more
                    If PlayerList.Item(courtPlayers(1, courtPlayers(0, intDummy529).DefendedBy).PlayerID).Credits >= 1600 Then
                        If courtPlayerStats(1, courtPlayers(0, intDummy529).DefendedBy).Fouls >= 2 And GameClock.Half = 1 _
                        Or courtPlayerStats(1, courtPlayers(0, intDummy529).DefendedBy).Fouls = 4 And GameClock.Half = 2 And GameClock.Minutes >= 5 Then

                            Flag = False
                            For intDummy16647 = 1 To 5               ' Check rest of Avail TAM
                                If (courtPlayers(1, intDummy16647).Rating_Defender >= 65) Then ' Has a Good Defender

                                    For intDummy16748 = 1 To 5
                                        ' Loop for check in List
                                        If courtPlayers(0, intDummy16748).DefendedBy = intDummy16647 Then
                                            ' if existe on List then

                                            'Check if the scorer is Short and the good defender is tall.
                                            If courtPlayers(0, intDummy16748).Rating_Scoring < courtPlayers(0, intDummy529).Rating_Scoring And _
                                            (courtPlayers(1, courtPlayers(0, intDummy529).DefendedBy).Height - courtPlayers(1, courtPlayers(0, intDummy16748).DefendedBy).Height >= -2) And _
                                            ((courtPlayers(1, courtPlayers(0, intDummy529).DefendedBy).Weight) - (courtPlayers(1, courtPlayers(0, intDummy16748).DefendedBy).Weight) <= 20) Then
                                                'The quick forward will defend Great Defender
                                                intDummy16849 = courtPlayers(0, intDummy529).DefendedBy
                                                courtPlayers(0, intDummy529).DefendedBy = courtPlayers(0, intDummy16748).DefendedBy
                                                courtPlayers(0, intDummy16748).DefendedBy = intDummy16849
                                                intDummy16748 = 5
                                                Flag = True
                                            End If
                                        End If
                                    Next
                                End If
                                If Flag = True Then intDummy16647 = 5
                            Next
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Resolves one complaint to the referee by intTeam, where 0 is home and any other value is the
    ''' visitor. It counts the complaint, may lower the shared Tolerance, rolls against it to move
    ''' that team's favor down or up, and shows a popup with the team logo in all three outcomes.
    ''' GameType 7 skips all of it.
    ''' </summary>
    Public Sub WorkRef(ByVal intTeam As Integer)

        Dim intVal As Integer

        If GameType = 7 Then Exit Sub

        ' The old popup image is disposed before a new one is loaded. Image.FromFile keeps its
        ' file open until the image is disposed, so replacing it without Dispose would hold the
        ' file and its memory.
        Dim imgOld As Image = frmGameCast.imgPopupLogo.Image
        frmGameCast.imgPopupLogo.Image = Nothing
        If imgOld IsNot Nothing Then imgOld.Dispose()

        If intTeam = 0 Then
            ' Every 20th complaint by the home side lowers Tolerance by 5 and restarts that side's
            ' count. Tolerance is shared, so complaints from either side make the referee less
            ' tolerant of both.
            Referee.HomeTimesWorked = Referee.HomeTimesWorked + 1
            If Referee.HomeTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.HomeTimesWorked = 0
            End If
            ' Home rolls 1–100. With Tolerance 70, rolls of 71–100 warn and lower HomeFavor (30%),
            ' 1–9 raise it because they fall below Int(70/7) = 10 (9%), and 10–70 are ignored.
            ' Once Tolerance is under 7 the raise branch cannot happen, and at 0 or below every
            ' roll warns.
            intVal = CInt(Int((100 * Rnd()) + 1))
            If intVal > Referee.Tolerance Then
                Referee.HomeFavor = Referee.HomeFavor - 1 'ref is more likely to not tolerate coach's stuff
                frmGameCast.labPopUp1.Text = teams(0).SchoolName & " - The referee warns the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf intVal < Int(Referee.Tolerance / 7) Then
                Referee.HomeFavor = Referee.HomeFavor + 1 'ref is more likely to tolerate coach's stuff
                frmGameCast.labPopUp1.Text = teams(0).SchoolName & " - The referee considers the complaint."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            Else
                frmGameCast.labPopUp1.Text = teams(0).SchoolName & " - The referee ignores the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            End If
            ' HomeFavor at -8 or lower sets the home technical flag, as long as the referee's home
            ' technical count is 2 or less.
            If Referee.HomeFavor <= -8 And Referee.HomeTechs <= 2 Then GameClock.HomeTech = True

        Else
            Referee.VisitorTimesWorked = Referee.VisitorTimesWorked + 1
            If Referee.VisitorTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.VisitorTimesWorked = 0
            End If
            ' Visitor rolls 1–130, so the warn branch is more likely. With Tolerance 70, rolls of
            ' 71–130 warn (60 of 130, about 46%), while 1–9 still raise favor (about 7%).
            intVal = CInt(Int((130 * Rnd()) + 1))
            If intVal > Referee.Tolerance Then
                Referee.VisitorFavor = Referee.VisitorFavor - 1 'ref is more likely to not tolerate coach's stuff
                frmGameCast.labPopUp1.Text = teams(1).SchoolName & " - The referee warns the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf intVal < Int(Referee.Tolerance / 7) Then
                Referee.VisitorFavor = Referee.VisitorFavor + 1 'ref is more likely to tolerate coach's stuff
                frmGameCast.labPopUp1.Text = teams(1).SchoolName & " - The referee considers the complaint."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            Else
                frmGameCast.labPopUp1.Text = teams(1).SchoolName & " - The referee ignores the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            End If
            ' Same technical rule as for home: VisitorFavor at -8 or lower with a visitor
            ' technical count of 2 or less sets the visitor flag.
            If Referee.VisitorFavor <= -8 And Referee.VisitorTechs <= 2 Then GameClock.VisitorTech = True
        End If
    End Sub
End Class
