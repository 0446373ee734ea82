Imports EVBEMEX.ModGlobal

Partial Public Class CGameCastEngine


#Region "Private Members"


    '*********************************************
    'This region holds all the Private Members
    'in the game cast engine
    '
    '*********************************************

    Private hcy As Short
    Private hcz As String
    Private hdd As Short

#End Region

#Region "Class Variables"


#End Region

#Region "Play Calling"

    Public Sub YellRef(ByVal intTeam As Integer)
        'Allows the user to yell at the ref(s)

        Dim blnGotTheCall As Boolean
        Dim intRollYell As Integer

        ' Exiting here leaves every referee counter and favor untouched, so yelling has no effect
        ' at all in this game type.
        If GameType = 7 Then
            'No commentary in tourney game
            Exit Sub
        End If

        If intTeam = 0 Then
            'Home Team
            heh.HomeTimesWorked = heh.HomeTimesWorked + 10
            ' Each yell adds 10, so every second yell reaches 20, costs 5 Tolerance and restarts
            ' the count. A lower Tolerance shrinks the warning band, so repeated yelling makes a
            ' technical more likely.
            If heh.HomeTimesWorked = 20 Then
                heh.Tolerance = heh.Tolerance - 5
                heh.HomeTimesWorked = 0
            End If
            intRollYell = Int(100 * Rnd()) + 1
            ' Worked example at Tolerance 50, where the threshold is 25. Rolls 1 to 24 only warn
            ' (24%), rolls 25 to 98 threaten and flag a technical (74%), and rolls 99 and 100 are
            ' ignored.
            If intRollYell < Int(heh.Tolerance / 2) Then
                'Give the home team a favor
                heh.HomeFavor = heh.HomeFavor - 2
                frmGameCast.labPopUp1.Text = hee(0).SchoolName & " - The referee sternly warns the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & hee(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            ElseIf intRollYell < 99 Then
                'Call a technical foul on the home team
                heh.HomeFavor = heh.HomeFavor + Int(Rnd() * 7) - 3
                frmGameCast.labPopUp1.Text = hee(0).SchoolName & " - The referee threatens the coach!"
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & hee(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = True
            Else
                'No call and ignore the coach
                frmGameCast.labPopUp1.Text = hee(0).SchoolName & " - The referee ignores the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & hee(0).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            End If

            ' The flag is set only while the team has at most 2 technicals recorded.
            If blnGotTheCall = True And heh.HomeTechs <= 2 Then
                'Call a technical
                hei.HomeTech = True
            End If

        Else
            'Visitor
            heh.VisitorTimesWorked = heh.VisitorTimesWorked + 10
            If heh.VisitorTimesWorked = 20 Then
                heh.Tolerance = heh.Tolerance - 5
                heh.VisitorTimesWorked = 0
            End If
            ' The visitor roll runs 1 to 130 while the home roll runs 1 to 100, against the same
            ' thresholds. Rolls 99 to 130 are ignored, which is 32 of 130 outcomes (about 25%) for
            ' the visitor against 2 of 100 for home.
            intRollYell = Int(130 * Rnd()) + 1
            If intRollYell < Int(heh.Tolerance / 2) Then
                'Give the visitor team a favor
                heh.VisitorFavor = heh.VisitorFavor - 2
                frmGameCast.labPopUp1.Text = hee(1).SchoolName & " - The referee sternly warns the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & hee(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            ElseIf intRollYell < 99 Then
                'Call a technical foul on the visitor team
                heh.VisitorFavor = heh.VisitorFavor + Int(Rnd() * 7) - 3
                frmGameCast.labPopUp1.Text = hee(1).SchoolName & " - The referee threatens the coach!"
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & hee(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = True
            Else
                'No call and ignore the coach
                frmGameCast.labPopUp1.Text = hee(1).SchoolName & " - The referee ignores the coach."
                frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & hee(1).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
                blnGotTheCall = False
            End If

            If blnGotTheCall = True And heh.VisitorTechs <= 2 Then
                'Call a technical
                hei.VisitorTech = True
            End If

        End If

    End Sub

#End Region

#Region "Precise Time Tracking"

    Private Sub UpdateHalfScore()
        'Updates the boxscore data by half
        'Since we call the checkingforsubs function 
        'every end of half, we know that we can update 
        'all of the boxscore data here.
        If hei.Half <= 2 Then
            ' Regulation halves write slots 5 and 10. Overtime periods 3 to 7 write slots 11 to 15
            ' (Half - 2 + 10), and any later period overwrites slot 15, so both score arrays must
            ' hold index 15.
            hei.HomeScore(hei.Half * 5) = hei.ScoreHome
            hei.VisitorScore(hei.Half * 5) = hei.ScoreAway
            'Recalculate momentum
            If hei.Momentum > 2 Then
                hei.Momentum = 2
            ElseIf hei.Momentum < -2 Then
                hei.Momentum = -2
            End If

        ElseIf hei.Half <= 7 Then
            hei.HomeScore(hei.Half - 2 + 10) = hei.ScoreHome
            hei.VisitorScore(hei.Half - 2 + 10) = hei.ScoreAway
        Else
            hei.HomeScore(15) = hei.ScoreHome         'After 7 periods of play
            hei.VisitorScore(15) = hei.ScoreAway         'After 7 periods of play
        End If
        hei.IsDeadball = True
        hei.IsInbounds = False
        hei.IsTimeout = False
        hei.BallPosition = 1
        hei.BonusHome = False
        hei.BonusAway = False
        ' Half is advanced here, so every check below refers to the period about to start.
        hei.Half = hei.Half + 1
        ' Team fouls are cleared only going into the second half; in overtime the count carries
        ' on, while the bonus flags above are cleared every period.
        If hei.Half <= 2 Then
            hei.TeamFoulsHome = 0
            hei.TeamFoulsAway = 0
        End If
        hei.ShotClock = 35
        If hei.Half <= 2 Then
            hei.Minutes = 20
            hei.Seconds = 0
            hei.HSeconds = 1200
            If hei.Half = 2 Then
                If hei.Home30sTimeOuts > 3 Then
                    'can only take three 30s Timeouts into the second half
                    hei.Home30sTimeOuts = 3
                End If
                If hei.Away30sTimeOuts > 3 Then
                    'can only take three 30s Timeouts into the second half
                    hei.Away30sTimeOuts = 3
                End If
            End If
        Else
            hei.Minutes = 5
            hei.Seconds = 0
            hei.HSeconds = 300
            ' Overtime adds one 30s timeout per team on top of whatever is left.
            hei.Home30sTimeOuts = hei.Home30sTimeOuts + 1
            'each team gets a free 30s Timeout in OT
            hei.Away30sTimeOuts = hei.Away30sTimeOuts + 1
            'each team gets a free 30s Timeout in OT
        End If

        ' Worked example: with the arrow at 0, team 0 gets the ball, the arrow flips to 1 and team
        ' 1 defends. Possession and Defenders always end up on different teams.
        hei.Possession = hei.PossessionArrow
        If hei.PossessionArrow = 0 Then
            hei.PossessionArrow = 1
            hei.Defenders = 1
        Else
            hei.PossessionArrow = 0
            hei.Defenders = 0
        End If

        For intTeam As Integer = 0 To 1
            hfb(intTeam).CheckState = CheckState.Unchecked
            hfc(intTeam).CheckState = CheckState.Unchecked
            hfa(intTeam).CheckState = CheckState.Unchecked
            hfd(intTeam).CheckState = CheckState.Unchecked
        Next intTeam

        For intTeam As Integer = 0 To 1
            For intPlayer As Integer = 1 To hee(intTeam).NumPlayers
                ' SecondsPlayed is read as whole minutes, and Half already holds the new period.
                ' The bar is therefore 15 minutes per completed period: 15 after the first half,
                ' 30 after regulation, 45 after the first overtime. For example, 899 seconds gives
                ' 14 and costs nothing.
                If (Int((hej(intTeam, intPlayer).SecondsPlayed / 60)) >= (15 * (hei.Half - 1))) Then
                    'Player played the entire (or most of a) quarter, subtract an extra point of endurance
                    hef(intTeam, intPlayer).Rating_Endurance = hef(intTeam, intPlayer).Rating_Endurance - 1

                End If
            Next intPlayer
        Next intTeam

        'Reset any 30s timeouts called in the previous END OF PERIOD
        TimeOutTeam = -1		'reset
        TimeOut()

        If (hei.Half = 2) Then
            'Start of the second half, so the players get their energy back
            For intIndex As Integer = 0 To 1
                For intPlayer As Integer = 1 To hee(intIndex).NumPlayers
                    If hef(intIndex, intPlayer).InjuryID = 0 Then
                        'Player is NOT injured
                        hef(intIndex, intPlayer).Rating_CurrentEnergy = 100
                    Else
                        'Player IS injured
                        hef(intIndex, intPlayer).Rating_CurrentEnergy = hef(intIndex, intPlayer).Rating_MaxHealth
                    End If
                Next intPlayer
            Next intIndex

            ' The same energy rule is applied to slots 1 to 5 of hec.
            For intIndex As Integer = 0 To 1
                For intX As Integer = 1 To 5
                    If hec(intIndex, intX).InjuryID = 0 Then
                        hec(intIndex, intX).Rating_CurrentEnergy = 100
                    Else
                        hec(intIndex, intX).Rating_CurrentEnergy = hec(intIndex, intX).Rating_MaxHealth
                    End If
                Next intX
            Next intIndex
        End If

        ' Called last, after the period change and the energy reset above.
        Call CheckForSubs()

    End Sub

    Private Sub RestartClockAllEvents()

        ' Only one technical is handled per call. If both flags are set, the home one is taken and
        ' VisitorTech is not touched here.
        If hei.HomeTech Then
            Call RefWhistle("whistle")
            frmGameCast.imgRef.Image = frmGameCast.imgRef_tech.Image
            frmGameCast.imgRef.Visible = True

            'Update the play by play
            frmGameCast.txtPBP.Text = "The ref has called a technical foul on " & heg(0).CoachName & "."
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()

            'Update the top bar label
            frmTopBar.labPBP.Text = "Technical Foul - " & heg(0).CoachName
            ' hcy keeps the possession held before the technical; the visitor (team 1) gets the
            ' ball to shoot it.
            hcy = hei.Possession
            hei.Possession = 1
            hei.Defenders = 0
            hei.IsDeadball = True
            hei.IsInbounds = False
            hei.IsTimeout = False
            hei.BallPosition = 1

            'Add the tech to the home team
            heh.HomeTechs = heh.HomeTechs + 1

            'Check if the team needs to eject the coach
            If heh.HomeTechs = 2 Then
                'Eject the coach
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbNewLine & heh.RefName & " has ejected " & heg(0).CoachName & " from the game."
                frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                frmGameCast.txtPBP.ScrollToCaret()

                'Nofity the user if their coach was ejected
                If HomeControl = 1 Then
                    ' This check runs before HomeControl is cleared below, so only a human coach
                    ' sees the message.
                    MsgBox("ATTENTION : You have been ejected from the game." & vbNewLine & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If

                'Change the control back to the computer and favor the non-ejected team 
                heg(0).CoachName = CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(2)).GetFirstName() & " " & CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(2)).GetLastName()
                ' Ejection happens at exactly two technicals. The coach from GetCoachID(2) takes
                ' over and HomeControl drops to 0, so the computer runs the team for the rest of
                ' the game. A count above 2 matches neither branch and leaves HomeFavor unchanged.
                heg(0).DefSkill = CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(2)).GetDefSkill(1)
                heg(0).OffSkill = CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(2)).GetOffSkill(1)
                heg(0).Temper = CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(2)).Temper
                heg(0).CoachPhoto = CoachList.Item(TeamList.Item(hee(0).TeamID).GetCoachID(2)).GetCoachPhoto()
                HomeControl = 0
                heh.HomeFavor = -2
            ElseIf heh.HomeTechs < 2 Then
                'Favor the other team
                heh.HomeFavor = -2
            End If

            hdd = 2
            B7AAA.PlayFlag = "ShootTech"

        ElseIf hei.VisitorTech Then
            Call RefWhistle("whistle")
            frmGameCast.imgRef.Image = frmGameCast.imgRef_tech.Image
            frmGameCast.imgRef.Visible = True

            'Update the play by play
            frmGameCast.txtPBP.Text = "The ref has called a technical foul on " & heg(1).CoachName & "."
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()

            'Update the top bar label
            frmTopBar.labPBP.Text = "Technical Foul - " & heg(1).CoachName
            ' This mirrors the home branch: a visitor technical gives the home team (0) the ball.
            hcy = hei.Possession
            hei.Possession = 0
            hei.Defenders = 1
            hei.IsDeadball = True
            hei.IsInbounds = False
            hei.IsTimeout = False
            hei.BallPosition = 1

            'Add the tech to the visitor team
            heh.VisitorTechs = heh.VisitorTechs + 1

            'Check if the team needs to eject the coach
            If heh.VisitorTechs = 2 Then
                'Eject the coach
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbNewLine & heh.RefName & " has ejected " & heg(1).CoachName & " from the game."
                frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                frmGameCast.txtPBP.ScrollToCaret()

                'Nofity the user if their coach was ejected
                If VisitorControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbNewLine & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If

                'Change the control back to the computer
                heg(1).CoachName = CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(2)).GetFirstName() & " " & CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(2)).GetLastName()
                ' This mirrors the home ejection; VisitorControl drops to 0 below.
                heg(1).DefSkill = CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(2)).GetDefSkill(1)
                heg(1).OffSkill = CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(2)).GetOffSkill(1)
                heg(1).Temper = CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(2)).Temper
                heg(1).CoachPhoto = CoachList.Item(TeamList.Item(hee(1).TeamID).GetCoachID(2)).GetCoachPhoto()
                VisitorControl = 0
                heh.VisitorFavor = -2
            ElseIf heh.VisitorTechs < 2 Then
                'Just favor the other team
                heh.VisitorFavor = -2
            End If

            hdd = 2
            B7AAA.PlayFlag = "ShootTech"
        End If

        ' A pending timeout takes priority over the PlayFlag dispatch. The routine exits after
        ' TimeOut(), so no play step runs on this call.
        If TimeOutFlag Then
            ' A free-throw shooter keeps PlayFlag, so shooting resumes after the timeout. Any
            ' other play is reset to a dead ball that restarts through ContinuePossession.
            If B7AAA.PlayFlag = "ShootFreeThrow" Then
                'If a player is shooting free throws let him shoot or
                'call a timeout 
                hei.IsTimeout = True
            Else
                hei.IsNewPossession = True
                hei.IsInbounds = False
                hei.IsDeadball = True
                hei.IsTimeout = True
                B7AAA.PlayFlag = "ContinuePossession"
            End If
            TimeOut()
            Exit Sub
        ElseIf B7AAA.PlayFlag = "JumpBall" Then
            RunJumpBall()
        ElseIf B7AAA.PlayFlag = "ContinuePossession" Then
            RestartClock()
        ElseIf B7AAA.PlayFlag = "InboundBall" Then
            InboundBall()
        ElseIf B7AAA.PlayFlag = "RunPress" Then
            RunPress()
        ElseIf B7AAA.PlayFlag = "BringBallUp" Then
            BringBallUp()
        ElseIf B7AAA.PlayFlag = "DetermineAction" Then
            DetermineAction()
        ElseIf B7AAA.PlayFlag = "DetermineAction2" Then
            DetermineAction2()
        ElseIf B7AAA.PlayFlag = "CarryOutAction" Then
            CarryOutAction()
        ElseIf B7AAA.PlayFlag = "ReboundBall" Then
            ReboundBall()
        ElseIf B7AAA.PlayFlag = "ReboundBallFT" Then
            ReboundBallFT()
        ElseIf B7AAA.PlayFlag = "ShootFreeThrow" Then
            ShootFreeThrow()
        ElseIf B7AAA.PlayFlag = "ShootTech" Then
            ShootTech()
        ElseIf B7AAA.PlayFlag = "FastBreak" Then
            StartFastBreak()
        ElseIf B7AAA.PlayFlag = "FastBreakShot" Then
            FastBreakShoot()
        ElseIf B7AAA.PlayFlag = "PassStealFastBreak" Then
            PassStealFastBreak()
        End If


    End Sub

    Private Sub RunJumpBall()

        hei.IsNewPossession = True
        hei.BasketScored = False
        hei.IsInbounds = True
        hei.IsDeadball = False
        hei.IsTimeout = False
        hei.IsStartOfGame = False

        Dim intCoach As Short

        'Set Possession
        Dim intTeam As Short = GetJumpBall(0, 1)
        ' GetJumpBall returns the winning team; the possession arrow goes to the loser for the
        ' next alternating possession.
        hei.Possession = intTeam
        If intTeam = 0 Then
            hei.PossessionArrow = 1
            hei.Defenders = 1
        Else
            hei.PossessionArrow = 0
            hei.Defenders = 0
        End If

        Dim insTimeToTakeOff As Short

        'Set home, away games started and initialize other variables
        If hei.Half = 1 Then
            ' Only the opening tip records starters: slots 1 to 5 of each team get a game started
            ' and their slot number as starting position.
            For intCoach = 0 To 1
                For intPlayer As Short = 1 To 5
                    hed(intCoach, intPlayer).GamesStarted = 1
                    hed(intCoach, intPlayer).StartingPosition = intPlayer
                Next intPlayer
            Next intCoach
        End If

        hei.PlayerWithBall = 1
        hei.BallPosition = 1
        insTimeToTakeOff = GetTimeOffClock(1, 2)
        Call TakeTimeOff(insTimeToTakeOff)
        B7AAA.PlayFlag = "ContinuePossession"

        ' The arrow image shown belongs to the team holding the possession arrow, not the team
        ' with the ball.
        If hei.Possession = 0 Then
            frmTopBar.imgArrow1.Visible = True
            frmTopBar.imgArrow0.Visible = False
        Else
            frmTopBar.imgArrow0.Visible = True
            frmTopBar.imgArrow1.Visible = False
        End If

        ' Only the winner's timeout buttons can be enabled, and only for a human coach with that
        ' timeout type left. The other team's pair is always disabled.
        If intTeam = 0 Then
            'Home Controlled
            If HomeControl = 1 Then
                'Human Control
                If hei.HomeFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout0.Enabled = True
                Else
                    frmTopBar.butFullTimeout0.Enabled = False
                End If
                If hei.Home30sTimeOuts > 0 Then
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
                If hei.AwayFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout1.Enabled = True
                Else
                    frmTopBar.butFullTimeout1.Enabled = False
                End If
                If hei.Away30sTimeOuts > 0 Then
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

        Call RefSignal("JumpBall")

        hcz = "JumpBall"
    End Sub

    ''' <summary>
    ''' Clears the same per-play fields as NewPossession except SecondChance, which survives a clock
    ''' restart.
    ''' </summary>
    Private Sub RestartClock()

        'Basic Play Variables
        B7AAA.PlayerDecision = ""
        B7AAA.DesiredLocation = ""
        B7AAA.PlayResult = ""
        B7AAA.PassTarget = 0
        B7AAA.IsShootingFoul = False
        B7AAA.FoulShotsLeft = 0
        B7AAA.PassesNeeded = 0
        B7AAA.NewPlayStarted = True
        B7AAA.PassedOffDrive = False
        B7AAA.PassedOffDouble = False
        B7AAA.MadeRightPass = False
        hei.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1		'reset

        ' BeginPossession runs before the routing below.
        If hei.IsNewPossession Then
            BeginPossession()
        End If

        'Decide where the play continues
        If Not hei.IsInbounds Then
            ' Out of bounds is checked first, so an inbound pass always comes before BringBallUp
            ' or DetermineAction.
            B7AAA.PlayFlag = "InboundBall"
        ElseIf hei.BallPosition = 0 Then
            B7AAA.PlayFlag = "BringBallUp"
        Else
            B7AAA.PlayFlag = "DetermineAction"
        End If

    End Sub

    ''' <summary>
    ''' Hands the ball to the defending team and resets the per-play state for the new possession.
    ''' </summary>
    Private Sub NewPossession()

        Dim intIndex As Short

        Call RestartWaitTimers()
        hei.BallPosition = 0
        hei.PotentialAssistBy = 0
        Call CheckForDeadballSubs()

        'Switch possession
        intIndex = hei.Possession      'this is here to prevent a bug where the 
        'possession is switched twice due to the call to
        'checkforsubs.
        hei.Possession = hei.Defenders
        hei.Defenders = intIndex
        hei.IsNewPossession = True
        ' Below, IsInbounds is cleared only after a made basket; otherwise the value from the
        ' previous play stands.
        hei.TimeOffClock = 0

        'If the ball is out of bounds then bring the ball back in bounds
        If hei.BasketScored Then
            'If team scored then bring ball back in bounds
            hei.IsInbounds = False
        End If

        'Basic Play Variables
        B7AAA.PlayerDecision = ""
        B7AAA.DesiredLocation = ""
        B7AAA.PlayResult = ""
        B7AAA.PassTarget = 0
        B7AAA.IsShootingFoul = False
        B7AAA.FoulShotsLeft = 0
        B7AAA.PassesNeeded = 0
        B7AAA.NewPlayStarted = True
        B7AAA.PassedOffDrive = False
        B7AAA.PassedOffDouble = False
        B7AAA.SecondChance = False
        B7AAA.MadeRightPass = False
        hei.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1		'reset

        'Return the buttons back to normal if player is human controlled
        If HomeControl = 1 And hei.Possession = 0 Then
            If hei.HomeFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout0.Enabled = True
            Else
                frmTopBar.butFullTimeout0.Enabled = False
            End If
            If hei.Home30sTimeOuts > 0 Then
                frmTopBar.but30Timeout0.Enabled = True
            Else
                frmTopBar.but30Timeout0.Enabled = False
            End If
        Else
            frmTopBar.butFullTimeout0.Enabled = False
            frmTopBar.but30Timeout0.Enabled = False
        End If

        If VisitorControl = 1 And hei.Possession = 1 Then
            If hei.AwayFullTimeOuts > 0 Then
                frmTopBar.butFullTimeout1.Enabled = True
            Else
                frmTopBar.butFullTimeout1.Enabled = False
            End If
            If hei.Away30sTimeOuts > 0 Then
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
