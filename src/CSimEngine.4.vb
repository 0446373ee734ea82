' Runs the possession flow of a simulated basketball game as a state machine keyed on
' CurrentPlay.PlayFlag. Each SimulatePlay call first enforces any pending technical foul, then
' runs one step, and that step writes the flag the next call will follow. A typical route is
' JumpBall, then NewPossession (which calls StartPossession while IsNewPossession is set), then
' InboundBall and BringBallUp while the ball is not yet up, then DetermineAction. EndPossession
' hands the ball over and EndHalf resets the clock, fouls, timeouts and possession between
' periods. YellRef raises the HomeTech or VisitorTech flags that SimulatePlay acts on, and all
' steps share GameStatus, CurrentPlay, GameReferee and the team, player and on-court arrays.
Partial Public Class CSimEngine
    ''' <summary>
    ''' Set True when BringBallUp takes its after-score branch and False when it takes its normal
    ''' branch, so it records which route the last bring-up used.
    ''' </summary>
    Private BallUpAfterScore As Boolean
    ''' <summary>
    ''' Has the specified team's coach yell at the ref, which may draw a technical foul.
    ''' </summary>
    ''' <param name="intTeam">The Id of the team whose coach yells (0 for home, 1 for away).</param>
    Sub YellRef(ByVal intTeam As Short)
        'Determines whether a technical foul is called

        Dim i As Short
        Dim TechCalled As Boolean

        ' When GameType is 7 the coach's yelling has no effect at all: no counters, tolerance or
        ' favor change.
        If GameType = 7 Then Exit Sub
        If intTeam = 0 Then
            ' Each yell adds 10, so starting from 0 every second yell reaches 20, which lowers the
            ' referee's Tolerance by 5 and restarts the count; repeated yelling makes later yells
            ' more likely to draw a technical.
            GameReferee.HomeTimesWorked += 10
            If GameReferee.HomeTimesWorked = 20 Then
                GameReferee.Tolerance -= 5
                GameReferee.HomeTimesWorked = 0
            End If
            ' Roll is 1 to 100. Example with Tolerance 60: the threshold is 30, so rolls 1–29 only
            ' cost 2 favor with no technical, rolls 30–98 draw a technical, and rolls 99–100 do
            ' nothing.
            i = Int(100 * Rnd()) + 1
            If i < Int(GameReferee.Tolerance / 2) Then
                GameReferee.HomeFavor -= 2
                TechCalled = False
            ElseIf i < 99 Then
                ' Int(Rnd() * 7) - 3 yields a whole number from -3 to +3, so a technical can move
                ' the referee's favor either way.
                GameReferee.HomeFavor += Int(Rnd() * 7) - 3
                TechCalled = True
            Else
                TechCalled = False
            End If
            ' The flag is raised only while the team has at most 2 technicals; SimulatePlay reads
            ' it on its next call and charges the technical there.
            If TechCalled = True And GameReferee.HomeTechs <= 2 Then GameStatus.HomeTech = True
        Else
            GameReferee.VisitorTimesWorked += 10
            If GameReferee.VisitorTimesWorked = 20 Then
                GameReferee.Tolerance -= 5
                GameReferee.VisitorTimesWorked = 0
            End If
            ' The visitor roll runs to 130 instead of 100, so 32 of the 130 outcomes (99–130) fall
            ' in the no-technical branch, against 2 of 100 for the home side.
            i = Int(130 * Rnd()) + 1
            If i < Int(GameReferee.Tolerance / 2) Then
                GameReferee.VisitorFavor -= 2
                TechCalled = False
            ElseIf i < 99 Then
                GameReferee.VisitorFavor += Int(Rnd() * 7) - 3
                TechCalled = True
            Else
                TechCalled = False
            End If
            If TechCalled = True And GameReferee.VisitorTechs <= 2 Then GameStatus.VisitorTech = True
        End If
    End Sub
    Private Sub EndHalf()
        'Ends the half

        If GameStatus.Half <= 2 Then
            ' Scores at the end of regulation halves are stored at index 5 (half 1) and 10 (half
            ' 2), while overtimes 3–7 map to Half + 8, giving indexes 11–15.
            GameStatus.HomeScore(GameStatus.Half * 5) = GameStatus.ScoreHome
            GameStatus.VisitorScore(GameStatus.Half * 5) = GameStatus.ScoreAway
            ' Momentum is clamped to the range -2 to +2 only when a regulation half ends, never
            ' after an overtime.
            If GameStatus.Momentum > 2 Then
                GameStatus.Momentum = 2
            ElseIf GameStatus.Momentum < -2 Then
                GameStatus.Momentum = -2
            End If
        ElseIf GameStatus.Half <= 7 Then
            GameStatus.HomeScore(GameStatus.Half - 2 + 10) = GameStatus.ScoreHome
            GameStatus.VisitorScore(GameStatus.Half - 2 + 10) = GameStatus.ScoreAway
        Else
            ' Any period after the fifth overtime writes to index 15 as well, overwriting the
            ' previous value there.
            GameStatus.HomeScore(15) = GameStatus.ScoreHome
            GameStatus.VisitorScore(15) = GameStatus.ScoreAway
        End If

        ' Every new period starts from a dead ball that has not been inbounded, with BallPosition
        ' set to 1 and both bonus flags cleared.
        GameStatus.IsDeadball = True
        GameStatus.IsInbounds = False
        GameStatus.IsTimeout = False
        GameStatus.BallPosition = 1
        GameStatus.BonusHome = False
        GameStatus.BonusAway = False
        GameStatus.Half += 1
        ' The test runs after Half was incremented, so team fouls are reset only when moving into
        ' the second half; they carry over into overtime.
        If GameStatus.Half <= 2 Then
            GameStatus.TeamFoulsHome = 0
            GameStatus.TeamFoulsAway = 0
        End If
        GameStatus.ShotClock = 35
        If GameStatus.Half <= 2 Then
            GameStatus.Minutes = 20
            GameStatus.Seconds = 0
            ' HSeconds holds the period length in seconds: 1200 for a 20-minute half, 300 for a
            ' 5-minute overtime.
            GameStatus.HSeconds = 1200
            If GameStatus.Half = 2 Then
                'In 2nd half - cap 30s timeouts at 3
                If GameStatus.Home30sTimeOuts > 3 Then GameStatus.Home30sTimeOuts = 3
                If GameStatus.Away30sTimeOuts > 3 Then GameStatus.Away30sTimeOuts = 3
            End If
        Else
            GameStatus.Minutes = 5
            GameStatus.Seconds = 0
            GameStatus.HSeconds = 300
            GameStatus.Home30sTimeOuts += 1 'In OT - add a 30s timeout
            GameStatus.Away30sTimeOuts += 1
        End If
        ' The team named by the arrow gets the ball, then the arrow flips to the other team, which
        ' also becomes the defense. Example: arrow 0 gives possession to team 0, sets the arrow to
        ' 1 and makes team 1 defend.
        GameStatus.Possession = GameStatus.PossessionArrow 'At the end of each half, alternate possession
        If GameStatus.PossessionArrow = 0 Then
            GameStatus.PossessionArrow = 1
            GameStatus.Defenders = 1
        Else
            GameStatus.PossessionArrow = 0
            GameStatus.Defenders = 0
        End If

        Dim j As Short
        Dim i As Short

        ' Clears each team's shot-strategy state so that late-period choices do not carry into the
        ' next period.
        For j = 0 To 1
            GameTeams(j).TwoForOne = 0
            GameTeams(j).ShootThrees = 0
            GameTeams(j).LastShot = 0
            GameTeams(j).TwoForOne = 0
        Next j

        For j = 0 To 1
            For i = 1 To GameTeams(j).NumPlayers
                ' Half is already the new period, so after the first half the limit is 15 minutes
                ' played and after the second it is 30; any player at or above it loses 1
                ' endurance point on the GamePlayers entry.
                If Int(GamePlayerStats(j, i).SecondsPlayed / 60) >= 15 * (GameStatus.Half - 1) Then
                    GamePlayers(j, i).Rating_Endurance -= 1
                End If
            Next i
        Next j
        ' TimeOutTeam is cleared before AddTimeOuts runs, so no team is credited with the break
        ' between periods.
        TimeOutTeam = -1
        AddTimeOuts()

        ' Energy is restored only going into the second half, not before overtime: 100 for healthy
        ' players, capped at Rating_MaxHealth for injured ones.
        If GameStatus.Half = 2 Then 'Before the 2nd half, restore the players' energy
            For j = 0 To 1
                For i = 1 To GameTeams(j).NumPlayers
                    If GamePlayers(j, i).InjuryID = 0 Then
                        GamePlayers(j, i).Rating_CurrentEnergy = 100
                    Else
                        GamePlayers(j, i).Rating_CurrentEnergy = GamePlayers(j, i).Rating_MaxHealth
                    End If
                Next i
            Next j

            ' The same restore is applied to the five OnCourt slots, so both the roster entries
            ' and the on-court entries read the new energy.
            For j = 0 To 1
                For i = 1 To 5
                    If OnCourt(j, i).InjuryID = 0 Then
                        OnCourt(j, i).Rating_CurrentEnergy = 100
                    Else
                        OnCourt(j, i).Rating_CurrentEnergy = OnCourt(j, i).Rating_MaxHealth
                    End If
                Next i
            Next j
        End If

        ' Runs after energy and endurance are updated, so substitution choices see the new values.
        CheckForSubs()
    End Sub
    Private Sub SimulatePlay()
        'Enforces a technical foul, then runs the next step of play

        If GameStatus.HomeTech = True Then
            GameLog.WriteLine("The ref has called a technical foul on " & GameCoaches(0).CoachName & ".")
            ' The possession at the time of the technical is kept in SavedPossession, and the ball
            ' goes to the visitors for the technical shots.
            SavedPossession = GameStatus.Possession
            GameStatus.Possession = 1
            GameStatus.Defenders = 0
            GameStatus.IsDeadball = True
            GameStatus.IsInbounds = False
            GameStatus.IsTimeout = False
            GameStatus.BallPosition = 1
            GameReferee.HomeTechs += 1
            ' A second technical ejects the coach, who is replaced for the rest of the game by the
            ' team's coach returned from GetCoachID(2), with HomeControl reset to 0.
            If GameReferee.HomeTechs = 2 Then
                GameLog.WriteLine(GameReferee.RefName & " has ejected " & GameCoaches(0).CoachName & " from the game.")
                GameCoaches(0).CoachName = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(0).TeamID).GetCoachID(2)).GetFirstName() & " " & modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(0).TeamID).GetCoachID(2)).GetLastName()
                GameCoaches(0).DefSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(0).TeamID).GetCoachID(2)).GetDefSkill(1)
                GameCoaches(0).OffSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(0).TeamID).GetCoachID(2)).GetOffSkill(1)
                GameCoaches(0).Temper = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(0).TeamID).GetCoachID(2)).Temper
                GameCoaches(0).CoachPhoto = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(0).TeamID).GetCoachID(2)).GetCoachPhoto()
                HomeControl = 0
                GameReferee.HomeFavor = -2
            ElseIf GameReferee.HomeTechs < 2 Then
                GameReferee.HomeFavor = -2
            End If
            ' Both branches award two technical shots and send the next step to ShootTech.
            TechShots = 2
            CurrentPlay.PlayFlag = "ShootTech"
        ElseIf GameStatus.VisitorTech = True Then
            GameLog.WriteLine("The ref has called a technical foul on " & GameCoaches(1).CoachName & ".")
            SavedPossession = GameStatus.Possession
            GameStatus.Possession = 0
            GameStatus.Defenders = 1
            GameStatus.IsDeadball = True
            GameStatus.IsInbounds = False
            GameStatus.IsTimeout = False
            GameStatus.BallPosition = 1
            GameReferee.VisitorTechs += 1
            If GameReferee.VisitorTechs = 2 Then
                GameLog.WriteLine(GameReferee.RefName & " has ejected " & GameCoaches(1).CoachName & " from the game.")
                GameCoaches(1).CoachName = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(1).TeamID).GetCoachID(2)).GetFirstName() & " " & modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(1).TeamID).GetCoachID(2)).GetLastName()
                GameCoaches(1).DefSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(1).TeamID).GetCoachID(2)).GetDefSkill(1)
                GameCoaches(1).OffSkill = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(1).TeamID).GetCoachID(2)).GetOffSkill(1)
                GameCoaches(1).Temper = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(1).TeamID).GetCoachID(2)).Temper
                GameCoaches(1).CoachPhoto = modGlobal.CoachList.Item(modGlobal.TeamList.Item(GameTeams(1).TeamID).GetCoachID(2)).GetCoachPhoto()
                VisitorControl = 0
                GameReferee.VisitorFavor = -2
            ElseIf GameReferee.VisitorTechs < 2 Then
                GameReferee.VisitorFavor = -2
            End If
            TechShots = 2
            CurrentPlay.PlayFlag = "ShootTech"
        End If

        ' A pending timeout ends the step without running the dispatch below. During free throws
        ' only IsTimeout is set so the shots continue; otherwise the play is abandoned and
        ' restarts as a dead-ball new possession through ContinuePossession.
        If TimeOutFlag = True Then
            'If call a time out, start a new possession but with the coach of the team calling set to control
            If CurrentPlay.PlayFlag = "ShootFreeThrow" Then
                GameStatus.IsTimeout = True
            Else
                GameStatus.IsNewPossession = True
                GameStatus.IsInbounds = False
                GameStatus.IsDeadball = True
                GameStatus.IsTimeout = True
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
            AddTimeOuts()
            Exit Sub 'End any previous play
        End If

        'Go through the flow of gameplay
        If CurrentPlay.PlayFlag = "JumpBall" Then
            JumpBall()
        ElseIf CurrentPlay.PlayFlag = "ContinuePossession" Then
            NewPossession()
        ElseIf CurrentPlay.PlayFlag = "InboundBall" Then
            InboundBall()
        ElseIf CurrentPlay.PlayFlag = "RunPress" Then
            RunPressDefense()
        ElseIf CurrentPlay.PlayFlag = "BringBallUp" Then
            BringBallUp()
        ElseIf CurrentPlay.PlayFlag = "DetermineAction" Then
            DetermineAction()
        ElseIf CurrentPlay.PlayFlag = "DetermineAction2" Then
            DetermineAction2()
        ElseIf CurrentPlay.PlayFlag = "CarryOutAction" Then
            Carryout()
        ElseIf CurrentPlay.PlayFlag = "ReboundBall" Then
            DoRebound()
        ElseIf CurrentPlay.PlayFlag = "ReboundBallFT" Then
            ReboundBallFT()
        ElseIf CurrentPlay.PlayFlag = "ShootFreeThrow" Then
            ShootFreeThrow()
        ElseIf CurrentPlay.PlayFlag = "ShootTech" Then
            ShootTech()
        ElseIf CurrentPlay.PlayFlag = "FastBreak" Then
            FastBreak()
        ElseIf CurrentPlay.PlayFlag = "FastBreakShot" Then
            FastBreakShot()
        ElseIf CurrentPlay.PlayFlag = "PassStealFastBreak" Then
            PassStealFastBreak()
        End If
    End Sub
    Private Sub JumpBall()
        Dim intJump As Short

        GameStatus.IsNewPossession = True
        GameStatus.BasketScored = False
        GameStatus.IsInbounds = True
        GameStatus.IsDeadball = False
        GameStatus.IsTimeout = False
        GameStatus.IsStartOfGame = False
        ' GetJumpBall returns the winning team (0 or 1), which takes possession, while the arrow
        ' and the defense go to the other team, so the next alternating possession belongs to the
        ' jump loser.
        intJump = GetJumpBall(0, 1) 'Jump is determined
        GameStatus.Possession = intJump 'Switch jump ball team to possession team
        If intJump = 0 Then 'Change players in the grid (possession and non)
            GameStatus.PossessionArrow = 1
            GameStatus.Defenders = 1
        Else
            GameStatus.PossessionArrow = 0
            GameStatus.Defenders = 0
        End If

        Dim j As Short

        Dim intTeam As Short
        ' Only the opening tip records the five players on court as starters, with their slot
        ' number as starting position.
        If GameStatus.Half = 1 Then
            For intTeam = 0 To 1
                For j = 1 To 5
                    OnCourtStats(intTeam, j).GamesStarted = 1
                    OnCourtStats(intTeam, j).StartingPosition = j
                Next j
            Next intTeam
        End If
        ' After the tip the ball is already in play and up the court, so NewPossession sends it
        ' straight to DetermineAction rather than to an inbound.
        GameStatus.PlayerWithBall = 1
        GameStatus.BallPosition = 1
        j = GetTimeOffClock(1, 2)
        TakeTimeOff(j)
        CurrentPlay.PlayFlag = "ContinuePossession"
        WriteGameLogPhrase("JumpBall")
    End Sub
    Private Sub NewPossession()
        'Allows the ball handler to decide what to do based on the teams decisions and abilities

        CurrentPlay.PlayerDecision = "" 'Clear any leftover decision
        CurrentPlay.DesiredLocation = ""
        CurrentPlay.PlayResult = ""
        CurrentPlay.PassTarget = 0
        CurrentPlay.IsShootingFoul = False
        CurrentPlay.FoulShotsLeft = 0
        CurrentPlay.PassesNeeded = 0
        CurrentPlay.NewPlayStarted = True
        CurrentPlay.PassedOffDrive = False 'Clear if pass to shooter off-driver or off-doubler
        CurrentPlay.PassedOffDouble = False
        CurrentPlay.MadeRightPass = False
        GameStatus.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1

        ' StartPossession runs only once per possession, because it clears IsNewPossession, so
        ' later ContinuePossession steps in the same possession skip it.
        If GameStatus.IsNewPossession = True Then
            StartPossession() 'Draws the new defensive set, changes offensive strategy
        End If
        ' Routing order matters: a ball not yet inbounded goes to InboundBall, an inbounded ball
        ' with BallPosition 0 still needs bringing up, and anything else is ready for an action.
        If GameStatus.IsInbounds = False Then
            CurrentPlay.PlayFlag = "InboundBall"
        ElseIf GameStatus.BallPosition = 0 Then
            CurrentPlay.PlayFlag = "BringBallUp"
        Else
            CurrentPlay.PlayFlag = "DetermineAction"
        End If
    End Sub
    Private Sub EndPossession()
        ' The scoreboard update and the injury check run while Possession still names the team
        ' that just had the ball.
        UpdateScoreboard()

        GameStatus.BallPosition = 0
        GameStatus.PotentialAssistBy = 0
        CheckForInjury()

        ' Swaps the offensive and defensive teams through a temporary value.
        Dim intTeam As Short = GameStatus.Possession
        GameStatus.Possession = GameStatus.Defenders
        GameStatus.Defenders = intTeam

        GameStatus.IsNewPossession = True
        GameStatus.TimeOffClock = 0
        SetShotClock()

        ' After a made basket the next possession must start with an inbound; otherwise IsInbounds
        ' is left as it was. BasketScored is left set here, and InboundBall and BringBallUp read
        ' it later.
        If GameStatus.BasketScored = True Then
            GameStatus.IsInbounds = False
        End If

        CurrentPlay.PlayerDecision = "" 'Clear any leftover decision
        CurrentPlay.DesiredLocation = ""
        CurrentPlay.PlayResult = ""
        CurrentPlay.PassTarget = 0
        CurrentPlay.IsShootingFoul = False
        CurrentPlay.FoulShotsLeft = 0
        CurrentPlay.PassesNeeded = 0
        CurrentPlay.NewPlayStarted = True
        CurrentPlay.PassedOffDrive = False 'Clear if pass to shooter off-driver or off-doubler
        CurrentPlay.PassedOffDouble = False
        ' Unlike NewPossession, this reset also clears SecondChance, so second-chance state never
        ' crosses a change of possession.
        CurrentPlay.SecondChance = False
        CurrentPlay.MadeRightPass = False
        GameStatus.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1
    End Sub
    Private Sub StartPossession()
        'Sets up a new possession by deciding on offensive/defensive schemes and adding to the GameLog

        Dim TimeOut As Short

        CurrentPlay.NewPlayStarted = True
        GameStatus.IsDeadball = False

        ' The defensive set is chosen before the offensive choices below and before the log line,
        ' so pressure, pace and offensive set are picked with it already in place.
        CurrentPlay.DefenseSet = GetDefenseSet()
        If GameStatus.Half = 1 Then
            ' Each possession logs a line such as "Away 40, Home 38 - 7:05, 2nd Half", with
            ' seconds padded to two digits.
            GameLog.WriteLine("" & GameTeams(1).SchoolName & " " & GameStatus.ScoreAway & ", " _
                & GameTeams(0).SchoolName & " " & GameStatus.ScoreHome & " - " & GameStatus.Minutes _
                & ":" & Format(GameStatus.Seconds, "00") & ", 1st Half")
        ElseIf GameStatus.Half = 2 Then
            GameLog.WriteLine("" & GameTeams(1).SchoolName & " " & GameStatus.ScoreAway & ", " _
                & GameTeams(0).SchoolName & " " & GameStatus.ScoreHome & " - " & GameStatus.Minutes _
                & ":" & Format(GameStatus.Seconds, "00") & ", 2nd Half")
        Else
            GameLog.WriteLine("" & GameTeams(1).SchoolName & " " & GameStatus.ScoreAway & ", " _
                & GameTeams(0).SchoolName & " " & GameStatus.ScoreHome & " - " & GameStatus.Minutes _
                & ":" & Format(GameStatus.Seconds, "00") & ", Overtime")
        End If
        CurrentPlay.DefensePressure = GetDefensePressure()
        CurrentPlay.OffensePace = GetOffensePace()
        ' With under 30 seconds left in the period the pace is forced to 4, whatever
        ' GetOffensePace chose.
        If GameStatus.Minutes = 0 And GameStatus.Seconds < 30 Then CurrentPlay.OffensePace = 4
        CurrentPlay.OffenseSet = GetOffenseSet()
        GameStatus.IsNewPossession = False

        'Takes time off the clock based on the offensive pace (only with 25s or more on the shot clock)
        If GameStatus.ShotClock >= 25 And GameStatus.Minutes >= 1 Then
            If CurrentPlay.OffensePace = 1 Then
                TimeOut = Int(5 * Rnd()) + 4
            ElseIf CurrentPlay.OffensePace = 2 Then
                TimeOut = Int(5 * Rnd()) + 3
            ElseIf CurrentPlay.OffensePace = 3 Then
                TimeOut = Int(4 * Rnd()) + 3
            ElseIf CurrentPlay.OffensePace = 4 Then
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

        ' Slot 1 receives the inbound by default; a called play can move the ball to the slot
        ' whose PlayerID matches the first called player, and if several match the last one wins.
        GameStatus.PlayerWithBall = 1
        TimeOut = GetTimeOffClock(1, 1)
        TakeTimeOff(TimeOut)
        GameStatus.IsInbounds = True
        GameStatus.IsDeadball = False

        'If a specific play is called, the called player gets the ball
        If CurrentPlay.SpecificPlay = True Then
            For counter = 1 To 5
                If OnCourt(GameStatus.Possession, counter).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(1) Then GameStatus.PlayerWithBall = counter
            Next counter
        End If

        OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches += 1
        If GameStatus.BallPosition = 0 Then
            'Against a press, the receiver is picked by ball handling
            If CurrentPlay.DefenseSet >= 6 Then
                GameStatus.BasketScored = True
                turnover = 0
                ' Slot 1's handling counts double. Example: both rated 60 gives 120 and 60, a
                ' total of 180, so slot 1 gets Int(120 / 180 * 100) = 66 and slot 2 gets 34, and a
                ' roll of 1–66 picks slot 1.
                intInbound(1) = OnCourt(GameStatus.Possession, 1).Rating_Handling * 2
                intInbound(2) = OnCourt(GameStatus.Possession, 2).Rating_Handling
                turnover = intInbound(1) + intInbound(2)
                ' A zero or negative total is raised to 1 so the division cannot fail; with both
                ' ratings 0 slot 1 then gets 0 and the roll always picks slot 2.
                If turnover <= 0 Then turnover = 1
                intInbound(1) = Int(intInbound(1) / turnover * 100)
                intInbound(2) = 100 - intInbound(1)
                counter = Int(100 * Rnd()) + 1
                If counter <= intInbound(1) Then
                    GameStatus.PlayerWithBall = 1
                Else
                    GameStatus.PlayerWithBall = 2
                End If
            End If
            CurrentPlay.PlayFlag = "BringBallUp"
        Else
            ' An inbound with the ball already up (a frontcourt inbound) skips the bring-up step
            ' entirely.
            GameStatus.BallPosition = 1
            CurrentPlay.PlayFlag = "DetermineAction"
        End If
        WriteGameLogPhrase("Inbound")
    End Sub
    Private Sub BringBallUp()
        'Brings the ball up the court after the inbound

        Dim TimeOut As Short
        Dim turnover As Short

        ' BasketScored False means a normal bring-up: the ball is advanced, possibly via an outlet
        ' pass, and the play returns through NewPossession, which routes to DetermineAction
        ' because the ball is now inbounded and up.
        If GameStatus.BasketScored = False Then
            BallUpAfterScore = False
            GameStatus.BallPosition = 1
            TimeOut = GetTimeOffClock(2, 4)
            TakeTimeOff(TimeOut)
            turnover = GetOutlet()
            ' GetOutlet returns the on-court slot that receives the ball; when it is the current
            ' holder no pass is logged.
            If GameStatus.PlayerWithBall = turnover Then
                WriteGameLogPhrase("BallUp") 'If the outlet goes to the same player that inbounds, don't "list" him in play by play
            Else
                ' The passer is set as potential assister only so the Outlet log phrase can name
                ' him, then cleared, so the outlet itself never counts toward an assist.
                GameStatus.PotentialAssistBy = GameStatus.PlayerWithBall
                GameStatus.PlayerWithBall = turnover
                WriteGameLogPhrase("Outlet")
                GameStatus.PotentialAssistBy = 0
                ' The offensive set is redrawn only after an outlet pass changes the ball handler.
                CurrentPlay.OffenseSet = GetOffenseSet()
            End If

            CurrentPlay.PlayFlag = "ContinuePossession"
            OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches += 1 'Add 1 touch
        Else
            ' After-score branch: BasketScored is cleared here so it cannot steer later steps.
            ' Without a press the ball goes up and straight to DetermineAction; with a press the
            ' first press stage is run at once within this same step.
            BallUpAfterScore = True
            GameStatus.BasketScored = False
            If GameStatus.BallPosition = 0 Then
                If CurrentPlay.DefenseSet < 6 Then
                    GameStatus.BallPosition = 1
                    TimeOut = GetTimeOffClock(2, 5)
                    TakeTimeOff(TimeOut)
                    WriteGameLogPhrase("BallUp")
                    CurrentPlay.PlayFlag = "DetermineAction"
                Else
                    CurrentPlay.PressStage = 1
                    RunPressDefense()
                End If
            End If
        End If
    End Sub
End Class
