Imports System.IO
Imports EVBEMEX.modGlobal

Partial Public Class CSimEngine

    Private Sub hqn()
        Dim intCount As Short
        Dim SRec As Short

        If hqk.ShotClock < 0 Then
            hqk.ShotClock = 0
        End If

        ' Averages are rebuilt from player ratings on every possession, so the visitor scaling
        ' works on fresh sums and never compounds.
        If Tournament = True Then
            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(0, intCount).Rating_Defender)
            Next intCount

            ' Int truncates the average, so defender ratings summing to 352 give 70.
            hqg(0).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(1, intCount).Rating_Defender)
            Next intCount

            hqg(1).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(0, intCount).Rating_Scoring)
            Next intCount

            hqg(0).TeamOffense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(1, intCount).Rating_Scoring)
            Next intCount

            hqg(1).TeamOffense = CShort(Int(SRec / 5))


        Else
            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(0, intCount).Rating_Defender)
            Next intCount

            hqg(0).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(1, intCount).Rating_Defender)
            Next intCount

            hqg(1).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(0, intCount).Rating_Scoring)
            Next intCount

            hqg(0).TeamOffense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(hqe(1, intCount).Rating_Scoring)
            Next intCount

            hqg(1).TeamOffense = CShort(Int(SRec / 5))

            ' Outside tournaments the visitor is scaled against the home offense. Home 60 and
            ' visitor 80 give a ratio of 1.33, so visitor offense drops to 56 and a defense of 70
            ' drops to 59 (70 x 0.85 = 59.5, truncated). A ratio under 0.75 leaves the visitor
            ' unchanged, and anything in between takes 10 percent off both.
            If hqg(1).TeamOffense / hqg(0).TeamOffense >= 1.25 Then
                hqg(1).TeamOffense = CShort(Int(hqg(1).TeamOffense * 0.7))
                hqg(1).TeamDefense = CShort(Int(hqg(1).TeamDefense * 0.85))
            ElseIf hqg(1).TeamOffense / hqg(0).TeamOffense < 0.75 Then
                hqg(1).TeamOffense = CShort(Int(hqg(1).TeamOffense * 1))
                hqg(1).TeamDefense = CShort(Int(hqg(1).TeamDefense * 1))
            Else
                hqg(1).TeamOffense = CShort(Int(hqg(1).TeamOffense * 0.9))
                hqg(1).TeamDefense = CShort(Int(hqg(1).TeamDefense * 0.9))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Call this once the points are already on the scoreboard.
    ''' </summary>
    Private Sub hqo(ByVal Points As Short)

        ' Paint points count only 2-point scores with BallPosition 12 or more.
        If hqk.BallPosition >= 12 And Points = 2 Then
            hqg(hqk.Possession).PointsInPaint = hqg(hqk.Possession).PointsInPaint + Points
        End If

        If hqm.SecondChance = True Then
            hqg(hqk.Possession).SecondChancePoints = hqg(hqk.Possession).SecondChancePoints + Points
        End If

        If hqk.Possession = 0 Then
            If hqk.ScoreHome > hqk.ScoreAway Then
                If hqk.ScoreHome - hqk.ScoreAway > hqg(0).BiggestLead Then
                    hqg(0).BiggestLead = hqk.ScoreHome - hqk.ScoreAway
                End If
                ' The score already includes Points at this point. A lead change counts when this
                ' side now leads but did not before the basket. Going from 50-50 to 52-50 counts,
                ' because 52 - 2 <= 50.
                If hqk.ScoreHome - Points <= hqk.ScoreAway Then
                    hqk.LeadChanges = hqk.LeadChanges + 1
                End If
            End If
        Else
            If hqk.ScoreAway > hqk.ScoreHome Then
                If hqk.ScoreAway - hqk.ScoreHome > hqg(1).BiggestLead Then
                    hqg(1).BiggestLead = hqk.ScoreAway - hqk.ScoreHome
                End If
                If hqk.ScoreAway - Points <= hqk.ScoreHome Then
                    hqk.LeadChanges = hqk.LeadChanges + 1
                End If
            End If
        End If

        ' A tie is counted each time a basket leaves the scores level.
        If hqk.ScoreHome = hqk.ScoreAway Then
            hqk.Ties = hqk.Ties + 1
        End If

    End Sub

    ''' <summary>
    ''' -1 marks a media timeout that belongs to neither team. The flag is cleared after C1AA1, so
    ''' each media timeout is handled once.
    ''' </summary>
    Public Sub CheckForTimeOut()
        If hqk.MediaTimeOut = True Then
            TimeOutTeam = -1
            Call C1AA1()
            hqk.MediaTimeOut = False
        End If

    End Sub

    ''' <summary>
    ''' Ratings and coach decisions are refreshed before the clock checks, so hqp sees the current
    ''' state. Each possession calls the next, so the chain runs until IsEndOfGame is set.
    ''' </summary>
    Public Sub RunPossession()

        Dim intPeriod As Short

        Call hqn()
        Call BAAAA()
        Select Case hqk.Minutes
            Case 20
                If hqk.Half = 1 Then hqm.PlayFlag = "JumpBall"
            Case 5
                ' A 5:00 mark with Half above 2 is the start of an overtime period and opens with
                ' a jump ball.
                If hqk.Seconds = 0 And hqk.Half > 2 Then hqm.PlayFlag = "JumpBall"
            Case Is < 1
                If hqk.Minutes <= 0 Then hqk.Minutes = 0
                If hqk.Seconds <= 0 Then
                    hqk.Seconds = 0
                    ' The game ends only with a winner. A tie sends the flow to NewH for another
                    ' period.
                    If hqk.Half >= 2 And hqk.ScoreAway <> hqk.ScoreHome Then
                        hqk.IsEndOfGame = True
                    End If
                    If hqk.IsEndOfGame = False Then
                        hqm.PlayFlag = "NewH"
                    Else
                        hqm.PlayFlag = "EndGame"

                        GameLog.WriteLine("That's the end of the game." & vbCrLf & "The final score is " & CStr(hqg(0).SchoolName) & " " & CStr(hqk.ScoreHome) & " and " & CStr(hqg(1).SchoolName) & " " & CStr(hqk.ScoreAway))


                    End If

                End If
        End Select


        ' Periods are 4-minute buckets: 1 to 5 in the first half and 6 to 10 in the second.
        ' Overtime leaves this at 0 and records nothing. Each slot is overwritten every
        ' possession, so it keeps the score from the last possession in its window. For example, 9
        ' minutes left in the second half writes slot 8.
        intPeriod = 0
        If hqk.Half = 1 Then
            If hqk.Minutes >= 16 Then
                intPeriod = 1
            ElseIf hqk.Minutes >= 12 Then
                intPeriod = 2
            ElseIf hqk.Minutes >= 8 Then
                intPeriod = 3
            ElseIf hqk.Minutes >= 4 Then
                intPeriod = 4
            Else
                intPeriod = 5
            End If
        ElseIf hqk.Half = 2 Then
            If hqk.Minutes >= 16 Then
                intPeriod = 6
            ElseIf hqk.Minutes >= 12 Then
                intPeriod = 7
            ElseIf hqk.Minutes >= 8 Then
                intPeriod = 8
            ElseIf hqk.Minutes >= 4 Then
                intPeriod = 9
            Else
                intPeriod = 10
            End If
        End If

        If intPeriod > 0 Then
            hqk.HomeScore(intPeriod) = hqk.ScoreHome
            hqk.VisitorScore(intPeriod) = hqk.ScoreAway
        End If
        If hqm.PlayFlag = "NewH" Then
            Call CAAA1()
            hqm.PlayFlag = "ContinuePossession"
        ElseIf hqm.PlayFlag = "EndGame" Then
            Call hrm()
        Else
            Call hqp()
        End If

        If hqk.IsEndOfGame = False Then
            Call RunPossession()
        End If

    End Sub

    Private Sub BAAAA()
        Dim DX As Short
        Dim DXY As Short

        Dim Dice As Short
        Dim RecNum1 As Short
        Dim RecNum2 As Short
        Dim GChk As Boolean
        Dim ChkI As Short
        Dim intSwap As Short

        '****************************************************************************************************************************
        'Temper:

        Dice = CShort(Int(500 * Rnd()) + 1)

        ' Dice runs 1 to 500 per possession. On a 1, a Temper 9 bench yells at the referee 1 time
        ' in 50 and a Temper 10 bench 2 in 50; lower tempers never do.
        If Dice = 1 Then
            For DXY = 0 To 1
                DX = CShort(Int(50 * Rnd()) + 1)
                If (hqi(DXY).Temper = 9 And DX = 1) Or (hqi(DXY).Temper = 10 And DX <= 2) Then
                    If DXY = 0 And CShort(hqk.HomeTech) < 2 And HomeControl = 0 Then
                        YellRef(0)
                    ElseIf DXY = 1 And CShort(hqk.VisitorTech) < 2 And VisitorControl = 0 Then
                        YellRef(1)
                    End If

                End If
            Next DXY
        ElseIf Dice <= 3 Then
            ' Rolls of 2 or 3 let each bench work the referee with chance Temper in 15. Temper 6
            ' gives 40 percent, and 15 or more always does.
            For DXY = 0 To 1
                DX = CShort(Int(15 * Rnd()) + 1)
                If DX <= hqi(DXY).Temper Then
                    If DXY = 0 And CShort(hqk.HomeTech) < 2 And HomeControl = 0 Then
                        Call WorkRef(0)
                    ElseIf DXY = 1 And CShort(hqk.VisitorTech) < 2 And VisitorControl = 0 Then
                        Call WorkRef(1)
                    End If

                End If
            Next DXY
        End If

        '****************************************************************************************************************************
        If hqk.Half >= 2 Then
            ' The computer-run side with the ball, trailing by 1 to 9 at position 0 with no play
            ' called, takes a full timeout if it has one and otherwise a 30-second one. Only the
            ' side in possession can qualify, so the two blocks never both fire.
            If hqk.Minutes = 0 Then
                'HOME
                If HomeControl = 0 And hqk.Possession = 0 _
                And hqk.FoulOnPlay = False And hqk.ScoreAway - hqk.ScoreHome > 0 And hqk.ScoreAway - hqk.ScoreHome <= 9 _
                And (hqk.Home30sTimeOuts > 0 Or hqk.HomeFullTimeOuts > 0) And hqk.BallPosition = 0 _
                And hqg(hqk.Possession).PlayCalled = 0 And hqm.OffenseSet <= 10 Then 'DA NEW ONE
                    TimeOutFlag = True
                    TimeOutTeam = 0
                    If hqk.HomeFullTimeOuts > 0 Then
                        TimeOutLength = 60
                    Else
                        TimeOutLength = 30
                    End If
                End If

                'VISITOR
                If VisitorControl = 0 And hqk.Possession = 1 _
                And hqk.FoulOnPlay = False And hqk.ScoreHome - hqk.ScoreAway > 0 And hqk.ScoreHome - hqk.ScoreAway <= 9 _
                And (hqk.Away30sTimeOuts > 0 Or hqk.AwayFullTimeOuts > 0) And hqk.BallPosition = 0 _
                And hqg(hqk.Possession).PlayCalled = 0 And hqm.OffenseSet <= 10 Then 'DA NEW ONE
                    TimeOutFlag = True
                    TimeOutTeam = 1
                    If hqk.AwayFullTimeOuts > 0 Then
                        TimeOutLength = 60
                    Else
                        TimeOutLength = 30
                    End If

                End If
            End If
        End If
        '****************************************************************************************************************************
        'MOMENTUM TIME OUTS:
        If TimeOutFlag = False Then
            ' This is skipped if a timeout is already set. Momentum is signed: home reacts at -6
            ' or lower, the visitor at +6 or higher. A full timeout is spent only at 8 or beyond
            ' and only while more than one remains, so this block never uses the last one.
            If HomeControl = 0 And hqk.Possession = 0 _
            And hqk.FoulOnPlay = False And C6AA1 >= 240 And hqk.Momentum <= -6 Then

                If hqk.Home30sTimeOuts > 0 Then
                    TimeOutFlag = True
                    TimeOutTeam = 0
                    TimeOutLength = 30
                ElseIf hqk.HomeFullTimeOuts > 1 And hqk.Momentum <= -8 Then
                    TimeOutFlag = True
                    TimeOutTeam = 0
                    TimeOutLength = 60
                End If

            End If

            If VisitorControl = 0 And hqk.Possession = 1 _
            And hqk.FoulOnPlay = False And hqd >= 240 And hqk.Momentum >= 6 Then
                If hqk.Away30sTimeOuts > 0 Then
                    TimeOutFlag = True
                    TimeOutTeam = 1
                    TimeOutLength = 30
                ElseIf hqk.AwayFullTimeOuts > 1 And hqk.Momentum >= 8 Then
                    TimeOutFlag = True
                    TimeOutTeam = 1
                    TimeOutLength = 60
                End If
            End If
        End If
        '****************************************************************************************************************************
        'Intentional Fouls:
        hqg(0).IntFoul = 0
        hqg(1).IntFoul = 0
        ' Both IntFoul flags were just cleared for every side, including one the engine does not
        ' control. The deficit windows shift as time grows: a deficit of 1 to 6 in the last 30
        ' seconds, 4 to 9 from 0:31 to 0:59, and 7 to 12 from 1:00 to 1:30. With more than 1:30
        ' left no side fouls on purpose.
        If hqk.Half >= 2 Then
            If hqk.Minutes = 0 Then
                If hqk.Seconds <= 30 Then
                    If HomeControl = 0 Then
                        If hqk.ScoreAway - hqk.ScoreHome > 0 And hqk.ScoreAway - hqk.ScoreHome <= 6 Then
                            hqg(0).IntFoul = 1
                        Else
                            hqg(0).IntFoul = 0
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If hqk.ScoreHome - hqk.ScoreAway > 0 And hqk.ScoreHome - hqk.ScoreAway <= 6 Then
                            hqg(1).IntFoul = 1
                        Else
                            hqg(1).IntFoul = 0
                        End If
                    End If
                Else
                    If HomeControl = 0 Then
                        If hqk.ScoreAway - hqk.ScoreHome > 3 And hqk.ScoreAway - hqk.ScoreHome < 10 Then
                            hqg(0).IntFoul = 1
                        Else
                            hqg(0).IntFoul = 0
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If hqk.ScoreHome - hqk.ScoreAway > 3 And hqk.ScoreHome - hqk.ScoreAway < 10 Then
                            hqg(1).IntFoul = 1
                        Else
                            hqg(1).IntFoul = 0
                        End If
                    End If
                End If
            ElseIf hqk.Minutes = 1 Then
                If hqk.Seconds <= 30 Then
                    If HomeControl = 0 Then
                        If hqk.ScoreAway - hqk.ScoreHome > 6 And hqk.ScoreAway - hqk.ScoreHome <= 12 Then
                            hqg(0).IntFoul = 1
                        Else
                            hqg(0).IntFoul = 0
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If hqk.ScoreHome - hqk.ScoreAway > 6 And hqk.ScoreHome - hqk.ScoreAway <= 12 Then
                            hqg(1).IntFoul = 1
                        Else
                            hqg(1).IntFoul = 0
                        End If
                    End If
                End If
            End If
        End If
        '****************************************************************************************************************************
        'Shoot Three:
        hqg(0).ShootThrees = 0
        hqg(1).ShootThrees = 0
        ' The windows are checked in order. The last 50 seconds need a deficit of 3 or more, and
        ' 1:00 to 1:35 left needs 8 or more. Any other time with 3 minutes or fewer left in the
        ' second half needs 15 or more. The third branch requires Half = 2, so in overtime only
        ' the first two apply.
        If hqk.Half >= 2 Then
            If hqk.Minutes = 0 And hqk.Seconds <= 50 Then
                If hqk.ScoreAway - hqk.ScoreHome <= -3 And VisitorControl = 0 Then
                    hqg(1).ShootThrees = 1
                ElseIf hqk.ScoreAway - hqk.ScoreHome > -3 And VisitorControl = 0 Then
                    hqg(1).ShootThrees = 0
                End If
                If hqk.ScoreHome - hqk.ScoreAway <= -3 And HomeControl = 0 Then
                    hqg(0).ShootThrees = 1
                ElseIf hqk.ScoreHome - hqk.ScoreAway > -3 And HomeControl = 0 Then
                    hqg(0).ShootThrees = 0
                End If
            ElseIf hqk.Minutes = 1 And hqk.Seconds <= 35 Then
                If hqk.ScoreAway - hqk.ScoreHome <= -8 And VisitorControl = 0 Then
                    hqg(1).ShootThrees = 1
                ElseIf hqk.ScoreAway - hqk.ScoreHome > -8 And VisitorControl = 0 Then
                    hqg(1).ShootThrees = 0
                End If
                If hqk.ScoreHome - hqk.ScoreAway <= -8 And HomeControl = 0 Then
                    hqg(0).ShootThrees = 1
                ElseIf hqk.ScoreHome - hqk.ScoreAway > -8 And HomeControl = 0 Then
                    hqg(0).ShootThrees = 0
                End If
            ElseIf hqk.Half = 2 And hqk.Minutes <= 3 Then
                If hqk.ScoreAway - hqk.ScoreHome <= -15 And VisitorControl = 0 Then
                    hqg(1).ShootThrees = 1
                ElseIf hqk.ScoreAway - hqk.ScoreHome > -15 And VisitorControl = 0 Then
                    hqg(1).ShootThrees = 0
                End If
                If hqk.ScoreHome - hqk.ScoreAway <= -15 And HomeControl = 0 Then
                    hqg(0).ShootThrees = 1
                ElseIf hqk.ScoreHome - hqk.ScoreAway > -15 And HomeControl = 0 Then
                    hqg(0).ShootThrees = 0
                End If
            End If
        End If
        '****************************************************************************************************************************
        'Two for One:
        hqg(0).TwoForOne = 0
        hqg(1).TwoForOne = 0
        ' There is no half check, so this also fires before halftime. It needs more than 40
        ' seconds left in the final minute and a deficit larger than 3.
        If hqk.Minutes = 0 And hqk.Seconds > 40 Then

            If hqk.ScoreAway - hqk.ScoreHome < -3 And VisitorControl = 0 Then
                hqg(1).TwoForOne = 1
            ElseIf VisitorControl = 0 Then
                hqg(1).TwoForOne = 0
            End If
            If hqk.ScoreHome - hqk.ScoreAway < -3 And HomeControl = 0 Then
                hqg(0).TwoForOne = 1
            ElseIf HomeControl = 0 Then
                hqg(0).TwoForOne = 0
            End If
        End If
        '****************************************************************************************************************************
        'Last Shot:
        hqg(0).LastShot = 0
        hqg(1).LastShot = 0
        ' The final 36 seconds of any half qualify, and any lead is enough. The ElseIf covers the
        ' rest of the last two minutes of the second half or overtime, where the lead must exceed
        ' 9.
        If hqk.Minutes = 0 And hqk.Seconds <= 36 Then

            If hqk.ScoreAway - hqk.ScoreHome > 0 And VisitorControl = 0 Then
                hqg(1).LastShot = 1
            ElseIf VisitorControl = 0 Then
                hqg(1).LastShot = 0
            End If
            If hqk.ScoreHome - hqk.ScoreAway > 0 And HomeControl = 0 Then
                hqg(0).LastShot = 1
            ElseIf HomeControl = 0 Then
                hqg(0).LastShot = 0
            End If
        ElseIf hqk.Minutes <= 1 And hqk.Half >= 2 Then

            If hqk.ScoreAway - hqk.ScoreHome > 9 And VisitorControl = 0 Then
                hqg(1).LastShot = 1
            ElseIf VisitorControl = 0 Then
                hqg(1).LastShot = 0
            End If
            If hqk.ScoreHome - hqk.ScoreAway > 9 And HomeControl = 0 Then
                hqg(0).LastShot = 1
            ElseIf HomeControl = 0 Then
                hqg(0).LastShot = 0
            End If

        End If

        '****************************************************************************************************************************

        'Sets Doubled points for zone
        If HomeControl = 0 Then
            For DX = 1 To 5
                If hqe(1, DX).Rating_Scoring >= 50 Then
                    Dice = CShort(Int(100 * Rnd()) + 1)
                    ' Fouls are read for the defending side's player in the same slot number DX.
                    ' Under 4 fouls gives a 20 percent chance to double, exactly 4 gives 10
                    ' percent, and 5 or more never doubles.
                    If Dice <= 20 And hqf(0, DX).Fouls < 4 Then
                        hqe(1, DX).Doubled = 1
                    ElseIf Dice <= 10 And hqf(0, DX).Fouls = 4 Then
                        hqe(1, DX).Doubled = 1
                    Else
                        hqe(1, DX).Doubled = 0
                    End If
                Else
                    hqe(1, DX).Doubled = 0
                End If
            Next DX
        End If
        '****************************************************************************************************************************

        'Sets Doubled points for zone

        If VisitorControl = 0 Then
            For DX = 1 To 5
                If hqe(0, DX).Rating_Scoring >= 50 Then
                    Dice = CShort(Int(100 * Rnd()) + 1)
                    If Dice <= 20 And hqf(1, DX).Fouls < 4 Then
                        hqe(0, DX).Doubled = 1
                    ElseIf Dice <= 10 And hqf(1, DX).Fouls = 4 Then
                        hqe(0, DX).Doubled = 1
                    Else
                        hqe(0, DX).Doubled = 0
                    End If
                Else
                    hqe(0, DX).Doubled = 0
                End If
            Next DX
        End If
        '****************************************************************************************************************************
        'NEW DEFENSE SWITCH:

        'HOME:
        If HomeControl = 0 Then
            ' DefendedBy holds a slot number, 1 to 5, on the other side and is used straight as an
            ' index into hqe. Only a scorer rated 50 or more guarded by a defender under 85 is
            ' considered. The stopper must rate 85 or more on defense, under 70 on scoring, and
            ' currently be guarding a player under 70.
            For RecNum1 = 1 To 5
                If hqe(1, RecNum1).Rating_Scoring >= 50 Then
                    If hqe(0, hqe(1, RecNum1).DefendedBy).Rating_Defender < 85 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If hqe(0, RecNum2).Rating_Defender >= 85 And hqe(0, RecNum2).Rating_Scoring < 70 Then
                                For ChkI = 1 To 5
                                    If hqe(1, ChkI).DefendedBy = RecNum2 And hqe(1, ChkI).Rating_Scoring < 70 Then
                                        ' The defender being moved off may be at most 2 shorter
                                        ' and at most 20 heavier than the one taking over. Heights
                                        ' 76 against 78 pass, and 75 against 78 do not.
                                        If hqe(0, hqe(1, RecNum1).DefendedBy).Height - hqe(0, hqe(1, ChkI).DefendedBy).Height >= -2 And hqe(0, hqe(1, RecNum1).DefendedBy).Weight - hqe(0, hqe(1, ChkI).DefendedBy).Weight <= 20 Then 'DA NEW ONE

                                            intSwap = hqe(1, RecNum1).DefendedBy
                                            hqe(1, RecNum1).DefendedBy = hqe(1, ChkI).DefendedBy
                                            hqe(1, ChkI).DefendedBy = intSwap
                                            ' Setting the loop variables to their end values makes
                                            ' Next leave both loops, so each scorer gets at most
                                            ' one swap. Swaps apply at once, so later scorers in
                                            ' the same pass see the new pairings.
                                            ChkI = 5
                                            GChk = True
                                        End If
                                    End If
                                Next ChkI
                            End If
                            If GChk = True Then RecNum2 = 5
                        Next RecNum2
                    End If
                End If
            Next RecNum1
        End If
        '****************************************************************************************************************************
        'NEW DEFENSE SWITCH:

        'VISITOR:
        If VisitorControl = 0 Then
            For RecNum1 = 1 To 5
                If hqe(0, RecNum1).Rating_Scoring >= 50 Then
                    If hqe(1, hqe(0, RecNum1).DefendedBy).Rating_Defender < 85 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If hqe(1, RecNum2).Rating_Defender >= 85 And hqe(1, RecNum2).Rating_Scoring < 70 Then
                                For ChkI = 1 To 5
                                    If hqe(0, ChkI).DefendedBy = RecNum2 And hqe(0, ChkI).Rating_Scoring < 70 Then
                                        If hqe(1, hqe(0, RecNum1).DefendedBy).Height - hqe(1, hqe(0, ChkI).DefendedBy).Height >= -2 And hqe(1, hqe(0, RecNum1).DefendedBy).Weight - hqe(1, hqe(0, ChkI).DefendedBy).Weight <= 20 Then
                                            intSwap = hqe(0, RecNum1).DefendedBy
                                            hqe(0, RecNum1).DefendedBy = hqe(0, ChkI).DefendedBy
                                            hqe(0, ChkI).DefendedBy = intSwap
                                            ChkI = 5
                                            GChk = True
                                        End If
                                    End If
                                Next ChkI
                            End If
                            If GChk = True Then RecNum2 = 5
                        Next RecNum2
                    End If
                End If
            Next RecNum1
        End If
        '****************************************************************************************************************************
        'NEW DEFENSE SWITCH:

        'HOME:
        If HomeControl = 0 Then
            ' This pass moves a foul-troubled defender off a scorer of 50 or more, but only when
            ' that defender's Credits in PlayerList are 1600 or more. The replacement needs a
            ' defense rating of 65 and must now be guarding a weaker scorer.
            For RecNum1 = 1 To 5
                If hqe(1, RecNum1).Rating_Scoring >= 50 _
                    AndAlso PlayerList.Item(hqe(0, hqe(1, RecNum1).DefendedBy).PlayerID).Credits >= 1600 Then
                    ' And binds tighter than Or here, so this means two or more fouls in the first
                    ' half, or exactly four fouls in the second half with at least five minutes
                    ' left. Overtime never qualifies.
                    If hqf(0, hqe(1, RecNum1).DefendedBy).Fouls >= 2 And hqk.Half = 1 _
                    Or hqf(0, hqe(1, RecNum1).DefendedBy).Fouls = 4 And hqk.Half = 2 And hqk.Minutes >= 5 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If hqe(0, RecNum2).Rating_Defender >= 65 Then
                                For ChkI = 1 To 5
                                    If hqe(1, ChkI).DefendedBy = RecNum2 And hqe(1, ChkI).Rating_Scoring < hqe(1, RecNum1).Rating_Scoring Then
                                        If hqe(0, hqe(1, RecNum1).DefendedBy).Height - hqe(0, hqe(1, ChkI).DefendedBy).Height >= -2 And hqe(0, hqe(1, RecNum1).DefendedBy).Weight - hqe(0, hqe(1, ChkI).DefendedBy).Weight <= 20 Then 'DA NEW ONE

                                            intSwap = hqe(1, RecNum1).DefendedBy
                                            hqe(1, RecNum1).DefendedBy = hqe(1, ChkI).DefendedBy
                                            hqe(1, ChkI).DefendedBy = intSwap
                                            ChkI = 5
                                            GChk = True
                                        End If
                                    End If
                                Next ChkI
                            End If
                            If GChk = True Then RecNum2 = 5
                        Next RecNum2
                    End If
                End If
            Next RecNum1
        End If
        '****************************************************************************************************************************
        'NEW DEFENSE SWITCH:

        'VISITOR:
        If VisitorControl = 0 Then
            For RecNum1 = 1 To 5
                If hqe(0, RecNum1).Rating_Scoring >= 50 _
                    AndAlso PlayerList.Item(hqe(1, hqe(0, RecNum1).DefendedBy).PlayerID).Credits >= 1600 Then
                    If hqf(1, hqe(0, RecNum1).DefendedBy).Fouls >= 2 And hqk.Half = 1 _
                    Or hqf(1, hqe(0, RecNum1).DefendedBy).Fouls = 4 And hqk.Half = 2 And hqk.Minutes >= 5 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If hqe(1, RecNum2).Rating_Defender >= 65 Then
                                For ChkI = 1 To 5
                                    If hqe(0, ChkI).DefendedBy = RecNum2 And hqe(0, ChkI).Rating_Scoring < hqe(0, RecNum1).Rating_Scoring Then
                                        If hqe(1, hqe(0, RecNum1).DefendedBy).Height - hqe(1, hqe(0, ChkI).DefendedBy).Height >= -2 And hqe(1, hqe(0, RecNum1).DefendedBy).Weight - hqe(1, hqe(0, ChkI).DefendedBy).Weight <= 20 Then 'DA NEW ONE

                                            intSwap = hqe(0, RecNum1).DefendedBy
                                            hqe(0, RecNum1).DefendedBy = hqe(0, ChkI).DefendedBy
                                            hqe(0, ChkI).DefendedBy = intSwap
                                            ChkI = 5
                                            GChk = True
                                        End If
                                    End If
                                Next ChkI
                            End If
                            If GChk = True Then RecNum2 = 5
                        Next RecNum2
                    End If
                End If
            Next RecNum1
        End If


        '****************************************************************************************************************************

    End Sub

    Sub WorkRef(ByVal intTeam As Short)

        Dim RecNum1 As Short

        ' Game type 7 ignores working the referee entirely: neither the counts nor the favor
        ' change.
        If GameType = 7 Then
            Exit Sub
        End If



        If intTeam = 0 Then
            hqj.HomeTimesWorked = hqj.HomeTimesWorked + 1
            ' Tolerance is shared by both benches and is only ever lowered here. Every 20th call
            ' from either side takes 5 off it for both.
            If hqj.HomeTimesWorked = 20 Then
                hqj.Tolerance = hqj.Tolerance - 5
                hqj.HomeTimesWorked = 0
            End If

            ' Home rolls 1 to 100 against Tolerance. With Tolerance 80 it loses a point on 81-100
            ' (20 percent) and gains one on 1-10, since Int(80 / 7) = 11 and the test is strict.
            RecNum1 = CShort(Int(100 * Rnd()) + 1)
            If RecNum1 > hqj.Tolerance Then
                hqj.HomeFavor = hqj.HomeFavor - 1
            ElseIf RecNum1 < Int(hqj.Tolerance / 7) Then
                hqj.HomeFavor = hqj.HomeFavor + 1
            End If
            ' Favor is not reset after HomeTech is set, so further calls at -8 or lower keep
            ' setting it.
            If hqj.HomeFavor <= -8 And hqj.HomeTechs <= 2 Then
                hqk.HomeTech = True
            End If
        Else
            hqj.VisitorTimesWorked = hqj.VisitorTimesWorked + 1
            If hqj.VisitorTimesWorked = 20 Then
                hqj.Tolerance = hqj.Tolerance - 5
                hqj.VisitorTimesWorked = 0
            End If

            ' The visitor rolls 1 to 130 instead, so with Tolerance 80 it loses favor on 81-130,
            ' about 38 percent of calls.
            RecNum1 = CShort(Int(130 * Rnd()) + 1)
            If RecNum1 > hqj.Tolerance Then
                hqj.VisitorFavor = hqj.VisitorFavor - 1
            ElseIf RecNum1 < Int(hqj.Tolerance / 7) Then
                hqj.VisitorFavor = hqj.VisitorFavor + 1
            End If
            If hqj.VisitorFavor <= -8 And hqj.VisitorTechs <= 2 Then
                hqk.VisitorTech = True
            End If
        End If

    End Sub

End Class
