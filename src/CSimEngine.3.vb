' Runs the possession loop of a basketball game simulation and the per-possession bookkeeping
' around it. RunPossession refreshes team ratings (UpdateScoreboard), lets CoachDecisions set
' timeout, fouling, shooting, doubling and matchup choices, advances through jump balls, half ends
' and game end, records segment scores, and then calls SimulatePlay. It calls itself until
' GameStatus.IsEndOfGame is set. All these methods share state through GameStatus, GameTeams,
' OnCourt, OnCourtStats, CurrentPlay and GameReferee, with index 0 for the home side and 1 for the
' visitor. RecordPointsScored and WorkRef update scoring statistics and referee favour when
' called.
Imports System.IO
Imports EVBEMEX.modGlobal

Partial Public Class CSimEngine

    ''' <summary>
    ''' Recomputes each side's TeamDefense and TeamOffense as the truncated mean of the
    ''' Rating_Defender and Rating_Scoring of its five on-court slots (1 to 5). For example, scoring
    ''' ratings summing to 347 give Int(69.4) = 69. Outside tournament play, the visitor's values
    ''' are then scaled down.
    ''' </summary>
    Private Sub UpdateScoreboard()
        Dim intCount As Short
        Dim SRec As Short

        ' A shot clock that has run below zero is floored at zero so the scoreboard never shows a
        ' negative value.
        If GameStatus.ShotClock < 0 Then
            GameStatus.ShotClock = 0
        End If

        ' Both branches compute the same four averages; only the non-tournament branch goes on to
        ' adjust the visitor's ratings afterwards.
        If Tournament = True Then
            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(0, intCount).Rating_Defender)
            Next intCount

            ' Int truncates toward the lower whole number before CShort, so the average is never
            ' rounded up.
            GameTeams(0).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(1, intCount).Rating_Defender)
            Next intCount

            GameTeams(1).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(0, intCount).Rating_Scoring)
            Next intCount

            GameTeams(0).TeamOffense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(1, intCount).Rating_Scoring)
            Next intCount

            GameTeams(1).TeamOffense = CShort(Int(SRec / 5))


        Else
            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(0, intCount).Rating_Defender)
            Next intCount

            GameTeams(0).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(1, intCount).Rating_Defender)
            Next intCount

            GameTeams(1).TeamDefense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(0, intCount).Rating_Scoring)
            Next intCount

            GameTeams(0).TeamOffense = CShort(Int(SRec / 5))

            SRec = 0


            For intCount = 1 To 5
                SRec = SRec + CShort(OnCourt(1, intCount).Rating_Scoring)
            Next intCount

            GameTeams(1).TeamOffense = CShort(Int(SRec / 5))

            ' Scales the visitor by how its offense compares with the home offense. A ratio of
            ' 1.25 or more cuts offense to 70% and defense to 85%. A ratio below 0.75 leaves both
            ' unchanged. Anything in between cuts both to 90%. For example, home 60 and visitor 80
            ' gives a ratio of 1.33, so visitor offense becomes Int(56) = 56 and a defense of 70
            ' becomes Int(59.5) = 59.
            If GameTeams(1).TeamOffense / GameTeams(0).TeamOffense >= 1.25 Then
                GameTeams(1).TeamOffense = CShort(Int(GameTeams(1).TeamOffense * 0.7))
                GameTeams(1).TeamDefense = CShort(Int(GameTeams(1).TeamDefense * 0.85))
            ElseIf GameTeams(1).TeamOffense / GameTeams(0).TeamOffense < 0.75 Then
                GameTeams(1).TeamOffense = CShort(Int(GameTeams(1).TeamOffense * 1))
                GameTeams(1).TeamDefense = CShort(Int(GameTeams(1).TeamDefense * 1))
            Else
                GameTeams(1).TeamOffense = CShort(Int(GameTeams(1).TeamOffense * 0.9))
                GameTeams(1).TeamDefense = CShort(Int(GameTeams(1).TeamDefense * 0.9))
            End If

        End If

    End Sub

    ''' <summary>
    ''' Updates paint points, second-chance points, biggest lead, lead changes and ties for the team
    ''' in possession. The caller must already have added Points to ScoreHome or ScoreAway, because
    ''' each test reads the new score and subtracts Points to recover the old one.
    ''' </summary>
    Private Sub RecordPointsScored(ByVal Points As Short)

        ' Only two-point scores with BallPosition 12 or more count as paint points; threes and
        ' free throws never do.
        If GameStatus.BallPosition >= 12 And Points = 2 Then
            GameTeams(GameStatus.Possession).PointsInPaint = GameTeams(GameStatus.Possession).PointsInPaint + Points
        End If

        If CurrentPlay.SecondChance = True Then
            GameTeams(GameStatus.Possession).SecondChancePoints = GameTeams(GameStatus.Possession).SecondChancePoints + Points
        End If

        ' The biggest lead is checked only for the side that just scored, and only when it now
        ' leads.
        If GameStatus.Possession = 0 Then
            If GameStatus.ScoreHome > GameStatus.ScoreAway Then
                If GameStatus.ScoreHome - GameStatus.ScoreAway > GameTeams(0).BiggestLead Then
                    GameTeams(0).BiggestLead = GameStatus.ScoreHome - GameStatus.ScoreAway
                End If
                ' Counts a lead change when the scorer now leads but did not lead before these
                ' points. For example, home 50 and away 51, then home scores 2: 52 > 51 and 50 <=
                ' 51, so it counts. Going from a 50-50 tie to 52-50 also counts, because 50 <= 50.
                If GameStatus.ScoreHome - Points <= GameStatus.ScoreAway Then
                    GameStatus.LeadChanges = GameStatus.LeadChanges + 1
                End If
            End If
        Else
            If GameStatus.ScoreAway > GameStatus.ScoreHome Then
                If GameStatus.ScoreAway - GameStatus.ScoreHome > GameTeams(1).BiggestLead Then
                    GameTeams(1).BiggestLead = GameStatus.ScoreAway - GameStatus.ScoreHome
                End If
                If GameStatus.ScoreAway - Points <= GameStatus.ScoreHome Then
                    GameStatus.LeadChanges = GameStatus.LeadChanges + 1
                End If
            End If
        End If

        ' A tie is counted whenever the score is level after these points, including a basket that
        ' merely draws level.
        If GameStatus.ScoreHome = GameStatus.ScoreAway Then
            GameStatus.Ties = GameStatus.Ties + 1
        End If

    End Sub

    ''' <summary>
    ''' Handles a pending media timeout. TimeOutTeam is set to -1 so the stoppage is charged to
    ''' neither side, AddTimeOuts is called, and the flag is cleared so the same timeout is not
    ''' processed twice.
    ''' </summary>
    Public Sub CheckForTimeOut()
        If GameStatus.MediaTimeOut = True Then
            TimeOutTeam = -1
            Call AddTimeOuts()
            GameStatus.MediaTimeOut = False
        End If

    End Sub

    ''' <summary>
    ''' Simulates one possession and then recurses to the next one. Each possession therefore adds a
    ''' call frame until IsEndOfGame becomes True, at which point the whole chain unwinds.
    ''' </summary>
    Public Sub RunPossession()

        Dim intPeriod As Short

        ' Ratings are refreshed and coaching flags set before the clock checks, so the play chosen
        ' below sees the current lineups and strategy.
        Call UpdateScoreboard()
        Call CoachDecisions()
        ' Minutes is checked against three cases: 20 in the first half marks the opening jump
        ' ball, and exactly 5:00 in any half above 2 marks an extra period's jump ball. Anything
        ' under one minute falls to the expiry checks.
        Select Case GameStatus.Minutes
            Case 20
                If GameStatus.Half = 1 Then CurrentPlay.PlayFlag = "JumpBall"
            Case 5
                If GameStatus.Seconds = 0 And GameStatus.Half > 2 Then CurrentPlay.PlayFlag = "JumpBall"
            Case Is < 1
                ' Negative minutes or seconds are clamped to zero so the segment table below and
                ' the log never see negative time.
                If GameStatus.Minutes <= 0 Then GameStatus.Minutes = 0
                If GameStatus.Seconds <= 0 Then
                    GameStatus.Seconds = 0
                    ' The game ends only when time expires in the second half or later with the
                    ' scores different. A tie at that point produces NewH instead, which leads
                    ' into another period through EndHalf.
                    If GameStatus.Half >= 2 And GameStatus.ScoreAway <> GameStatus.ScoreHome Then
                        GameStatus.IsEndOfGame = True
                    End If
                    If GameStatus.IsEndOfGame = False Then
                        CurrentPlay.PlayFlag = "NewH"
                    Else
                        CurrentPlay.PlayFlag = "EndGame"

                        GameLog.WriteLine("That's the end of the game." & vbCrLf & "The final score is " & CStr(GameTeams(0).SchoolName) & " " & CStr(GameStatus.ScoreHome) & " and " & CStr(GameTeams(1).SchoolName) & " " & CStr(GameStatus.ScoreAway))


                    End If

                End If
        End Select


        ' Splits each 20-minute half into 4-minute segments: first half 1 to 5, second half 6 to
        ' 10. For example, half 2 with 9 minutes left gives segment 8. Any half above 2 yields 0,
        ' so extra periods are not recorded.
        intPeriod = 0
        If GameStatus.Half = 1 Then
            If GameStatus.Minutes >= 16 Then
                intPeriod = 1
            ElseIf GameStatus.Minutes >= 12 Then
                intPeriod = 2
            ElseIf GameStatus.Minutes >= 8 Then
                intPeriod = 3
            ElseIf GameStatus.Minutes >= 4 Then
                intPeriod = 4
            Else
                intPeriod = 5
            End If
        ElseIf GameStatus.Half = 2 Then
            If GameStatus.Minutes >= 16 Then
                intPeriod = 6
            ElseIf GameStatus.Minutes >= 12 Then
                intPeriod = 7
            ElseIf GameStatus.Minutes >= 8 Then
                intPeriod = 8
            ElseIf GameStatus.Minutes >= 4 Then
                intPeriod = 9
            Else
                intPeriod = 10
            End If
        End If

        If intPeriod > 0 Then
            ' The running totals are stored rather than points scored in the segment. Each
            ' possession overwrites the entry, so the segment keeps the score reached at its last
            ' possession.
            GameStatus.HomeScore(intPeriod) = GameStatus.ScoreHome
            GameStatus.VisitorScore(intPeriod) = GameStatus.ScoreAway
        End If
        ' NewH runs EndHalf and resets the flag to ContinuePossession, so the next call does not
        ' end the half again. EndGame runs FinishGame. Every other flag, including JumpBall, is
        ' passed on to SimulatePlay.
        If CurrentPlay.PlayFlag = "NewH" Then
            Call EndHalf()
            CurrentPlay.PlayFlag = "ContinuePossession"
        ElseIf CurrentPlay.PlayFlag = "EndGame" Then
            Call FinishGame()
        Else
            Call SimulatePlay()
        End If

        If GameStatus.IsEndOfGame = False Then
            Call RunPossession()
        End If

    End Sub

    ''' <summary>
    ''' Sets the AI coaching choices for each side whose control flag (HomeControl or
    ''' VisitorControl) is 0. These choices are referee outbursts, late-game and momentum timeouts,
    ''' intentional fouling, three-point hunting, two-for-one and last-shot flags, double teams and
    ''' defensive matchup swaps. Most flags are reset to 0 on every call, so they hold only for the
    ''' current possession.
    ''' </summary>
    Private Sub CoachDecisions()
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

        ' A roll of 1 in 500 lets each coach try YellRef. Temper 9 succeeds on 1 in 50 (2%) and
        ' Temper 10 on 2 in 50 (4%); lower tempers never do.
        If Dice = 1 Then
            For DXY = 0 To 1
                DX = CShort(Int(50 * Rnd()) + 1)
                If (GameCoaches(DXY).Temper = 9 And DX = 1) Or (GameCoaches(DXY).Temper = 10 And DX <= 2) Then
                    If DXY = 0 And CShort(GameStatus.HomeTech) < 2 And HomeControl = 0 Then
                        YellRef(0)
                    ElseIf DXY = 1 And CShort(GameStatus.VisitorTech) < 2 And VisitorControl = 0 Then
                        YellRef(1)
                    End If

                End If
            Next DXY
        ElseIf Dice <= 3 Then
            ' A roll of 2 or 3 (2 in 500) gives each coach a WorkRef attempt that succeeds when a
            ' 1 to 15 roll is at most Temper. For example, Temper 6 succeeds 6 in 15, or 40% of
            ' the time.
            For DXY = 0 To 1
                DX = CShort(Int(15 * Rnd()) + 1)
                If DX <= GameCoaches(DXY).Temper Then
                    If DXY = 0 And CShort(GameStatus.HomeTech) < 2 And HomeControl = 0 Then
                        Call WorkRef(0)
                    ElseIf DXY = 1 And CShort(GameStatus.VisitorTech) < 2 And VisitorControl = 0 Then
                        Call WorkRef(1)
                    End If

                End If
            Next DXY
        End If

        '****************************************************************************************************************************
        If GameStatus.Half >= 2 Then
            ' In the final minute of the second half or later, a side in possession that trails by
            ' 1 to 9 calls a timeout. The ball must be at position 0, with no foul on the play and
            ' no play yet called. A full 60-second timeout is used while any remain, otherwise a
            ' 30-second one. Only the side matching Possession can qualify.
            If GameStatus.Minutes = 0 Then
                'HOME
                If HomeControl = 0 And GameStatus.Possession = 0 _
                And GameStatus.FoulOnPlay = False And GameStatus.ScoreAway - GameStatus.ScoreHome > 0 And GameStatus.ScoreAway - GameStatus.ScoreHome <= 9 _
                And (GameStatus.Home30sTimeOuts > 0 Or GameStatus.HomeFullTimeOuts > 0) And GameStatus.BallPosition = 0 _
                And GameTeams(GameStatus.Possession).PlayCalled = 0 And CurrentPlay.OffenseSet <= 10 Then 'DA NEW ONE
                    TimeOutFlag = True
                    TimeOutTeam = 0
                    If GameStatus.HomeFullTimeOuts > 0 Then
                        TimeOutLength = 60
                    Else
                        TimeOutLength = 30
                    End If
                End If

                'VISITOR
                If VisitorControl = 0 And GameStatus.Possession = 1 _
                And GameStatus.FoulOnPlay = False And GameStatus.ScoreHome - GameStatus.ScoreAway > 0 And GameStatus.ScoreHome - GameStatus.ScoreAway <= 9 _
                And (GameStatus.Away30sTimeOuts > 0 Or GameStatus.AwayFullTimeOuts > 0) And GameStatus.BallPosition = 0 _
                And GameTeams(GameStatus.Possession).PlayCalled = 0 And CurrentPlay.OffenseSet <= 10 Then 'DA NEW ONE
                    TimeOutFlag = True
                    TimeOutTeam = 1
                    If GameStatus.AwayFullTimeOuts > 0 Then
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
            ' Momentum timeouts are considered only when no timeout was set above. The home side
            ' needs its ball, MediaTOClock of at least 240 and Momentum of -6 or lower. The
            ' visitor mirrors this using AdvancedClock and Momentum of +6 or higher.
            If HomeControl = 0 And GameStatus.Possession = 0 _
            And GameStatus.FoulOnPlay = False And MediaTOClock >= 240 And GameStatus.Momentum <= -6 Then

                ' The 30-second timeout is used first. A full timeout is spent only when more than
                ' one remains and the swing has reached 8, so the last full timeout is kept.
                If GameStatus.Home30sTimeOuts > 0 Then
                    TimeOutFlag = True
                    TimeOutTeam = 0
                    TimeOutLength = 30
                ElseIf GameStatus.HomeFullTimeOuts > 1 And GameStatus.Momentum <= -8 Then
                    TimeOutFlag = True
                    TimeOutTeam = 0
                    TimeOutLength = 60
                End If

            End If

            If VisitorControl = 0 And GameStatus.Possession = 1 _
            And GameStatus.FoulOnPlay = False And AdvancedClock >= 240 And GameStatus.Momentum >= 6 Then
                If GameStatus.Away30sTimeOuts > 0 Then
                    TimeOutFlag = True
                    TimeOutTeam = 1
                    TimeOutLength = 30
                ElseIf GameStatus.AwayFullTimeOuts > 1 And GameStatus.Momentum >= 8 Then
                    TimeOutFlag = True
                    TimeOutTeam = 1
                    TimeOutLength = 60
                End If
            End If
        End If
        '****************************************************************************************************************************
        'Intentional Fouls:
        GameTeams(0).IntFoul = 0
        ' Intentional-foul flags are cleared every call and raised only for the trailing side in
        ' the second half or later. Under 30 seconds, a deficit of 1 to 6 raises the flag. From 31
        ' to 59 seconds the deficit must be 4 to 9, and from 1:00 to 1:30 it must be 7 to 12. At
        ' 1:31 to 1:59 no flag is raised.
        GameTeams(1).IntFoul = 0
        If GameStatus.Half >= 2 Then
            If GameStatus.Minutes = 0 Then
                If GameStatus.Seconds <= 30 Then
                    If HomeControl = 0 Then
                        ' For example, home 70 and away 75 with 20 seconds left gives a difference
                        ' of 5, inside 1 to 6, so the home side is flagged.
                        If GameStatus.ScoreAway - GameStatus.ScoreHome > 0 And GameStatus.ScoreAway - GameStatus.ScoreHome <= 6 Then
                            GameTeams(0).IntFoul = 1
                        Else
                            GameTeams(0).IntFoul = 0
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If GameStatus.ScoreHome - GameStatus.ScoreAway > 0 And GameStatus.ScoreHome - GameStatus.ScoreAway <= 6 Then
                            GameTeams(1).IntFoul = 1
                        Else
                            GameTeams(1).IntFoul = 0
                        End If
                    End If
                Else
                    If HomeControl = 0 Then
                        If GameStatus.ScoreAway - GameStatus.ScoreHome > 3 And GameStatus.ScoreAway - GameStatus.ScoreHome < 10 Then
                            GameTeams(0).IntFoul = 1
                        Else
                            GameTeams(0).IntFoul = 0
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If GameStatus.ScoreHome - GameStatus.ScoreAway > 3 And GameStatus.ScoreHome - GameStatus.ScoreAway < 10 Then
                            GameTeams(1).IntFoul = 1
                        Else
                            GameTeams(1).IntFoul = 0
                        End If
                    End If
                End If
            ElseIf GameStatus.Minutes = 1 Then
                If GameStatus.Seconds <= 30 Then
                    If HomeControl = 0 Then
                        If GameStatus.ScoreAway - GameStatus.ScoreHome > 6 And GameStatus.ScoreAway - GameStatus.ScoreHome <= 12 Then
                            GameTeams(0).IntFoul = 1
                        Else
                            GameTeams(0).IntFoul = 0
                        End If
                    End If
                    If VisitorControl = 0 Then
                        If GameStatus.ScoreHome - GameStatus.ScoreAway > 6 And GameStatus.ScoreHome - GameStatus.ScoreAway <= 12 Then
                            GameTeams(1).IntFoul = 1
                        Else
                            GameTeams(1).IntFoul = 0
                        End If
                    End If
                End If
            End If
        End If
        '****************************************************************************************************************************
        'Shoot Three:
        GameTeams(0).ShootThrees = 0
        ' Three-point flags are raised for a side trailing by 3 or more in the last 50 seconds, by
        ' 8 or more from 1:00 to 1:35, and by 15 or more otherwise in the second half once Minutes
        ' is 3 or less.
        GameTeams(1).ShootThrees = 0
        If GameStatus.Half >= 2 Then
            If GameStatus.Minutes = 0 And GameStatus.Seconds <= 50 Then
                If GameStatus.ScoreAway - GameStatus.ScoreHome <= -3 And VisitorControl = 0 Then
                    GameTeams(1).ShootThrees = 1
                ElseIf GameStatus.ScoreAway - GameStatus.ScoreHome > -3 And VisitorControl = 0 Then
                    GameTeams(1).ShootThrees = 0
                End If
                If GameStatus.ScoreHome - GameStatus.ScoreAway <= -3 And HomeControl = 0 Then
                    GameTeams(0).ShootThrees = 1
                ElseIf GameStatus.ScoreHome - GameStatus.ScoreAway > -3 And HomeControl = 0 Then
                    GameTeams(0).ShootThrees = 0
                End If
            ElseIf GameStatus.Minutes = 1 And GameStatus.Seconds <= 35 Then
                If GameStatus.ScoreAway - GameStatus.ScoreHome <= -8 And VisitorControl = 0 Then
                    GameTeams(1).ShootThrees = 1
                ElseIf GameStatus.ScoreAway - GameStatus.ScoreHome > -8 And VisitorControl = 0 Then
                    GameTeams(1).ShootThrees = 0
                End If
                If GameStatus.ScoreHome - GameStatus.ScoreAway <= -8 And HomeControl = 0 Then
                    GameTeams(0).ShootThrees = 1
                ElseIf GameStatus.ScoreHome - GameStatus.ScoreAway > -8 And HomeControl = 0 Then
                    GameTeams(0).ShootThrees = 0
                End If
            ElseIf GameStatus.Half = 2 And GameStatus.Minutes <= 3 Then
                If GameStatus.ScoreAway - GameStatus.ScoreHome <= -15 And VisitorControl = 0 Then
                    GameTeams(1).ShootThrees = 1
                ElseIf GameStatus.ScoreAway - GameStatus.ScoreHome > -15 And VisitorControl = 0 Then
                    GameTeams(1).ShootThrees = 0
                End If
                If GameStatus.ScoreHome - GameStatus.ScoreAway <= -15 And HomeControl = 0 Then
                    GameTeams(0).ShootThrees = 1
                ElseIf GameStatus.ScoreHome - GameStatus.ScoreAway > -15 And HomeControl = 0 Then
                    GameTeams(0).ShootThrees = 0
                End If
            End If
        End If
        '****************************************************************************************************************************
        'Two for One:
        GameTeams(0).TwoForOne = 0
        ' The two-for-one flag is set in any half between 0:41 and 0:59 for a side trailing by
        ' more than 3.
        GameTeams(1).TwoForOne = 0
        If GameStatus.Minutes = 0 And GameStatus.Seconds > 40 Then

            If GameStatus.ScoreAway - GameStatus.ScoreHome < -3 And VisitorControl = 0 Then
                GameTeams(1).TwoForOne = 1
            ElseIf VisitorControl = 0 Then
                GameTeams(1).TwoForOne = 0
            End If
            If GameStatus.ScoreHome - GameStatus.ScoreAway < -3 And HomeControl = 0 Then
                GameTeams(0).TwoForOne = 1
            ElseIf HomeControl = 0 Then
                GameTeams(0).TwoForOne = 0
            End If
        End If
        '****************************************************************************************************************************
        'Last Shot:
        GameTeams(0).LastShot = 0
        ' The last-shot flag goes to the side that leads. With 36 seconds or less in any half, any
        ' lead qualifies. Otherwise, in the last two minutes of the second half or later, the lead
        ' must exceed 9.
        GameTeams(1).LastShot = 0
        If GameStatus.Minutes = 0 And GameStatus.Seconds <= 36 Then

            If GameStatus.ScoreAway - GameStatus.ScoreHome > 0 And VisitorControl = 0 Then
                GameTeams(1).LastShot = 1
            ElseIf VisitorControl = 0 Then
                GameTeams(1).LastShot = 0
            End If
            If GameStatus.ScoreHome - GameStatus.ScoreAway > 0 And HomeControl = 0 Then
                GameTeams(0).LastShot = 1
            ElseIf HomeControl = 0 Then
                GameTeams(0).LastShot = 0
            End If
        ElseIf GameStatus.Minutes <= 1 And GameStatus.Half >= 2 Then

            If GameStatus.ScoreAway - GameStatus.ScoreHome > 9 And VisitorControl = 0 Then
                GameTeams(1).LastShot = 1
            ElseIf VisitorControl = 0 Then
                GameTeams(1).LastShot = 0
            End If
            If GameStatus.ScoreHome - GameStatus.ScoreAway > 9 And HomeControl = 0 Then
                GameTeams(0).LastShot = 1
            ElseIf HomeControl = 0 Then
                GameTeams(0).LastShot = 0
            End If

        End If

        '****************************************************************************************************************************

        'Sets Doubled points for zone
        If HomeControl = 0 Then
            ' The home coach decides double teams on visitor players. Each visitor slot with
            ' Rating_Scoring of 50 or more is rolled 1 to 100, and the foul count checked is that
            ' of the home player in the same slot number.
            For DX = 1 To 5
                If OnCourt(1, DX).Rating_Scoring >= 50 Then
                    Dice = CShort(Int(100 * Rnd()) + 1)
                    ' Doubling happens on a roll of 20 or less (20%) with fewer than 4 fouls, or
                    ' 10 or less (10%) with exactly 4. Five or more fouls never double.
                    If Dice <= 20 And OnCourtStats(0, DX).Fouls < 4 Then
                        OnCourt(1, DX).Doubled = 1
                    ElseIf Dice <= 10 And OnCourtStats(0, DX).Fouls = 4 Then
                        OnCourt(1, DX).Doubled = 1
                    Else
                        OnCourt(1, DX).Doubled = 0
                    End If
                Else
                    OnCourt(1, DX).Doubled = 0
                End If
            Next DX
        End If
        '****************************************************************************************************************************

        'Sets Doubled points for zone

        If VisitorControl = 0 Then
            For DX = 1 To 5
                If OnCourt(0, DX).Rating_Scoring >= 50 Then
                    Dice = CShort(Int(100 * Rnd()) + 1)
                    If Dice <= 20 And OnCourtStats(1, DX).Fouls < 4 Then
                        OnCourt(0, DX).Doubled = 1
                    ElseIf Dice <= 10 And OnCourtStats(1, DX).Fouls = 4 Then
                        OnCourt(0, DX).Doubled = 1
                    Else
                        OnCourt(0, DX).Doubled = 0
                    End If
                Else
                    OnCourt(0, DX).Doubled = 0
                End If
            Next DX
        End If
        '****************************************************************************************************************************
        'NEW DEFENSE SWITCH:

        'HOME:
        If HomeControl = 0 Then
            ' Matchup swap for strong scorers. For each visitor scorer rated 50 or more who is
            ' guarded by a home defender below 85, the code looks for a home stopper with a
            ' defender rating of 85 or more and a scoring rating below 70. That stopper must
            ' currently guard a visitor rated below 70 in scoring, and the two defenders then
            ' trade assignments.
            For RecNum1 = 1 To 5
                If OnCourt(1, RecNum1).Rating_Scoring >= 50 Then
                    If OnCourt(0, OnCourt(1, RecNum1).DefendedBy).Rating_Defender < 85 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If OnCourt(0, RecNum2).Rating_Defender >= 85 And OnCourt(0, RecNum2).Rating_Scoring < 70 Then
                                For ChkI = 1 To 5
                                    If OnCourt(1, ChkI).DefendedBy = RecNum2 And OnCourt(1, ChkI).Rating_Scoring < 70 Then
                                        ' The swap requires the current defender to be no more
                                        ' than 2 shorter than the stopper and no more than 20
                                        ' heavier. For example, heights 78 and 79 give -1
                                        ' (allowed), and weights 210 and 200 give 10 (allowed).
                                        If OnCourt(0, OnCourt(1, RecNum1).DefendedBy).Height - OnCourt(0, OnCourt(1, ChkI).DefendedBy).Height >= -2 And OnCourt(0, OnCourt(1, RecNum1).DefendedBy).Weight - OnCourt(0, OnCourt(1, ChkI).DefendedBy).Weight <= 20 Then 'DA NEW ONE

                                            ' Exchanging the two DefendedBy values keeps every
                                            ' home defender assigned to exactly one visitor. Later
                                            ' iterations read the updated assignments.
                                            intSwap = OnCourt(1, RecNum1).DefendedBy
                                            OnCourt(1, RecNum1).DefendedBy = OnCourt(1, ChkI).DefendedBy
                                            OnCourt(1, ChkI).DefendedBy = intSwap
                                            ' Setting ChkI to 5 and then RecNum2 through GChk ends
                                            ' both inner loops after the first swap, so each
                                            ' scorer gets at most one swap per call.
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
                If OnCourt(0, RecNum1).Rating_Scoring >= 50 Then
                    If OnCourt(1, OnCourt(0, RecNum1).DefendedBy).Rating_Defender < 85 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If OnCourt(1, RecNum2).Rating_Defender >= 85 And OnCourt(1, RecNum2).Rating_Scoring < 70 Then
                                For ChkI = 1 To 5
                                    If OnCourt(0, ChkI).DefendedBy = RecNum2 And OnCourt(0, ChkI).Rating_Scoring < 70 Then
                                        If OnCourt(1, OnCourt(0, RecNum1).DefendedBy).Height - OnCourt(1, OnCourt(0, ChkI).DefendedBy).Height >= -2 And OnCourt(1, OnCourt(0, RecNum1).DefendedBy).Weight - OnCourt(1, OnCourt(0, ChkI).DefendedBy).Weight <= 20 Then
                                            intSwap = OnCourt(0, RecNum1).DefendedBy
                                            OnCourt(0, RecNum1).DefendedBy = OnCourt(0, ChkI).DefendedBy
                                            OnCourt(0, ChkI).DefendedBy = intSwap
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
            For RecNum1 = 1 To 5
                ' Foul-trouble swap. AndAlso ensures the PlayerList lookup for the defender's
                ' Credits happens only for scorers rated 50 or more. Only defenders with Credits
                ' of at least 1600 are considered.
                If OnCourt(1, RecNum1).Rating_Scoring >= 50 _
                    AndAlso PlayerList.Item(OnCourt(0, OnCourt(1, RecNum1).DefendedBy).PlayerID).Credits >= 1600 Then
                    ' And binds tighter than Or here. The test reads: 2 or more fouls in the first
                    ' half, or exactly 4 fouls in the second half with Minutes of 5 or more.
                    If OnCourtStats(0, OnCourt(1, RecNum1).DefendedBy).Fouls >= 2 And GameStatus.Half = 1 _
                    Or OnCourtStats(0, OnCourt(1, RecNum1).DefendedBy).Fouls = 4 And GameStatus.Half = 2 And GameStatus.Minutes >= 5 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If OnCourt(0, RecNum2).Rating_Defender >= 65 Then
                                For ChkI = 1 To 5
                                    ' The replacement needs a defender rating of 65 or more and
                                    ' must currently guard a visitor who scores less than the
                                    ' scorer being protected. The same height and weight limits
                                    ' then apply as in the first swap.
                                    If OnCourt(1, ChkI).DefendedBy = RecNum2 And OnCourt(1, ChkI).Rating_Scoring < OnCourt(1, RecNum1).Rating_Scoring Then
                                        If OnCourt(0, OnCourt(1, RecNum1).DefendedBy).Height - OnCourt(0, OnCourt(1, ChkI).DefendedBy).Height >= -2 And OnCourt(0, OnCourt(1, RecNum1).DefendedBy).Weight - OnCourt(0, OnCourt(1, ChkI).DefendedBy).Weight <= 20 Then 'DA NEW ONE

                                            intSwap = OnCourt(1, RecNum1).DefendedBy
                                            OnCourt(1, RecNum1).DefendedBy = OnCourt(1, ChkI).DefendedBy
                                            OnCourt(1, ChkI).DefendedBy = intSwap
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
                If OnCourt(0, RecNum1).Rating_Scoring >= 50 _
                    AndAlso PlayerList.Item(OnCourt(1, OnCourt(0, RecNum1).DefendedBy).PlayerID).Credits >= 1600 Then
                    If OnCourtStats(1, OnCourt(0, RecNum1).DefendedBy).Fouls >= 2 And GameStatus.Half = 1 _
                    Or OnCourtStats(1, OnCourt(0, RecNum1).DefendedBy).Fouls = 4 And GameStatus.Half = 2 And GameStatus.Minutes >= 5 Then
                        GChk = False
                        For RecNum2 = 1 To 5
                            If OnCourt(1, RecNum2).Rating_Defender >= 65 Then
                                For ChkI = 1 To 5
                                    If OnCourt(0, ChkI).DefendedBy = RecNum2 And OnCourt(0, ChkI).Rating_Scoring < OnCourt(0, RecNum1).Rating_Scoring Then
                                        If OnCourt(1, OnCourt(0, RecNum1).DefendedBy).Height - OnCourt(1, OnCourt(0, ChkI).DefendedBy).Height >= -2 And OnCourt(1, OnCourt(0, RecNum1).DefendedBy).Weight - OnCourt(1, OnCourt(0, ChkI).DefendedBy).Weight <= 20 Then 'DA NEW ONE

                                            intSwap = OnCourt(0, RecNum1).DefendedBy
                                            OnCourt(0, RecNum1).DefendedBy = OnCourt(0, ChkI).DefendedBy
                                            OnCourt(0, ChkI).DefendedBy = intSwap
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

    ''' <summary>
    ''' Applies one coach's attempt to work the referee for side intTeam: 0 means home, anything
    ''' else means the visitor.
    ''' </summary>
    Sub WorkRef(ByVal intTeam As Short)

        Dim RecNum1 As Short

        ' GameType 7 ignores referee lobbying entirely.
        If GameType = 7 Then
            Exit Sub
        End If



        If intTeam = 0 Then
            ' Every 20th attempt by a side lowers the shared Tolerance by 5 and restarts that
            ' side's count. Both sides therefore wear the same referee down.
            GameReferee.HomeTimesWorked = GameReferee.HomeTimesWorked + 1
            If GameReferee.HomeTimesWorked = 20 Then
                GameReferee.Tolerance = GameReferee.Tolerance - 5
                GameReferee.HomeTimesWorked = 0
            End If

            ' The home roll is 1 to 100. A roll above Tolerance lowers favour by 1, and a roll
            ' below Int(Tolerance/7) raises it by 1. With Tolerance 70, that is a 30% chance down
            ' and a 9% chance up (rolls 1 to 9).
            RecNum1 = CShort(Int(100 * Rnd()) + 1)
            If RecNum1 > GameReferee.Tolerance Then
                GameReferee.HomeFavor = GameReferee.HomeFavor - 1
            ElseIf RecNum1 < Int(GameReferee.Tolerance / 7) Then
                GameReferee.HomeFavor = GameReferee.HomeFavor + 1
            End If
            ' Once favour reaches -8 and the referee's technical count is 2 or less, the side's
            ' technical flag is raised for other code to act on.
            If GameReferee.HomeFavor <= -8 And GameReferee.HomeTechs <= 2 Then
                GameStatus.HomeTech = True
            End If
        Else
            GameReferee.VisitorTimesWorked = GameReferee.VisitorTimesWorked + 1
            If GameReferee.VisitorTimesWorked = 20 Then
                GameReferee.Tolerance = GameReferee.Tolerance - 5
                GameReferee.VisitorTimesWorked = 0
            End If

            ' The visitor rolls 1 to 130 instead of 1 to 100, so favour drops more often. With
            ' Tolerance 70 the chances are 60/130, about 46%, down and 9/130, about 7%, up.
            RecNum1 = CShort(Int(130 * Rnd()) + 1)
            If RecNum1 > GameReferee.Tolerance Then
                GameReferee.VisitorFavor = GameReferee.VisitorFavor - 1
            ElseIf RecNum1 < Int(GameReferee.Tolerance / 7) Then
                GameReferee.VisitorFavor = GameReferee.VisitorFavor + 1
            End If
            If GameReferee.VisitorFavor <= -8 And GameReferee.VisitorTechs <= 2 Then
                GameStatus.VisitorTech = True
            End If
        End If

    End Sub

End Class
