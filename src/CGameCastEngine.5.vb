' Runs part of the game-cast engine: a coach yelling at the referee, the rollover from one half or
' overtime period to the next, and the restart step that picks the next play routine. YellRef only
' sets the HomeTech or VisitorTech flag. RestartClockAllEvents later turns that flag into a
' technical foul, a possible ejection and free throws, then dispatches on CurrentPlay.PlayFlag.
' RunJumpBall, RestartClock and the rollover all write that flag or GameClock state for the next
' dispatch. All state lives in shared GameClock, Referee, CurrentPlay, roster arrays and the form
' controls.
Imports EVBEMEX.ModGlobal

Partial Public Class CGameCastEngine


#Region "Private Members"


    '*********************************************
    'This region holds all the Private Members
    'in the game cast engine
    '
    '*********************************************

    Private hcz As String

#End Region

#Region "Class Variables"


#End Region

#Region "Play Calling"

    ''' <summary>
    ''' Rolls the referee's reaction to a coach complaint for team 0 (home) or any other value
    ''' (visitor). It updates favor, shows a popup and may set a pending technical flag that
    ''' RestartClockAllEvents acts on at the next restart. Tolerance drops by 5 on every second
    ''' complaint from the same side, so repeated yelling lowers the warning threshold for both
    ''' teams.
    ''' </summary>
    Public Sub YellRef(ByVal intTeam As Integer)
        'Allows the user to yell at the ref(s)

        Dim blnGotTheCall As Boolean
        ' Home rolls 1 to 100 and visitor rolls 1 to 130. The visitor's wider range makes the
        ' "ignores" outcome (99 and up) far more likely for the visitor.
        Dim intRollYell As Integer

        ' Returning here leaves every referee counter and popup untouched.
        If GameType = 7 Then
            'No commentary in tourney game
            Exit Sub
        End If

        ' TimesWorked goes up by 10 per complaint and resets at 20, so the Tolerance cut happens
        ' on the 2nd, 4th, 6th complaint and so on.
        If intTeam = 0 Then
            'Home Team
            Referee.HomeTimesWorked = Referee.HomeTimesWorked + 10
            ' Checks for exactly 20, so any value other than 0 or 10 left in TimesWorked would
            ' skip this branch.
            If Referee.HomeTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.HomeTimesWorked = 0
            End If
            ' Example: with Tolerance 60 the warning threshold is Int(60/2) = 30. Rolls 1 to 29
            ' warn, 30 to 98 threaten, and 99 to 100 ignore.
            intRollYell = Int(100 * Rnd()) + 1
            ' If Tolerance/2 is 99 or more, every roll below it falls into this first branch.
            If intRollYell < Int(Referee.Tolerance / 2) Then
                'Give the home team a favor
                Referee.HomeFavor = Referee.HomeFavor - 2
                frmGameCast.labPopUp1.Text = teams(0).SchoolName & " - The referee sternly warns the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            ElseIf intRollYell < 99 Then
                'Call a technical foul on the home team
                Referee.HomeFavor = Referee.HomeFavor + Int(Rnd() * 7) - 3
                frmGameCast.labPopUp1.Text = teams(0).SchoolName & " - The referee threatens the coach!"
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                ' In the threaten branch, favor moves by Int(Rnd()*7) - 3, a random step from -3
                ' to +3.
                blnGotTheCall = True
            Else
                'No call and ignore the coach
                frmGameCast.labPopUp1.Text = teams(0).SchoolName & " - The referee ignores the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            End If

            ' The technical is only flagged while HomeTechs is 2 or less. The count is raised
            ' later, when RestartClockAllEvents processes the flag.
            If blnGotTheCall = True And Referee.HomeTechs <= 2 Then
                'Call a technical
                GameClock.HomeTech = True
            End If

        Else
            'Visitor
            Referee.VisitorTimesWorked = Referee.VisitorTimesWorked + 10
            ' Visitor side uses the same rules as the home side, with its own counter and a shared
            ' Tolerance.
            If Referee.VisitorTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.VisitorTimesWorked = 0
            End If
            ' Example: with Tolerance 60, visitor rolls 1 to 29 warn, 30 to 98 threaten, and 99 to
            ' 130 ignore. That is 32 of 130 outcomes.
            intRollYell = Int(130 * Rnd()) + 1
            If intRollYell < Int(Referee.Tolerance / 2) Then
                'Give the visitor team a favor
                Referee.VisitorFavor = Referee.VisitorFavor - 2
                frmGameCast.labPopUp1.Text = teams(1).SchoolName & " - The referee sternly warns the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            ElseIf intRollYell < 99 Then
                'Call a technical foul on the visitor team
                Referee.VisitorFavor = Referee.VisitorFavor + Int(Rnd() * 7) - 3
                frmGameCast.labPopUp1.Text = teams(1).SchoolName & " - The referee threatens the coach!"
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = True
            Else
                'No call and ignore the coach
                frmGameCast.labPopUp1.Text = teams(1).SchoolName & " - The referee ignores the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            End If

            ' As for home, the flag is left for RestartClockAllEvents to turn into a technical.
            If blnGotTheCall = True And Referee.VisitorTechs <= 2 Then
                'Call a technical
                GameClock.VisitorTech = True
            End If

        End If

    End Sub

#End Region

#Region "Precise Time Tracking"

    ''' <summary>
    ''' Ends the current half or overtime period. It stores both scores into the period slot of the
    ''' box score arrays, resets ball and foul state, advances Half and loads the new period's clock
    ''' and timeouts. It also flips the possession arrow, clears the strategy checkboxes, applies
    ''' endurance and energy effects, and finally runs CheckForSubs.
    ''' </summary>
    Private Sub UpdateHalfScore()
        'Updates the boxscore data by half
        'Since we call the checkingforsubs function 
        'every end of half, we know that we can update 
        'all of the boxscore data here.
        If GameClock.Half <= 2 Then
            ' Regulation slots are Half*5: half 1 is stored at index 5 and half 2 at index 10.
            GameClock.HomeScore(GameClock.Half * 5) = GameClock.ScoreHome
            GameClock.VisitorScore(GameClock.Half * 5) = GameClock.ScoreAway
            'Recalculate momentum
            If GameClock.Momentum > 2 Then
                ' Momentum is clamped to the range -2 to 2 only at the end of a regulation half,
                ' not after overtime periods.
                GameClock.Momentum = 2
            ElseIf GameClock.Momentum < -2 Then
                GameClock.Momentum = -2
            End If

        ElseIf GameClock.Half <= 7 Then
            ' Overtime periods map to Half+8, so Half 3 is stored at 11 and Half 7 at 15. Every
            ' later period also writes slot 15 below, overwriting the previous value.
            GameClock.HomeScore(GameClock.Half - 2 + 10) = GameClock.ScoreHome
            GameClock.VisitorScore(GameClock.Half - 2 + 10) = GameClock.ScoreAway
        Else
            GameClock.HomeScore(15) = GameClock.ScoreHome         'After 7 periods of play
            GameClock.VisitorScore(15) = GameClock.ScoreAway         'After 7 periods of play
        End If
        ' Every period starts dead-ball and out of bounds, with no timeout in progress.
        GameClock.IsDeadball = True
        GameClock.IsInbounds = False
        GameClock.IsTimeout = False
        GameClock.BallPosition = 1
        GameClock.BonusHome = False
        GameClock.BonusAway = False
        ' Half is advanced before the checks below, so they refer to the period about to start.
        GameClock.Half = GameClock.Half + 1
        ' Team fouls are cleared only when the new period is the second half. Overtime periods
        ' keep the second-half fouls, while the bonus flags above are cleared every period.
        If GameClock.Half <= 2 Then
            GameClock.TeamFoulsHome = 0
            GameClock.TeamFoulsAway = 0
        End If
        GameClock.ShotClock = 35
        If GameClock.Half <= 2 Then
            GameClock.Minutes = 20
            GameClock.Seconds = 0
            ' HSeconds holds the period length in seconds: 20 minutes is 1200.
            GameClock.HSeconds = 1200
            ' Only the second half caps the carried-over 30-second timeouts at 3. Overtime periods
            ' add one each instead.
            If GameClock.Half = 2 Then
                If GameClock.Home30sTimeOuts > 3 Then
                    'can only take three 30s Timeouts into the second half
                    GameClock.Home30sTimeOuts = 3
                End If
                If GameClock.Away30sTimeOuts > 3 Then
                    'can only take three 30s Timeouts into the second half
                    GameClock.Away30sTimeOuts = 3
                End If
            End If
        Else
            ' Overtime periods last 5 minutes (300 seconds).
            GameClock.Minutes = 5
            GameClock.Seconds = 0
            GameClock.HSeconds = 300
            GameClock.Home30sTimeOuts = GameClock.Home30sTimeOuts + 1
            'each team gets a free 30s Timeout in OT
            GameClock.Away30sTimeOuts = GameClock.Away30sTimeOuts + 1
            'each team gets a free 30s Timeout in OT
        End If

        ' The team the arrow points to gets the ball, and the arrow then points at the other team.
        ' Example: arrow 0 gives possession to 0, sets defenders to 1 and the arrow to 1.
        GameClock.Possession = GameClock.PossessionArrow
        If GameClock.PossessionArrow = 0 Then
            GameClock.PossessionArrow = 1
            GameClock.Defenders = 1
        Else
            GameClock.PossessionArrow = 0
            GameClock.Defenders = 0
        End If

        ' Strategy checkboxes for both teams are turned off at every period change.
        For intTeam As Integer = 0 To 1
            ShootThreesBoxes(intTeam).CheckState = CheckState.Unchecked
            FullCourtPressBoxes(intTeam).CheckState = CheckState.Unchecked
            IntFoulBoxes(intTeam).CheckState = CheckState.Unchecked
            ProtectLeadBoxes(intTeam).CheckState = CheckState.Unchecked
        Next intTeam

        For intTeam As Integer = 0 To 1
            For intPlayer As Integer = 1 To teams(intTeam).NumPlayers
                ' Half is already the new period here. After half 1 the test is 15 minutes played
                ' and after half 2 it is 30, measured on cumulative SecondsPlayed. Example: 1000
                ' seconds gives Int(16.7) = 16, which is at least 15, so the player loses 1
                ' endurance.
                If (Int((rosterPlayerStats(intTeam, intPlayer).SecondsPlayed / 60)) >= (15 * (GameClock.Half - 1))) Then
                    'Player played the entire (or most of a) quarter, subtract an extra point of endurance
                    rosterPlayers(intTeam, intPlayer).Rating_Endurance = rosterPlayers(intTeam, intPlayer).Rating_Endurance - 1

                End If
            Next intPlayer
        Next intTeam

        'Reset any 30s timeouts called in the previous END OF PERIOD
        TimeOutTeam = -1		'reset
        ' TimeOutTeam is set to -1 just before TimeOut runs, so no team is charged for this break.
        TimeOut()

        ' Energy is restored only at the start of the second half, never before overtime.
        ' Uninjured players go to 100, and injured players go to their Rating_MaxHealth.
        If (GameClock.Half = 2) Then
            'Start of the second half, so the players get their energy back
            For intIndex As Integer = 0 To 1
                For intPlayer As Integer = 1 To teams(intIndex).NumPlayers
                    If rosterPlayers(intIndex, intPlayer).InjuryID = 0 Then
                        'Player is NOT injured
                        rosterPlayers(intIndex, intPlayer).Rating_CurrentEnergy = 100
                    Else
                        'Player IS injured
                        rosterPlayers(intIndex, intPlayer).Rating_CurrentEnergy = rosterPlayers(intIndex, intPlayer).Rating_MaxHealth
                    End If
                Next intPlayer
            Next intIndex

            ' The same restore is applied to the five on-court slots of each team, so they match
            ' the roster values set above.
            For intIndex As Integer = 0 To 1
                For intX As Integer = 1 To 5
                    If courtPlayers(intIndex, intX).InjuryID = 0 Then
                        courtPlayers(intIndex, intX).Rating_CurrentEnergy = 100
                    Else
                        courtPlayers(intIndex, intX).Rating_CurrentEnergy = courtPlayers(intIndex, intX).Rating_MaxHealth
                    End If
                Next intX
            Next intIndex
        End If

        ' Substitutions are checked last, after the new period's clock, possession and energy are
        ' all set.
        Call CheckForSubs()

    End Sub

    ''' <summary>
    ''' Central restart step called whenever play resumes. A pending technical is handled first and
    ''' routes play to FreeThrows. A pending timeout runs TimeOut and stops there. Otherwise the
    ''' routine named in CurrentPlay.PlayFlag is called, and an unrecognized flag does nothing.
    ''' </summary>
    Private Sub RestartClockAllEvents()

        ' Home is tested before visitor with ElseIf, so if both flags are set only the home
        ' technical is processed in this call.
        If GameClock.HomeTech Then
            Call ProcessSound("whistle")
            frmGameCast.imgRef.Image = frmGameCast.imgRef_tech.Image
            frmGameCast.imgRef.Visible = True

            'Update the play by play
            frmGameCast.txtPBP.Text = "The ref has called a technical foul on " & TeamStrategy(0).CoachName & "."
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()

            'Update the top bar label
            frmTopBar.labPBP.Text = "Technical Foul - " & TeamStrategy(0).CoachName
            ' The previous possession is kept in HoldPosPoss before the visitor (team 1) is given
            ' the ball to shoot the technical.
            HoldPosPoss = GameClock.Possession
            GameClock.Possession = 1
            GameClock.Defenders = 0
            GameClock.IsDeadball = True
            GameClock.IsInbounds = False
            GameClock.IsTimeout = False
            GameClock.BallPosition = 1

            'Add the tech to the home team
            Referee.HomeTechs = Referee.HomeTechs + 1

            'Check if the team needs to eject the coach
            If Referee.HomeTechs = 2 Then
                'Eject the coach
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbNewLine & Referee.RefName & " has ejected " & TeamStrategy(0).CoachName & " from the game."
                frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                frmGameCast.txtPBP.ScrollToCaret()

                'Nofity the user if their coach was ejected
                If HomeControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbNewLine & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If

                'Change the control back to the computer and favor the non-ejected team 
                TeamStrategy(0).CoachName = CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(2)).GetFirstName() & " " & CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(2)).GetLastName()
                TeamStrategy(0).DefSkill = CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(2)).GetDefSkill(1)
                TeamStrategy(0).OffSkill = CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(2)).GetOffSkill(1)
                TeamStrategy(0).Temper = CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(2)).Temper
                TeamStrategy(0).CoachPhoto = CoachList.Item(TeamList.Item(teams(0).TeamID).GetCoachID(2)).GetCoachPhoto()
                ' The second home technical hands control to the computer and swaps in the coach
                ' found at GetCoachID(2). HomeFavor is set to -2 on the first or second technical,
                ' but is left unchanged for a third.
                HomeControl = 0
                Referee.HomeFavor = -2
            ElseIf Referee.HomeTechs < 2 Then
                'Favor the other team
                Referee.HomeFavor = -2
            End If

            ' Setting PlayFlag to "ShootTech" here makes the dispatch below call FreeThrows in
            ' this same pass, unless TimeOutFlag is set.
            HolddeFT = 2
            CurrentPlay.PlayFlag = "ShootTech"

        ElseIf GameClock.VisitorTech Then
            ' The visitor technical mirrors the home case: the ball goes to team 0 and defenders
            ' are set to 1.
            Call ProcessSound("whistle")
            frmGameCast.imgRef.Image = frmGameCast.imgRef_tech.Image
            frmGameCast.imgRef.Visible = True

            'Update the play by play
            frmGameCast.txtPBP.Text = "The ref has called a technical foul on " & TeamStrategy(1).CoachName & "."
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()

            'Update the top bar label
            frmTopBar.labPBP.Text = "Technical Foul - " & TeamStrategy(1).CoachName
            ' HoldPosPoss keeps the visitor-side possession so it can be restored after the
            ' technical shots.
            HoldPosPoss = GameClock.Possession
            GameClock.Possession = 0
            GameClock.Defenders = 1
            GameClock.IsDeadball = True
            GameClock.IsInbounds = False
            GameClock.IsTimeout = False
            GameClock.BallPosition = 1

            'Add the tech to the visitor team
            Referee.VisitorTechs = Referee.VisitorTechs + 1

            'Check if the team needs to eject the coach
            If Referee.VisitorTechs = 2 Then
                'Eject the coach
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbNewLine & Referee.RefName & " has ejected " & TeamStrategy(1).CoachName & " from the game."
                frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                frmGameCast.txtPBP.ScrollToCaret()

                'Nofity the user if their coach was ejected
                If VisitorControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbNewLine & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If

                'Change the control back to the computer
                TeamStrategy(1).CoachName = CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(2)).GetFirstName() & " " & CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(2)).GetLastName()
                TeamStrategy(1).DefSkill = CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(2)).GetDefSkill(1)
                TeamStrategy(1).OffSkill = CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(2)).GetOffSkill(1)
                TeamStrategy(1).Temper = CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(2)).Temper
                TeamStrategy(1).CoachPhoto = CoachList.Item(TeamList.Item(teams(1).TeamID).GetCoachID(2)).GetCoachPhoto()
                VisitorControl = 0
                Referee.VisitorFavor = -2
            ElseIf Referee.VisitorTechs < 2 Then
                'Just favor the other team
                Referee.VisitorFavor = -2
            End If

            ' HolddeFT is set to 2 and the flag routes to FreeThrows, the same as for a home
            ' technical.
            HolddeFT = 2
            CurrentPlay.PlayFlag = "ShootTech"
        End If

        ' A pending timeout takes precedence over every play flag, and the sub exits after TimeOut
        ' without dispatching.
        If TimeOutFlag Then
            ' During free throws only IsTimeout is set, so "ShootFreeThrow" stays in place and the
            ' shooter resumes after the break.
            If CurrentPlay.PlayFlag = "ShootFreeThrow" Then
                'If a player is shooting free throws let him shoot or
                'call a timeout 
                GameClock.IsTimeout = True
            Else
                ' Otherwise the next restart goes through RestartClock: IsNewPossession resets the
                ' shot clock and IsInbounds = False sends play to InboundBall.
                GameClock.IsNewPossession = True
                GameClock.IsInbounds = False
                GameClock.IsDeadball = True
                GameClock.IsTimeout = True
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
            TimeOut()
            Exit Sub
        ElseIf CurrentPlay.PlayFlag = "JumpBall" Then
            ' Each branch runs one step of the play. RunJumpBall and RestartClock set the next
            ' PlayFlag themselves for the following restart.
            RunJumpBall()
        ElseIf CurrentPlay.PlayFlag = "ContinuePossession" Then
            RestartClock()
        ElseIf CurrentPlay.PlayFlag = "InboundBall" Then
            InboundBall()
        ElseIf CurrentPlay.PlayFlag = "RunPress" Then
            RunPress()
        ElseIf CurrentPlay.PlayFlag = "BringBallUp" Then
            BringBallUp()
        ElseIf CurrentPlay.PlayFlag = "DetermineAction" Then
            DetermineAction()
        ElseIf CurrentPlay.PlayFlag = "DetermineAction2" Then
            DetermineAction2()
        ElseIf CurrentPlay.PlayFlag = "CarryOutAction" Then
            CarryOutAction()
        ElseIf CurrentPlay.PlayFlag = "ReboundBall" Then
            CalcRebounder()
        ElseIf CurrentPlay.PlayFlag = "ReboundBallFT" Then
            RebRedundancy()
        ElseIf CurrentPlay.PlayFlag = "ShootFreeThrow" Then
            StartingFreeThrow()
        ElseIf CurrentPlay.PlayFlag = "ShootTech" Then
            FreeThrows()
        ElseIf CurrentPlay.PlayFlag = "FastBreak" Then
            SetupFastBreakShot()
        ElseIf CurrentPlay.PlayFlag = "FastBreakShot" Then
            SetupGetFastBreakShot()
        ElseIf CurrentPlay.PlayFlag = "PassStealFastBreak" Then
            SetupInteriorFastBreakPass()
        End If


    End Sub

    ''' <summary>
    ''' Starts play with a jump ball. It takes the winner from GetJumpBall, points the arrow at the
    ''' loser, records starters in the first half and takes time off the clock. It then sets the
    ''' flag so the next restart goes to RestartClock, and enables timeout buttons only for a
    ''' human-controlled team in possession.
    ''' </summary>
    Private Sub RunJumpBall()

        ' The ball is put in bounds at once, so RestartClock will skip InboundBall after the jump.
        GameClock.IsNewPossession = True
        GameClock.BasketScored = False
        GameClock.IsInbounds = True
        GameClock.IsDeadball = False
        GameClock.IsTimeout = False
        GameClock.IsStartOfGame = False

        Dim intCoach As Short

        'Set Possession
        Dim intTeam As Short = GetJumpBall(0, 1)
        ' The arrow goes to the team that lost the tip. Example: team 0 wins, so the arrow and
        ' defenders both become 1.
        GameClock.Possession = intTeam
        If intTeam = 0 Then
            GameClock.PossessionArrow = 1
            GameClock.Defenders = 1
        Else
            GameClock.PossessionArrow = 0
            GameClock.Defenders = 0
        End If

        Dim insTimeToTakeOff As Short

        'Set home, away games started and initialize other variables
        If GameClock.Half = 1 Then
            ' Only a first-half jump ball marks the five on-court players as starters, each
            ' storing its slot 1 to 5 as its starting position.
            For intCoach = 0 To 1
                For intPlayer As Short = 1 To 5
                    courtPlayerStats(intCoach, intPlayer).GamesStarted = 1
                    courtPlayerStats(intCoach, intPlayer).StartingPosition = intPlayer
                Next intPlayer
            Next intCoach
        End If

        ' Slot 1 of the winning team holds the ball. BallPosition 1 is not 0, so RestartClock
        ' routes to DetermineAction rather than BringBallUp.
        GameClock.PlayerWithBall = 1
        GameClock.BallPosition = 1
        ' The time the tip takes comes from GetTimeOffClock(1, 2) and is subtracted through
        ' TakeTimeOff.
        insTimeToTakeOff = GetTimeOffClock(1, 2)
        Call TakeTimeOff(insTimeToTakeOff)
        CurrentPlay.PlayFlag = "ContinuePossession"

        ' With possession 0 the arrow points to team 1, so imgArrow1 is shown and imgArrow0 is
        ' hidden.
        If GameClock.Possession = 0 Then
            frmTopBar.imgArrow1.Visible = True
            frmTopBar.imgArrow0.Visible = False
        Else
            frmTopBar.imgArrow0.Visible = True
            frmTopBar.imgArrow1.Visible = False
        End If

        ' Only the team in possession can have enabled timeout buttons, and only when a human
        ' controls it and it has timeouts of that kind left. The other team's buttons are always
        ' disabled here.
        If intTeam = 0 Then
            'Home Controlled
            If HomeControl = 1 Then
                'Human Control
                If GameClock.HomeFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout0.Enabled = True
                Else
                    frmTopBar.butFullTimeout0.Enabled = False
                End If
                If GameClock.Home30sTimeOuts > 0 Then
                    frmTopBar.but30Timeout0.Enabled = True
                Else
                    frmTopBar.but30Timeout0.Enabled = False
                End If
            Else
                'Computer Control
                frmTopBar.butFullTimeout0.Enabled = False
                frmTopBar.but30Timeout0.Enabled = False
            End If
            frmTopBar.butFullTimeout1.Enabled = False
            frmTopBar.but30Timeout1.Enabled = False
        Else
            'Visitor
            If VisitorControl = 1 Then
                'Human Control
                If GameClock.AwayFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout1.Enabled = True
                Else
                    frmTopBar.butFullTimeout1.Enabled = False
                End If
                If GameClock.Away30sTimeOuts > 0 Then
                    frmTopBar.but30Timeout1.Enabled = True
                Else
                    frmTopBar.but30Timeout1.Enabled = False
                End If
            Else
                'Computer Control
                frmTopBar.butFullTimeout1.Enabled = False
                frmTopBar.but30Timeout1.Enabled = False
            End If
            frmTopBar.butFullTimeout0.Enabled = False
            frmTopBar.but30Timeout0.Enabled = False
        End If

        ' The jump-ball text is posted after possession and buttons are settled.
        Call doPlayText("JumpBall")

        ' hcz is set to "JumpBall" after every jump ball.
        hcz = "JumpBall"
    End Sub

    ''' <summary>
    ''' Clears per-play state before a play resumes, starts a new possession if one is pending, and
    ''' then chooses the next PlayFlag from the ball state. Unlike NewPossession, it leaves
    ''' CurrentPlay.SecondChance and the possession itself unchanged.
    ''' </summary>
    Private Sub RestartClock()

        'Basic Play Variables
        CurrentPlay.PlayerDecision = ""
        ' These resets match the list in NewPossession, so a restart never carries a pass target,
        ' foul or pending timeout into the next play.
        CurrentPlay.DesiredLocation = ""
        CurrentPlay.PlayResult = ""
        CurrentPlay.PassTarget = 0
        CurrentPlay.IsShootingFoul = False
        CurrentPlay.FoulShotsLeft = 0
        CurrentPlay.PassesNeeded = 0
        CurrentPlay.NewPlayStarted = True
        CurrentPlay.PassedOffDrive = False
        CurrentPlay.PassedOffDouble = False
        CurrentPlay.MadeRightPass = False
        GameClock.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1		'reset

        ' ResetShotClock and StartPossession run only when a possession change or timeout has set
        ' IsNewPossession.
        If GameClock.IsNewPossession Then
            ResetShotClock()
            StartPossession()
        End If

        'Decide where the play continues
        If Not GameClock.IsInbounds Then
            ' The check order matters: an out-of-bounds ball is inbounded first, and a ball at
            ' position 0 is then brought up. Any other position goes straight to DetermineAction.
            CurrentPlay.PlayFlag = "InboundBall"
        ElseIf GameClock.BallPosition = 0 Then
            CurrentPlay.PlayFlag = "BringBallUp"
        Else
            CurrentPlay.PlayFlag = "DetermineAction"
        End If

    End Sub

    ''' <summary>
    ''' Hands the ball to the other team and clears all per-play state. The ball is set to position
    ''' 0 and is taken out of bounds after a made basket. Timeout buttons are then enabled only for
    ''' a human team that now has the ball.
    ''' </summary>
    Private Sub NewPossession()

        Dim intIndex As Short

        ' Wait timers are restarted and substitutions are checked before the swap, with the ball
        ' already at position 0.
        Call RestartWaitTimers()
        ' BallPosition 0 makes RestartClock choose BringBallUp once the ball is in bounds.
        GameClock.BallPosition = 0
        GameClock.PotentialAssistBy = 0
        Call CheckForSubs()

        'Switch possession
        intIndex = GameClock.Possession      'this is here to prevent a bug where the 
        'possession is switched twice due to the call to
        'checkforsubs.
        GameClock.Possession = GameClock.Defenders
        ' The swap uses the Possession value saved after CheckForSubs. Example: possession 0 and
        ' defenders 1 become possession 1 and defenders 0.
        GameClock.Defenders = intIndex
        GameClock.IsNewPossession = True
        ' A non-scoring change, such as a rebound or steal, keeps IsInbounds as it was. Only a
        ' made basket forces an inbound.
        GameClock.TimeOffClock = 0

        'If the ball is out of bounds then bring the ball back in bounds
        If GameClock.BasketScored Then
            'If team scored then bring ball back in bounds
            GameClock.IsInbounds = False
        End If

        'Basic Play Variables
        CurrentPlay.PlayerDecision = ""
        ' SecondChance is cleared here as well as the fields RestartClock clears, so a new
        ' possession never starts as a second chance.
        CurrentPlay.DesiredLocation = ""
        CurrentPlay.PlayResult = ""
        CurrentPlay.PassTarget = 0
        CurrentPlay.IsShootingFoul = False
        CurrentPlay.FoulShotsLeft = 0
        CurrentPlay.PassesNeeded = 0
        CurrentPlay.NewPlayStarted = True
        CurrentPlay.PassedOffDrive = False
        CurrentPlay.PassedOffDouble = False
        CurrentPlay.SecondChance = False
        CurrentPlay.MadeRightPass = False
        GameClock.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1		'reset

        'Return the buttons back to normal if player is human controlled
        If HomeControl = 1 And GameClock.Possession = 0 Then
            ' The home buttons are enabled only when home is human-controlled and now has the
            ' ball. Each button depends on its own remaining count.
            If GameClock.HomeFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout0.Enabled = True
            Else
                frmTopBar.butFullTimeout0.Enabled = False
            End If
            If GameClock.Home30sTimeOuts > 0 Then
                frmTopBar.but30Timeout0.Enabled = True
            Else
                frmTopBar.but30Timeout0.Enabled = False
            End If
        Else
            frmTopBar.butFullTimeout0.Enabled = False
            frmTopBar.but30Timeout0.Enabled = False
        End If

        ' The visitor buttons follow the same rule for team 1. Every other case disables both
        ' buttons.
        If VisitorControl = 1 And GameClock.Possession = 1 Then
            If GameClock.AwayFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout1.Enabled = True
            Else
                frmTopBar.butFullTimeout1.Enabled = False
            End If
            If GameClock.Away30sTimeOuts > 0 Then
                frmTopBar.but30Timeout1.Enabled = True
            Else
                frmTopBar.but30Timeout1.Enabled = False
            End If
        Else
            frmTopBar.butFullTimeout1.Enabled = False
            frmTopBar.but30Timeout1.Enabled = False
        End If

    End Sub

#End Region

End Class
