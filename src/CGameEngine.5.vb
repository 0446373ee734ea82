#Region "Imports"

Imports EVBEMEX.modGlobal
Imports System.Math

#End Region

Partial Public Class CGameEngine
    '***SCRIPTED OUTCOMES VARIABLES***
    Private iOldPossessionTeam As Short
    Private sGameAction As String
    Private iInGameScript As Short
    Private oaOldTeamStats(,) As CTeamOffenseStats
    Private oaStatTeam(,) As CPlayerPerformance
    Private oaTeam() As CTeam
    Private oaTeamStats(,) As CTeamOffenseStats
    Private oaTeamCoach() As CCoach
    Private oRefereeInfo As CRefereeInfo
    Private oGameResults As CGameResults
    Private oaGameStats(,) As CPlayerPerformance
    Private oPlayInfo As CPlayInfo

    '***PLAYFLOW VARIABLES***
    'TRUE if coach wants a timeout
    'SET to team who wants timeout, -1 = both

    Dim homebox() As CheckBox
    Dim awaybox() As CheckBox
    Dim homebox_ft() As CheckBox
    Dim awaybox_ft() As CheckBox

#Region "Exchange: Used to exchange values with other forms"

    ''' <summary>
    ''' The coach works the referee (intTeam 0 = home, any other value = visitor). Each call bumps
    ''' the work count, then a roll decides a warning (favor -1), consideration (favor +1) or
    ''' nothing. The tech is only flagged here; HandleReferee calls it.
    ''' </summary>
    Public Sub WorkRef(ByVal intTeam As Integer)
        Dim intModNumber As Integer

        ' Game type 7 skips the referee entirely: no count, favor, tolerance or tech change.
        If GameType = 7 Then
            Exit Sub
        End If

        'if home team worked
        If intTeam = 0 Then
            oRefereeInfo.HomeTimesWorked = oRefereeInfo.HomeTimesWorked + 1
            ' WorkRef adds 1 and YellRef adds 10 to this same counter. Tolerance drops by 5 only
            ' when the count lands exactly on 20, and the counter then restarts at 0.
            If oRefereeInfo.HomeTimesWorked = 20 Then
                oRefereeInfo.Tolerance = oRefereeInfo.Tolerance - 5
                oRefereeInfo.HomeTimesWorked = 0
            End If
            ' The roll is 1..100. With Tolerance 70, a roll of 71..100 warns (30%), 1..9 (below
            ' Int(70/7) = 10) sways the referee (9%), and the rest is ignored. Lower tolerance
            ' makes warnings likelier.
            intModNumber = Int(100 * Rnd()) + 1
            If intModNumber > oRefereeInfo.Tolerance Then
                oRefereeInfo.HomeFavor = oRefereeInfo.HomeFavor - 1
                frmGameScreen.labPopUp1.Text = oaTeam(0).SchoolName & " - The referee warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            ElseIf intModNumber < Int(oRefereeInfo.Tolerance / 7) Then
                oRefereeInfo.HomeFavor = oRefereeInfo.HomeFavor + 1
                frmGameScreen.labPopUp1.Text = oaTeam(0).SchoolName & " - The referee considers the complaint."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            Else
                frmGameScreen.labPopUp1.Text = oaTeam(0).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If

            ' A favor of -8 or worse flags a technical, as long as the team has at most 2 techs so
            ' far.
            If oRefereeInfo.HomeFavor <= -8 And oRefereeInfo.HomeTechs <= 2 Then
                oGameResults.HomeTech = True
            End If

        Else
            'visitor is working the ref
            oRefereeInfo.VisitorTimesWorked = oRefereeInfo.VisitorTimesWorked + 1
            If oRefereeInfo.VisitorTimesWorked = 20 Then
                oRefereeInfo.Tolerance = oRefereeInfo.Tolerance - 5
                oRefereeInfo.VisitorTimesWorked = 0
            End If
            ' The visitor roll runs 1..130, so with Tolerance 70 the visitor is warned 60 times in
            ' 130, against 30 in 100 for home.
            intModNumber = Int(130 * Rnd()) + 1
            If intModNumber > oRefereeInfo.Tolerance Then
                oRefereeInfo.VisitorFavor = oRefereeInfo.VisitorFavor - 1
                frmGameScreen.labPopUp1.Text = oaTeam(1).SchoolName & " - The referee warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            ElseIf intModNumber < Int(oRefereeInfo.Tolerance / 7) Then
                oRefereeInfo.VisitorFavor = oRefereeInfo.VisitorFavor + 1
                frmGameScreen.labPopUp1.Text = oaTeam(1).SchoolName & " - The referee considers the complaint."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            Else
                frmGameScreen.labPopUp1.Text = oaTeam(1).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If

            If oRefereeInfo.VisitorFavor <= -8 And oRefereeInfo.VisitorTechs <= 2 Then
                oGameResults.VisitorTech = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Yelling adds 10 to the work count and, on most rolls, flags a technical. It has the same
    ''' game type 7 exit as WorkRef.
    ''' </summary>
    Public Sub YellRef(ByVal intTeam As Integer)
        Dim intRandomNum As Integer
        Dim blnTech As Boolean

        If GameType = 7 Then
            Exit Sub
        End If

        'if home team worked
        If intTeam = 0 Then
            oRefereeInfo.HomeTimesWorked = oRefereeInfo.HomeTimesWorked + 10
            If oRefereeInfo.HomeTimesWorked = 20 Then
                oRefereeInfo.Tolerance = oRefereeInfo.Tolerance - 5
                oRefereeInfo.HomeTimesWorked = 0
            End If
            ' With Tolerance 70 the home roll gives 1..34 a stern warning (favor -2, no tech),
            ' 35..98 a threat with a tech flagged, and 99..100 nothing.
            intRandomNum = Int(100 * Rnd()) + 1
            If intRandomNum < Int(oRefereeInfo.Tolerance / 2) Then
                oRefereeInfo.HomeFavor = oRefereeInfo.HomeFavor - 2
                frmGameScreen.labPopUp1.Text = oaTeam(0).SchoolName & " - The referee sternly warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            ElseIf intRandomNum < 99 Then
                ' Int(Rnd() * 7) is 0..6, so the favor moves by -3..+3 on a threat.
                oRefereeInfo.HomeFavor = oRefereeInfo.HomeFavor + Int(Rnd() * 7) - 3
                frmGameScreen.labPopUp1.Text = oaTeam(0).SchoolName & " - The referee threatens the coach!"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = True
            Else
                frmGameScreen.labPopUp1.Text = oaTeam(0).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            End If

            If blnTech = True And oRefereeInfo.HomeTechs <= 2 Then
                oGameResults.HomeTech = True
            End If

        Else

            'visitor is working the ref
            oRefereeInfo.VisitorTimesWorked = oRefereeInfo.VisitorTimesWorked + 10
            If oRefereeInfo.VisitorTimesWorked = 20 Then
                oRefereeInfo.Tolerance = oRefereeInfo.Tolerance - 5
                oRefereeInfo.VisitorTimesWorked = 0
            End If
            ' The visitor roll runs 1..130, so every roll of 99 or above (32 in 130) is ignored,
            ' and the stern-warning band is a smaller share than for home.
            intRandomNum = Int(130 * Rnd()) + 1
            If intRandomNum < Int(oRefereeInfo.Tolerance / 2) Then
                oRefereeInfo.VisitorFavor = oRefereeInfo.VisitorFavor - 2
                frmGameScreen.labPopUp1.Text = oaTeam(1).SchoolName & " - The referee sternly warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            ElseIf intRandomNum < 99 Then
                oRefereeInfo.VisitorFavor = oRefereeInfo.VisitorFavor + Int(Rnd() * 7) - 3
                frmGameScreen.labPopUp1.Text = oaTeam(1).SchoolName & " - The referee threatens the coach!"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = True
            Else
                frmGameScreen.labPopUp1.Text = oaTeam(1).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & oaTeam(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            End If

            If blnTech = True And oRefereeInfo.VisitorTechs <= 2 Then
                oGameResults.VisitorTech = True
            End If
        End If 'End Visitor

    End Sub

    Private Sub StartNewHalf()
        If oGameResults.Half <= 2 Then
            ' Regulation halves store the running score at index 5 (after half 1) and 10 (after
            ' half 2). Momentum is clamped to -2..2 only here; overtime carries it as it is.
            oGameResults.HomeScore(oGameResults.Half * 5) = oGameResults.ScoreHome
            oGameResults.VisitorScore(oGameResults.Half * 5) = oGameResults.ScoreAway
            If oGameResults.Momentum > 2 Then
                oGameResults.Momentum = 2
            ElseIf oGameResults.Momentum < -2 Then
                oGameResults.Momentum = -2
            End If
        ElseIf oGameResults.Half <= 7 Then
            ' Overtime periods 3 to 7 store their score at indices 11 to 15. Any later overtime
            ' keeps overwriting index 15.
            oGameResults.HomeScore(oGameResults.Half - 2 + 10) = oGameResults.ScoreHome
            oGameResults.VisitorScore(oGameResults.Half - 2 + 10) = oGameResults.ScoreAway
        Else
            oGameResults.HomeScore(15) = oGameResults.ScoreHome
            oGameResults.VisitorScore(15) = oGameResults.ScoreAway
        End If

        oGameResults.IsDeadball = True
        oGameResults.IsInbounds = False
        oGameResults.IsTimeout = False
        oGameResults.BallPosition = 1
        ' Bonus flags clear every period, even though overtime keeps the team foul totals.
        oGameResults.BonusHome = False
        oGameResults.BonusAway = False

        oGameResults.Half = oGameResults.Half + 1

        ' Team fouls are cleared only when the new period is a regulation half. Overtime keeps the
        ' second-half totals.
        If oGameResults.Half <= 2 Then
            oGameResults.TeamFoulsHome = 0
            oGameResults.TeamFoulsAway = 0
        End If
        oGameResults.ShotClock = 35
        If oGameResults.Half <= 2 Then
            oGameResults.Minutes = 20
            oGameResults.Seconds = 0
            ' HSeconds holds the period length in seconds: 20 minutes = 1200, overtime 5 minutes =
            ' 300.
            oGameResults.HSeconds = 1200
            ' Entering the second half caps 30-second timeouts at 3. Each overtime adds one to
            ' whatever is left.
            If oGameResults.Half = 2 Then
                If oGameResults.Home30sTimeOuts > 3 Then oGameResults.Home30sTimeOuts = 3
                If oGameResults.Away30sTimeOuts > 3 Then oGameResults.Away30sTimeOuts = 3
            End If
        Else
            oGameResults.Minutes = 5
            oGameResults.Seconds = 0
            oGameResults.HSeconds = 300
            oGameResults.Home30sTimeOuts = oGameResults.Home30sTimeOuts + 1
            oGameResults.Away30sTimeOuts = oGameResults.Away30sTimeOuts + 1
        End If

        ' Alternating possession: the team named by the arrow takes the ball, the arrow flips to
        ' the other team, and that team defends.
        oGameResults.Possession = oGameResults.PossessionArrow
        If oGameResults.PossessionArrow = 0 Then
            oGameResults.PossessionArrow = 1
            oGameResults.Defenders = 1
        Else
            oGameResults.PossessionArrow = 0
            oGameResults.Defenders = 0
        End If

        Dim a As Integer
        Dim b As Integer

        'Reset Foul boxes
        For a = 0 To 1
            awaybox(a).CheckState = CheckState.Unchecked
            homebox_ft(a).CheckState = CheckState.Unchecked
            homebox(a).CheckState = CheckState.Unchecked
            awaybox_ft(a).CheckState = CheckState.Unchecked
        Next

        'reduce current energy ratings (endurance factor) after a half
        For a = 0 To 1
            For b = 1 To oaTeam(a).NumPlayers
                ' Half has already been advanced, so entering half 2 tests 15 or more minutes
                ' played and entering the first overtime (half 3) tests 30 or more. For example,
                ' 1000 seconds is Int(16.67) = 16 minutes, which costs 1 endurance at halftime but
                ' not at the first overtime.
                If Int(oaGameStats(a, b).SecondsPlayed / 60) >= (15 * (oGameResults.Half - 1)) Then
                    oaTeamStats(a, b).Rating_Endurance = oaTeamStats(a, b).Rating_Endurance - 1
                End If
            Next
        Next
        ' TimeOutTeam -1 means both teams. The timeout runs after the endurance cut and before the
        ' halftime energy refill.
        TimeOutTeam = -1
        Call TimeOut()

        ' Only halftime refills energy: uninjured players go to 100, injured ones to their
        ' MaxHealth cap. Overtime periods get no refill.
        If oGameResults.Half = 2 Then
            'if new half = 2 then reset curr energy to max health rating
            For a = 0 To 1
                For b = 1 To oaTeam(a).NumPlayers
                    If oaTeamStats(a, b).InjuryID = 0 Then
                        oaTeamStats(a, b).Rating_CurrentEnergy = 100
                    Else
                        oaTeamStats(a, b).Rating_CurrentEnergy = oaTeamStats(a, b).Rating_MaxHealth
                    End If
                Next
            Next

            ' oaOldTeamStats gets the same refill, but only for slots 1 to 5.
            For a = 0 To 1
                For b = 1 To 5
                    If oaOldTeamStats(a, b).InjuryID = 0 Then
                        oaOldTeamStats(a, b).Rating_CurrentEnergy = 100
                    Else
                        oaOldTeamStats(a, b).Rating_CurrentEnergy = oaOldTeamStats(a, b).Rating_MaxHealth
                    End If
                Next
            Next
        End If

        ' Substitutions are checked last, after endurance and energy are set for the new period.
        Call CheckForSubs()
    End Sub

    ''' <summary>
    ''' This handles a pending technical, then dispatches the next step by PlayFlag. The home flag
    ''' is checked first, so when both are set only the home tech is handled on this call.
    ''' </summary>
    Private Sub HandleReferee()
        If oGameResults.HomeTech = True Then
            Call PlaySoundRef("whistle")
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_tech.Image
            frmGameScreen.imgRef.Visible = True
            frmGameScreen.txtPBP.Text = "The ref has called a technical foul on " & oaTeamCoach(0).CoachName & "."
            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
            frmGameScreen.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Technical Foul - " & oaTeamCoach(0).CoachName

            ' The possessing team is saved here before Possession is replaced by the team that
            ' shoots the technical.
            iOldPossessionTeam = oGameResults.Possession
            oGameResults.Possession = 1 ' allows coaches to be taken directly to the FT rather than inbounding the ball
            oGameResults.Defenders = 0
            oGameResults.IsDeadball = True
            oGameResults.IsInbounds = False
            oGameResults.IsTimeout = False
            oGameResults.BallPosition = 1
            ' Techs are counted before the check, so the second technical ejects. A third or later
            ' tech leaves favor as it is.
            oRefereeInfo.HomeTechs = oRefereeInfo.HomeTechs + 1

            If oRefereeInfo.HomeTechs = 2 Then
                'Eject Home Team Coach
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbCrLf & oRefereeInfo.RefName & " has ejected " & oaTeamCoach(0).CoachName & " from the game."
                frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                frmGameScreen.txtPBP.ScrollToCaret()

                If HomeControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbCrLf & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If
                'replace coach with assistant coach
                oaTeamCoach(0).CoachName = CoachList.Item(TeamList.Item(oaTeam(0).TeamID).GetCoachID(2)).GetFirstName & " " & CoachList.Item(TeamList.Item(oaTeam(0).TeamID).GetCoachID(2)).GetLastName
                oaTeamCoach(0).DefSkill = CoachList.Item(TeamList.Item(oaTeam(0).TeamID).GetCoachID(2)).GetDefSkill(1)
                oaTeamCoach(0).OffSkill = CoachList.Item(TeamList.Item(oaTeam(0).TeamID).GetCoachID(2)).GetOffSkill(1)
                oaTeamCoach(0).Temper = CoachList.Item(TeamList.Item(oaTeam(0).TeamID).GetCoachID(2)).Temper
                oaTeamCoach(0).CoachPhoto = CoachList.Item(TeamList.Item(oaTeam(0).TeamID).GetCoachID(2)).GetCoachPhoto

                ' With control at 0, the user loses this team for the rest of the game, including
                ' the timeout buttons in JumpBall.
                HomeControl = 0
                oRefereeInfo.HomeFavor = -2
            ElseIf oRefereeInfo.HomeTechs < 2 Then
                ' After a first technical the favor restarts at -2, six steps above the -8
                ' threshold that flags another one in WorkRef.
                oRefereeInfo.HomeFavor = -2
            End If

            iInGameScript = 2
            oPlayInfo.PlayFlag = "ShootTech"

        ElseIf oGameResults.VisitorTech = True Then

            Call PlaySoundRef("whistle")
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_tech.Image
            frmGameScreen.imgRef.Visible = True
            frmGameScreen.txtPBP.Text = "The ref has called a technical foul on " & oaTeamCoach(1).CoachName & "."
            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
            frmGameScreen.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Technical Foul - " & oaTeamCoach(1).CoachName

            iOldPossessionTeam = oGameResults.Possession
            oGameResults.Possession = 0 ' allows coaches to be taken directly to the FT rather than inbounding the ball
            oGameResults.Defenders = 1
            oGameResults.IsDeadball = True
            oGameResults.IsInbounds = False
            oGameResults.IsTimeout = False
            oGameResults.BallPosition = 1
            oRefereeInfo.VisitorTechs = oRefereeInfo.VisitorTechs + 1

            If oRefereeInfo.VisitorTechs = 2 Then
                'Eject Away Team Coach
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbCrLf & oRefereeInfo.RefName & " has ejected " & oaTeamCoach(1).CoachName & " from the game."
                frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                frmGameScreen.txtPBP.ScrollToCaret()

                If VisitorControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbCrLf & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If
                'replace coach with assistant coach
                oaTeamCoach(1).CoachName = CoachList.Item(TeamList.Item(oaTeam(1).TeamID).GetCoachID(2)).GetFirstName & " " & CoachList.Item(TeamList.Item(oaTeam(1).TeamID).GetCoachID(2)).GetLastName
                oaTeamCoach(1).DefSkill = CoachList.Item(TeamList.Item(oaTeam(1).TeamID).GetCoachID(2)).GetDefSkill(1)
                oaTeamCoach(1).OffSkill = CoachList.Item(TeamList.Item(oaTeam(1).TeamID).GetCoachID(2)).GetOffSkill(1)
                oaTeamCoach(1).Temper = CoachList.Item(TeamList.Item(oaTeam(1).TeamID).GetCoachID(2)).Temper
                oaTeamCoach(1).CoachPhoto = CoachList.Item(TeamList.Item(oaTeam(1).TeamID).GetCoachID(2)).GetCoachPhoto

                VisitorControl = 0
                oRefereeInfo.VisitorFavor = -2
            ElseIf oRefereeInfo.VisitorTechs < 2 Then
                oRefereeInfo.VisitorFavor = -2
            End If

            iInGameScript = 2
            oPlayInfo.PlayFlag = "ShootTech"
        End If


        ' A pending timeout wins over the PlayFlag dispatch. During free throws only IsTimeout is
        ' set so the shots resume; otherwise the play becomes a new dead-ball possession to
        ' inbound.
        If TimeOutFlag = True Then
            If oPlayInfo.PlayFlag = "ShootFreeThrow" Then
                oGameResults.IsTimeout = True
            Else
                oGameResults.IsNewPossession = True
                oGameResults.IsInbounds = False
                oGameResults.IsDeadball = True
                oGameResults.IsTimeout = True
                oPlayInfo.PlayFlag = "ContinuePossession"
            End If
            Call TimeOut()
        Else
            ' A PlayFlag not listed here runs nothing on this call.
            If oPlayInfo.PlayFlag = "JumpBall" Then
                Call JumpBall()
            ElseIf oPlayInfo.PlayFlag = "ContinuePossession" Then
                Call ContinuePossession()
            ElseIf oPlayInfo.PlayFlag = "InboundBall" Then
                Call InboundBall()
            ElseIf oPlayInfo.PlayFlag = "RunPress" Then
                Call RunPress()
            ElseIf oPlayInfo.PlayFlag = "BringBallUp" Then
                Call BringBallUp()
            ElseIf oPlayInfo.PlayFlag = "DetermineAction" Then
                Call DetermineAction()
            ElseIf oPlayInfo.PlayFlag = "DetermineAction2" Then
                Call DetermineAction2()
            ElseIf oPlayInfo.PlayFlag = "CarryOutAction" Then
                Call CarryOutAction()
            ElseIf oPlayInfo.PlayFlag = "ReboundBall" Then
                Call ReboundBall()
            ElseIf oPlayInfo.PlayFlag = "ReboundBallFT" Then
                Call ReboundBallFT()
            ElseIf oPlayInfo.PlayFlag = "ShootFreeThrow" Then
                Call ShootFreeThrow()
            ElseIf oPlayInfo.PlayFlag = "ShootTech" Then
                Call ShootTech()
            ElseIf oPlayInfo.PlayFlag = "FastBreak" Then
                Call FastBreak()
            ElseIf oPlayInfo.PlayFlag = "FastBreakShot" Then
                Call FastBreakShot()
            ElseIf oPlayInfo.PlayFlag = "PassStealFastBreak" Then
                Call PassStealFastBreak()
            End If
        End If
    End Sub
#End Region

#Region "PlayFlow: Used to organize the various scripted outcomes of the game engine"

    ''' <summary>
    ''' This is the tip-off for the game or an overtime. It decides possession, gives the arrow to
    ''' the loser, records starters in half 1 and enables timeouts only for the team with the ball.
    ''' </summary>
    Private Sub JumpBall()
        Dim intWinnerOfJump As Short
        Dim i As Short
        Dim intNum As Short

        ' Overtime puts all ten player images back at a fixed tip-off layout. In half 1 their
        ' positions are left as they are.
        If oGameResults.Half > 2 Then 'if overtime
            With frmGameScreen
                .imgHome1.Left = 380
                .imgHome1.Top = 292
                .imgHome2.Left = 249
                .imgHome2.Top = 281
                .imgHome3.Left = 455
                .imgHome3.Top = 368
                .imgHome4.Left = 455
                .imgHome4.Top = 223
                .imgHome5.Left = 455
                .imgHome5.Top = 298

                .imgAway1.Left = 639
                .imgAway1.Top = 298
                .imgAway2.Left = 344
                .imgAway2.Top = 294
                .imgAway3.Left = 525
                .imgAway3.Top = 223
                .imgAway4.Left = 525
                .imgAway4.Top = 368
                .imgAway5.Left = 525
                .imgAway5.Top = 298
            End With
        End If


        oGameResults.IsNewPossession = True
        oGameResults.BasketScored = False
        oGameResults.IsInbounds = True
        oGameResults.IsDeadball = False
        oGameResults.IsTimeout = False
        oGameResults.IsStartOfGame = False
        ' The jump loser gets the arrow and defends.
        intWinnerOfJump = GetJumpBall(0, 1)
        oGameResults.Possession = intWinnerOfJump
        If intWinnerOfJump = 0 Then
            oGameResults.PossessionArrow = 1
            oGameResults.Defenders = 1
        Else
            oGameResults.PossessionArrow = 0
            oGameResults.Defenders = 0
        End If
        ' Only the opening tip marks players 1..5 of each team as starters, at positions 1..5.
        If oGameResults.Half = 1 Then
            For i = 0 To 1
                For intNum = 1 To 5
                    oaStatTeam(i, intNum).GamesStarted = 1
                    oaStatTeam(i, intNum).StartingPosition = intNum
                Next
            Next
        End If

        oGameResults.PlayerWithBall = 1 'Set to center for jumpballs
        oGameResults.BallPosition = 1 ' In to ensure correct shooting FG %
        Dim time As Short = GetTimeOffClock(1, 2)
        Call TakeTimeOff(time)
        oPlayInfo.PlayFlag = "ContinuePossession"

        ' The arrow images follow the arrow, not the ball, so a home win shows imgArrow1.
        If oGameResults.Possession = 0 Then
            frmTopBar.imgArrow1.Visible = True
            frmTopBar.imgArrow0.Visible = False
        Else
            frmTopBar.imgArrow0.Visible = True
            frmTopBar.imgArrow1.Visible = False
        End If

        'Allows the user to access a timeout only if his team has the ball
        If intWinnerOfJump = 0 Then
            If HomeControl = 1 Then
                If oGameResults.HomeFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout0.Enabled = True
                Else
                    frmTopBar.butFullTimeout0.Enabled = False
                End If
                If oGameResults.Home30sTimeOuts > 0 Then
                    frmTopBar.but30Timeout0.Enabled = True
                Else
                    frmTopBar.but30Timeout0.Enabled = False
                End If
            Else
                frmTopBar.butFullTimeout0.Enabled = False
                frmTopBar.but30Timeout0.Enabled = False
            End If

            frmTopBar.butFullTimeout1.Enabled = False
            frmTopBar.but30Timeout1.Enabled = False
        Else
            If VisitorControl = 1 Then
                If oGameResults.AwayFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout1.Enabled = True
                Else
                    frmTopBar.butFullTimeout1.Enabled = False
                End If
                If oGameResults.Away30sTimeOuts > 0 Then
                    frmTopBar.but30Timeout1.Enabled = True
                Else
                    frmTopBar.but30Timeout1.Enabled = False
                End If
            Else
                frmTopBar.butFullTimeout1.Enabled = False
                frmTopBar.but30Timeout1.Enabled = False
            End If
            frmTopBar.butFullTimeout0.Enabled = False
            frmTopBar.but30Timeout0.Enabled = False
        End If

        Call PlayAnimation("JumpBall")

        sGameAction = "JumpBall"
        frmGameScreen.MoveTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' This clears all per-play state, including any pending timeout request, then routes to
    ''' inbound, bring-up or action choice.
    ''' </summary>
    Private Sub ContinuePossession()

        oPlayInfo.PlayerDecision = "" ' reset player decision
        oPlayInfo.DesiredLocation = "" ' reset desired location
        oPlayInfo.PlayResult = ""
        oPlayInfo.PassTarget = 0
        oPlayInfo.IsShootingFoul = False
        oPlayInfo.FoulShotsLeft = 0
        oPlayInfo.PassesNeeded = 0
        oPlayInfo.NewPlayStarted = True
        oPlayInfo.PassedOffDrive = False
        oPlayInfo.PassedOffDouble = False
        oPlayInfo.MadeRightPass = False
        oGameResults.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1

        If oGameResults.IsNewPossession = True Then
            Call PossessionChange()
        End If

        If oGameResults.IsInbounds = False Then
            oPlayInfo.PlayFlag = "InboundBall"
        Else
            ' BallPosition 0 needs a bring-up. Any other value, such as the 1 set at dead balls,
            ' goes straight to choosing an action.
            If oGameResults.BallPosition = 0 Then
                oPlayInfo.PlayFlag = "BringBallUp"
            Else
                oPlayInfo.PlayFlag = "DetermineAction"
            End If
        End If
    End Sub
#End Region

End Class
