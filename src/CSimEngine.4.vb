Partial Public Class CSimEngine
    Private SavedPossession As Short
    Private BallUpAfterScore As Boolean
    Private TechShots As Short
    Private RotationPlayers(,) As PlayerData
    Private GameStats(,) As PlayerGameStats
    Private TeamList() As TeamData
    Private PlayerList(,) As PlayerData
    Private CoachList() As CoachData
    Private HomeRef As RefData
    Private Game As GameData
    Private PlayerStats(,) As PlayerGameStats
    Private LockerRoom As PlayData
    ''' <summary>
    ''' Has the specified team's coach yell at the ref, which may draw a technical foul.
    ''' </summary>
    ''' <param name="intTeam">The Id of the team whose coach yells (0 for home, 1 for away).</param>
    Sub YellRef(ByVal intTeam As Short)
        'Determines whether a technical foul is called

        Dim i As Short
        Dim TechCalled As Boolean

        ' GameType 7 never draws a technical.
        If GameType = 7 Then Exit Sub
        If intTeam = 0 Then
            ' Each yell adds 10, so the counter hits exactly 20 on every second yell from zero.
            ' That costs 5 Tolerance and starts the count over.
            HomeRef.HomeTimesWorked += 10
            If HomeRef.HomeTimesWorked = 20 Then
                HomeRef.Tolerance -= 5
                HomeRef.HomeTimesWorked = 0
            End If
            i = Int(100 * Rnd()) + 1
            ' Rolls below half the Tolerance calm the ref at a cost of 2 favor. Rolls from there
            ' to 98 draw a technical and move favor by -3 to +3. Rolls of 99 and 100 do nothing.
            ' With Tolerance 60, rolls 1 to 29 draw no technical.
            If i < Int(HomeRef.Tolerance / 2) Then
                HomeRef.HomeFavor -= 2
                TechCalled = False
            ElseIf i < 99 Then
                HomeRef.HomeFavor += Int(Rnd() * 7) - 3
                TechCalled = True
            Else
                TechCalled = False
            End If
            ' The flag is only raised while the coach has two or fewer technicals. SimulatePlay
            ' counts it and ejects at the second.
            If TechCalled = True And HomeRef.HomeTechs <= 2 Then Game.HomeTech = True
        Else
            HomeRef.VisitorTimesWorked += 10
            If HomeRef.VisitorTimesWorked = 20 Then
                HomeRef.Tolerance -= 5
                HomeRef.VisitorTimesWorked = 0
            End If
            ' Visitors roll 1 to 130 against the same thresholds, so rolls of 99 to 130 never draw
            ' a technical. With Tolerance 60, home draws one on 69 of 100 rolls and visitors on 69
            ' of 130.
            i = Int(130 * Rnd()) + 1
            If i < Int(HomeRef.Tolerance / 2) Then
                HomeRef.VisitorFavor -= 2
                TechCalled = False
            ElseIf i < 99 Then
                HomeRef.VisitorFavor += Int(Rnd() * 7) - 3
                TechCalled = True
            Else
                TechCalled = False
            End If
            If TechCalled = True And HomeRef.VisitorTechs <= 2 Then Game.VisitorTech = True
        End If
    End Sub
    Private Sub EndHalf()
        'Ends the half

        If Game.Half <= 2 Then
            ' Half 1 is stored in slot 5 and half 2 in slot 10. Overtimes with Half 3 to 7 go in
            ' slots 11 to 15, and any later overtime overwrites slot 15.
            Game.HomeScore(Game.Half * 5) = Game.ScoreHome
            Game.VisitorScore(Game.Half * 5) = Game.ScoreAway
            ' Momentum is capped to -2..2 only after the regulation halves.
            If Game.Momentum > 2 Then
                Game.Momentum = 2
            ElseIf Game.Momentum < -2 Then
                Game.Momentum = -2
            End If
        ElseIf Game.Half <= 7 Then
            Game.HomeScore(Game.Half - 2 + 10) = Game.ScoreHome
            Game.VisitorScore(Game.Half - 2 + 10) = Game.ScoreAway
        Else
            Game.HomeScore(15) = Game.ScoreHome
            Game.VisitorScore(15) = Game.ScoreAway
        End If

        Game.IsDeadball = True
        Game.IsInbounds = False
        Game.IsTimeout = False
        Game.BallPosition = 1
        Game.BonusHome = False
        Game.BonusAway = False
        ' Half is advanced first, so the checks below test the period being started. Team fouls
        ' reset only going into the 2nd half and carry into overtime, while bonus status is always
        ' cleared.
        Game.Half += 1
        If Game.Half <= 2 Then
            Game.TeamFoulsHome = 0
            Game.TeamFoulsAway = 0
        End If
        Game.ShotClock = 35
        If Game.Half <= 2 Then
            Game.Minutes = 20
            Game.Seconds = 0
            ' HSeconds holds the same time in seconds, so 20 minutes is 1200 and 5 minutes is 300.
            Game.HSeconds = 1200
            If Game.Half = 2 Then
                'In 2nd half - cap 30s timeouts at 3
                If Game.Home30sTimeOuts > 3 Then Game.Home30sTimeOuts = 3
                If Game.Away30sTimeOuts > 3 Then Game.Away30sTimeOuts = 3
            End If
        Else
            Game.Minutes = 5
            Game.Seconds = 0
            Game.HSeconds = 300
            Game.Home30sTimeOuts += 1 'In OT - add a 30s timeout
            Game.Away30sTimeOuts += 1
        End If
        ' The arrow holder gets the ball and the arrow flips. Defenders takes the new arrow value,
        ' which is the other team.
        Game.Possession = Game.PossessionArrow 'At the end of each half, alternate possession
        If Game.PossessionArrow = 0 Then
            Game.PossessionArrow = 1
            Game.Defenders = 1
        Else
            Game.PossessionArrow = 0
            Game.Defenders = 0
        End If

        Dim j As Short
        Dim i As Short

        For j = 0 To 1
            TeamList(j).TwoForOne = 0
            TeamList(j).ShootThrees = 0
            TeamList(j).LastShot = 0
            TeamList(j).TwoForOne = 0
        Next j

        For j = 0 To 1
            For i = 1 To TeamList(j).NumPlayers
                ' Whole minutes played are compared with 15 per completed period: 15 at halftime,
                ' 30 after regulation, 45 after the first overtime. 900 seconds counts at
                ' halftime, while 899 does not.
                If Int(PlayerStats(j, i).SecondsPlayed / 60) >= 15 * (Game.Half - 1) Then
                    PlayerList(j, i).Rating_Endurance -= 1
                End If
            Next i
        Next j
        TimeOutTeam = -1
        UpdateGrid()

        ' Energy is refreshed only at halftime, and injured players only up to their MaxHealth.
        ' The RotationPlayers entries are set by the same rule.
        If Game.Half = 2 Then 'Before the 2nd half, restore the players' energy
            For j = 0 To 1
                For i = 1 To TeamList(j).NumPlayers
                    If PlayerList(j, i).InjuryID = 0 Then
                        PlayerList(j, i).Rating_CurrentEnergy = 100
                    Else
                        PlayerList(j, i).Rating_CurrentEnergy = PlayerList(j, i).Rating_MaxHealth
                    End If
                Next i
            Next j

            For j = 0 To 1
                For i = 1 To 5
                    If RotationPlayers(j, i).InjuryID = 0 Then
                        RotationPlayers(j, i).Rating_CurrentEnergy = 100
                    Else
                        RotationPlayers(j, i).Rating_CurrentEnergy = RotationPlayers(j, i).Rating_MaxHealth
                    End If
                Next i
            Next j
        End If

        CheckForSubs()
    End Sub
    ''' <summary>
    ''' Only one technical is enforced per call, with home checked before visitor. Neither flag is
    ''' cleared here.
    ''' </summary>
    Private Sub SimulatePlay()
        'Enforces a technical foul, then runs the next step of play

        If Game.HomeTech = True Then
            GameLog.WriteLine("The ref has called a technical foul on " & CoachList(0).CoachName & ".")
            ' Remembers who had the ball before the other team is given it for the technical
            ' shots.
            SavedPossession = Game.Possession
            Game.Possession = 1
            Game.Defenders = 0
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            Game.BallPosition = 1
            HomeRef.HomeTechs += 1
            ' The second technical ejects the coach and loads the coach from GetCoachID(2) into
            ' this slot. From a third technical on, HomeFavor is left unchanged.
            If HomeRef.HomeTechs = 2 Then
                GameLog.WriteLine(HomeRef.RefName & " has ejected " & CoachList(0).CoachName & " from the game.")
                CoachList(0).CoachName = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(0).TeamID).GetCoachID(2)).GetFirstName() & " " & modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(0).TeamID).GetCoachID(2)).GetLastName()
                CoachList(0).DefSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(0).TeamID).GetCoachID(2)).GetDefSkill(1)
                CoachList(0).OffSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(0).TeamID).GetCoachID(2)).GetOffSkill(1)
                CoachList(0).Temper = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(0).TeamID).GetCoachID(2)).Temper
                CoachList(0).CoachPhoto = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(0).TeamID).GetCoachID(2)).GetCoachPhoto()
                HomeControl = 0
                HomeRef.HomeFavor = -2
            ElseIf HomeRef.HomeTechs < 2 Then
                HomeRef.HomeFavor = -2
            End If
            TechShots = 2
            LockerRoom.PlayFlag = "ShootTech"
        ElseIf Game.VisitorTech = True Then
            GameLog.WriteLine("The ref has called a technical foul on " & CoachList(1).CoachName & ".")
            SavedPossession = Game.Possession
            Game.Possession = 0
            Game.Defenders = 1
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            Game.BallPosition = 1
            HomeRef.VisitorTechs += 1
            If HomeRef.VisitorTechs = 2 Then
                GameLog.WriteLine(HomeRef.RefName & " has ejected " & CoachList(1).CoachName & " from the game.")
                CoachList(1).CoachName = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(1).TeamID).GetCoachID(2)).GetFirstName() & " " & modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(1).TeamID).GetCoachID(2)).GetLastName()
                CoachList(1).DefSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(1).TeamID).GetCoachID(2)).GetDefSkill(1)
                CoachList(1).OffSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(1).TeamID).GetCoachID(2)).GetOffSkill(1)
                CoachList(1).Temper = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(1).TeamID).GetCoachID(2)).Temper
                CoachList(1).CoachPhoto = modGlobal.CoachList.Item(modGlobal.TeamList.Item(TeamList(1).TeamID).GetCoachID(2)).GetCoachPhoto()
                VisitorControl = 0
                HomeRef.VisitorFavor = -2
            ElseIf HomeRef.VisitorTechs < 2 Then
                HomeRef.VisitorFavor = -2
            End If
            TechShots = 2
            LockerRoom.PlayFlag = "ShootTech"
        End If

        ' A timeout ends this step without running a play. During free throws only IsTimeout is
        ' set, so the shots carry on. Otherwise the possession restarts dead and uninbounded, and
        ' StartPossession draws new schemes.
        If TimeOutFlag = True Then
            'If call a time out, start a new possession but with the coach of the team calling set to control
            If LockerRoom.PlayFlag = "ShootFreeThrow" Then
                Game.IsTimeout = True
            Else
                Game.IsNewPossession = True
                Game.IsInbounds = False
                Game.IsDeadball = True
                Game.IsTimeout = True
                LockerRoom.PlayFlag = "ContinuePossession"
            End If
            UpdateGrid()
            Exit Sub 'End any previous play
        End If

        'Go through the flow of gameplay
        If LockerRoom.PlayFlag = "JumpBall" Then
            JumpBall()
        ElseIf LockerRoom.PlayFlag = "ContinuePossession" Then
            NewPossession()
        ElseIf LockerRoom.PlayFlag = "InboundBall" Then
            InboundBall()
        ElseIf LockerRoom.PlayFlag = "RunPress" Then
            RunPress()
        ElseIf LockerRoom.PlayFlag = "BringBallUp" Then
            BringBallUp()
        ElseIf LockerRoom.PlayFlag = "DetermineAction" Then
            DetermineAction()
        ElseIf LockerRoom.PlayFlag = "DetermineAction2" Then
            DetermineAction2()
        ElseIf LockerRoom.PlayFlag = "CarryOutAction" Then
            Carryout()
        ElseIf LockerRoom.PlayFlag = "ReboundBall" Then
            ReboundBall()
        ElseIf LockerRoom.PlayFlag = "ReboundBallFT" Then
            ReboundBallFT()
        ElseIf LockerRoom.PlayFlag = "ShootFreeThrow" Then
            ShootFreeThrow()
        ElseIf LockerRoom.PlayFlag = "ShootTech" Then
            ShootTech()
        ElseIf LockerRoom.PlayFlag = "FastBreak" Then
            FastBreak()
        ElseIf LockerRoom.PlayFlag = "FastBreakShot" Then
            FastBreakShot()
        ElseIf LockerRoom.PlayFlag = "PassStealFastBreak" Then
            PassStealFastBreak()
        End If
    End Sub
    Private Sub JumpBall()
        Dim intJump As Short

        Game.IsNewPossession = True
        Game.BasketScored = False
        Game.IsInbounds = True
        Game.IsDeadball = False
        Game.IsTimeout = False
        Game.IsStartOfGame = False
        intJump = GetJumpBall(0, 1) 'Jump is determined
        ' The jump winner gets the ball, and the arrow goes to the loser.
        Game.Possession = intJump 'Switch jump ball team to possession team
        If intJump = 0 Then 'Change players in the grid (possession and non)
            Game.PossessionArrow = 1
            Game.Defenders = 1
        Else
            Game.PossessionArrow = 0
            Game.Defenders = 0
        End If

        Dim j As Short

        Dim intTeam As Short
        ' Starters are recorded only when the jump ball comes in the first half, with slots 1 to 5
        ' taken as starting positions.
        If Game.Half = 1 Then
            For intTeam = 0 To 1
                For j = 1 To 5
                    GameStats(intTeam, j).GamesStarted = 1
                    GameStats(intTeam, j).StartingPosition = j
                Next j
            Next intTeam
        End If
        Game.PlayerWithBall = 1
        ' With the ball inbounded in the frontcourt, the next NewPossession runs StartPossession
        ' and then goes to DetermineAction.
        Game.BallPosition = 1
        j = GetTimeOffClock(1, 2)
        TakeTimeOff(j)
        LockerRoom.PlayFlag = "ContinuePossession"
        SendToPlayByPlay("JumpBall")
    End Sub
    Private Sub NewPossession()
        'Allows the ball handler to decide what to do based on the teams decisions and abilities

        LockerRoom.PlayerDecision = "" 'Clear any leftover decision
        LockerRoom.DesiredLocation = ""
        LockerRoom.PlayResult = ""
        LockerRoom.PassTarget = 0
        LockerRoom.IsShootingFoul = False
        LockerRoom.FoulShotsLeft = 0
        LockerRoom.PassesNeeded = 0
        LockerRoom.NewPlayStarted = True
        LockerRoom.PassedOffDrive = False 'Clear if pass to shooter off-driver or off-doubler
        LockerRoom.PassedOffDouble = False
        LockerRoom.MadeRightPass = False
        Game.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1

        ' StartPossession clears IsNewPossession, so schemes are drawn once per possession or
        ' timeout restart.
        If Game.IsNewPossession = True Then
            StartPossession() 'Draws the new defensive set, changes offensive strategy
        End If
        ' An uninbounded ball is inbounded first. An inbounded ball in the backcourt, BallPosition
        ' 0, is brought up.
        If Game.IsInbounds = False Then
            LockerRoom.PlayFlag = "InboundBall"
        ElseIf Game.BallPosition = 0 Then
            LockerRoom.PlayFlag = "BringBallUp"
        Else
            LockerRoom.PlayFlag = "DetermineAction"
        End If
    End Sub
    Private Sub EndPossession()
        UpdateScoreboard()

        Game.BallPosition = 0
        Game.PotentialAssistBy = 0
        CheckForInjury()

        Dim intTeam As Short = Game.Possession
        Game.Possession = Game.Defenders
        Game.Defenders = intTeam

        Game.IsNewPossession = True
        Game.TimeOffClock = 0

        ' After a made basket the new offense must inbound, otherwise IsInbounds is left as it
        ' was. BasketScored is kept for InboundBall and BringBallUp.
        If Game.BasketScored = True Then
            Game.IsInbounds = False
        End If

        LockerRoom.PlayerDecision = "" 'Clear any leftover decision
        LockerRoom.DesiredLocation = ""
        LockerRoom.PlayResult = ""
        LockerRoom.PassTarget = 0
        LockerRoom.IsShootingFoul = False
        LockerRoom.FoulShotsLeft = 0
        LockerRoom.PassesNeeded = 0
        LockerRoom.NewPlayStarted = True
        LockerRoom.PassedOffDrive = False 'Clear if pass to shooter off-driver or off-doubler
        LockerRoom.PassedOffDouble = False
        LockerRoom.SecondChance = False
        LockerRoom.MadeRightPass = False
        Game.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1
    End Sub
    Private Sub StartPossession()
        'Sets up a new possession by deciding on offensive/defensive schemes and adding to the GameLog

        Dim TimeOut As Short

        LockerRoom.NewPlayStarted = True
        Game.IsDeadball = False

        LockerRoom.DefenseSet = GetDefenseSet()
        If Game.Half = 1 Then
            GameLog.WriteLine("" & TeamList(1).SchoolName & " " & Game.ScoreAway & ", " _
                & TeamList(0).SchoolName & " " & Game.ScoreHome & " - " & Game.Minutes _
                & ":" & Format(Game.Seconds, "00") & ", 1st Half")
        ElseIf Game.Half = 2 Then
            GameLog.WriteLine("" & TeamList(1).SchoolName & " " & Game.ScoreAway & ", " _
                & TeamList(0).SchoolName & " " & Game.ScoreHome & " - " & Game.Minutes _
                & ":" & Format(Game.Seconds, "00") & ", 2nd Half")
        Else
            GameLog.WriteLine("" & TeamList(1).SchoolName & " " & Game.ScoreAway & ", " _
                & TeamList(0).SchoolName & " " & Game.ScoreHome & " - " & Game.Minutes _
                & ":" & Format(Game.Seconds, "00") & ", Overtime")
        End If
        LockerRoom.DefensePressure = GetDefensePressure()
        LockerRoom.OffensePace = GetOffensePace()
        ' Under 30 seconds in any period the pace becomes 4. The time-off block below needs a full
        ' minute, so this never changes the time taken here.
        If Game.Minutes = 0 And Game.Seconds < 30 Then LockerRoom.OffensePace = 4
        LockerRoom.OffenseSet = GetOffenseSet()
        Game.IsNewPossession = False

        'Takes time off the clock based on the offensive pace (only with 25s or more on the shot clock)
        If Game.ShotClock >= 25 And Game.Minutes >= 1 Then
            ' Seconds taken by pace: 1 takes 4 to 8, 2 takes 3 to 7, 3 takes 3 to 6, 4 takes 2 to
            ' 4, and anything else takes 2 to 3.
            If LockerRoom.OffensePace = 1 Then
                TimeOut = Int(5 * Rnd()) + 4
            ElseIf LockerRoom.OffensePace = 2 Then
                TimeOut = Int(5 * Rnd()) + 3
            ElseIf LockerRoom.OffensePace = 3 Then
                TimeOut = Int(4 * Rnd()) + 3
            ElseIf LockerRoom.OffensePace = 4 Then
                TimeOut = Int(3 * Rnd()) + 2
            Else
                TimeOut = Int(2 * Rnd()) + 2
            End If
            TakeTimeOff(TimeOut)
        End If

        UpdateScoreboard()
    End Sub
    Private Sub InboundBall()
        'Inbounds the ball
        Dim intInbound(2) As Short
        Dim counter, turnover, TimeOut As Short

        Game.PlayerWithBall = 1
        TimeOut = GetTimeOffClock(1, 1)
        TakeTimeOff(TimeOut)
        Game.IsInbounds = True
        Game.IsDeadball = False

        'If a specific play is called, the called player gets the ball
        If LockerRoom.SpecificPlay = True Then
            For counter = 1 To 5
                ' Looks for PlayerCalled(1) among the five on court. If no one matches, slot 1
                ' keeps the ball.
                If RotationPlayers(Game.Possession, counter).PlayerID = TeamList(Game.Possession).PlayerCalled(1) Then Game.PlayerWithBall = counter
            Next counter
        End If

        GameStats(Game.Possession, Game.PlayerWithBall).Touches += 1
        If Game.BallPosition = 0 Then
            'Against a press, the receiver is picked by ball handling
            If LockerRoom.DefenseSet >= 6 Then
                ' Setting BasketScored sends BringBallUp down its press branch, which calls
                ' RunPress while the ball is still in the backcourt.
                Game.BasketScored = True
                turnover = 0
                ' Against a press the first slot's handling counts double. Handling of 60 and 50
                ' gives 120 of 170, and Int of 70.6 is 70, so slot 1 takes the inbound on rolls 1
                ' to 70.
                intInbound(1) = RotationPlayers(Game.Possession, 1).Rating_Handling * 2
                intInbound(2) = RotationPlayers(Game.Possession, 2).Rating_Handling
                turnover = intInbound(1) + intInbound(2)
                ' Guards the division. If both ratings are 0, slot 1 gets 0 percent and slot 2
                ' always receives.
                If turnover <= 0 Then turnover = 1
                intInbound(1) = Int(intInbound(1) / turnover * 100)
                intInbound(2) = 100 - intInbound(1)
                counter = Int(100 * Rnd()) + 1
                If counter <= intInbound(1) Then
                    Game.PlayerWithBall = 1
                Else
                    Game.PlayerWithBall = 2
                End If
            End If
            LockerRoom.PlayFlag = "BringBallUp"
        Else
            Game.BallPosition = 1
            LockerRoom.PlayFlag = "DetermineAction"
        End If
        SendToPlayByPlay("Inbound")
    End Sub
    Private Sub BringBallUp()
        'Brings the ball up the court after the inbound

        Dim TimeOut As Short
        Dim turnover As Short

        If Game.BasketScored = False Then
            BallUpAfterScore = False
            Game.BallPosition = 1
            TimeOut = GetTimeOffClock(2, 4)
            TakeTimeOff(TimeOut)
            turnover = GetOutlet()
            If Game.PlayerWithBall = turnover Then
                SendToPlayByPlay("BallUp") 'If the outlet goes to the same player that inbounds, don't "list" him in play by play
            Else
                ' The inbounder is named as passer only for the outlet play-by-play, then cleared.
                Game.PotentialAssistBy = Game.PlayerWithBall
                Game.PlayerWithBall = turnover
                SendToPlayByPlay("Outlet")
                Game.PotentialAssistBy = 0
                LockerRoom.OffenseSet = GetOffenseSet()
            End If

            LockerRoom.PlayFlag = "ContinuePossession"
            GameStats(Game.Possession, Game.PlayerWithBall).Touches += 1 'Add 1 touch
        Else
            ' BasketScored is consumed here so later steps see a live ball.
            BallUpAfterScore = True
            Game.BasketScored = False
            If Game.BallPosition = 0 Then
                ' A DefenseSet of 6 or higher is a press. Without one the ball goes straight to
                ' DetermineAction rather than through NewPossession.
                If LockerRoom.DefenseSet < 6 Then
                    Game.BallPosition = 1
                    TimeOut = GetTimeOffClock(2, 5)
                    TakeTimeOff(TimeOut)
                    SendToPlayByPlay("BallUp")
                    LockerRoom.PlayFlag = "DetermineAction"
                Else
                    LockerRoom.PressStage = 1
                    RunPress()
                End If
            End If
        End If
    End Sub
End Class
