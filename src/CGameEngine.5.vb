' Handles coaches pressuring the referee, the change of periods, technical fouls and ejections,
' and the dispatch of each step of play. WorkRef and YellRef roll against Referee.Tolerance and
' only raise Game.HomeTech or Game.VisitorTech. HandleReferee later turns a raised flag into a
' technical foul, then passes control to the handler named by the string in PlayCall.PlayFlag.
' JumpBall and ContinuePossession each end by writing the next PlayFlag, so play advances as a
' loop: a handler sets a flag, and HandleReferee dispatches it. StartNewHalf archives the score,
' resets the clock, fouls and timeouts, and ends by calling TimeOut and CheckForSubs.
#Region "Imports"

Imports EVBEMEX.modGlobal
Imports System.Math

#End Region

Partial Public Class CGameEngine
    '***SCRIPTED OUTCOMES VARIABLES***
    Private iOldPossessionTeam As Short

    '***PLAYFLOW VARIABLES***
    'TRUE if coach wants a timeout
    'SET to team who wants timeout, -1 = both

    Dim homebox() As CheckBox
    ''' <summary>
    ''' Foul checkboxes for each team. StartNewHalf clears indexes 0 and 1 of all four arrays, so
    ''' each array must hold at least two boxes before the first period ends.
    ''' </summary>
    Dim awaybox() As CheckBox
    Dim homebox_ft() As CheckBox
    Dim awaybox_ft() As CheckBox

#Region "Exchange: Used to exchange values with other forms"

    ''' <summary>
    ''' Team 0 is home and any other value is the visitor. Each call counts one complaint. Every 20
    ''' complaints cut the referee's Tolerance by 5 for the rest of the game, which makes later
    ''' warnings more likely for both teams, since Tolerance is shared.
    ''' </summary>
    Public Sub WorkRef(ByVal intTeam As Integer)
        Dim intModNumber As Integer

        ' Game type 7 ignores referee pressure entirely: no counter, favor or popup changes.
        If GameType = 7 Then
            Exit Sub
        End If

        ' The previous popup logo is detached and disposed before a new one is loaded with
        ' Image.FromFile, which releases the image and its file lock on each complaint.
        Dim imgOld As Image = frmGameScreen.imgPopupLogo.Image
        frmGameScreen.imgPopupLogo.Image = Nothing
        If imgOld IsNot Nothing Then imgOld.Dispose()

        'if home team worked
        If intTeam = 0 Then
            Referee.HomeTimesWorked = Referee.HomeTimesWorked + 1
            If Referee.HomeTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.HomeTimesWorked = 0
            End If
            ' The home roll is 1 to 100. A roll above Tolerance means a warning and lost favor,
            ' and a roll below Tolerance/7 means the referee is swayed. With Tolerance 70, rolls
            ' 71..100 warn (30%), 1..9 are considered (9%, because Int(70/7)=10 and the test is
            ' strict), and 10..70 are ignored.
            intModNumber = Int(100 * Rnd()) + 1
            If intModNumber > Referee.Tolerance Then
                Referee.HomeFavor = Referee.HomeFavor - 1
                frmGameScreen.labPopUp1.Text = Teams(0).SchoolName & " - The referee warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            ElseIf intModNumber < Int(Referee.Tolerance / 7) Then
                Referee.HomeFavor = Referee.HomeFavor + 1
                frmGameScreen.labPopUp1.Text = Teams(0).SchoolName & " - The referee considers the complaint."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            Else
                frmGameScreen.labPopUp1.Text = Teams(0).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If

            ' The technical is only flagged here and HandleReferee carries it out. It needs favor
            ' at -8 or lower, and the coach must have at most 2 technicals already.
            If Referee.HomeFavor <= -8 And Referee.HomeTechs <= 2 Then
                Game.HomeTech = True
            End If

        Else
            'visitor is working the ref
            Referee.VisitorTimesWorked = Referee.VisitorTimesWorked + 1
            If Referee.VisitorTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.VisitorTimesWorked = 0
            End If
            ' The visitor rolls 1 to 130 against the same Tolerance. With Tolerance 70, a warning
            ' comes on 71..130, which is 60 of 130 rolls and about twice the home rate, while the
            ' considered range 1..9 stays the same size.
            intModNumber = Int(130 * Rnd()) + 1
            If intModNumber > Referee.Tolerance Then
                Referee.VisitorFavor = Referee.VisitorFavor - 1
                frmGameScreen.labPopUp1.Text = Teams(1).SchoolName & " - The referee warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            ElseIf intModNumber < Int(Referee.Tolerance / 7) Then
                Referee.VisitorFavor = Referee.VisitorFavor + 1
                frmGameScreen.labPopUp1.Text = Teams(1).SchoolName & " - The referee considers the complaint."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            Else
                frmGameScreen.labPopUp1.Text = Teams(1).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If

            If Referee.VisitorFavor <= -8 And Referee.VisitorTechs <= 2 Then
                Game.VisitorTech = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' A stronger complaint than WorkRef. It adds 10 to the times-worked counter, moves favor
    ''' further, and can flag a technical on a single roll rather than only after favor has sunk to
    ''' -8.
    ''' </summary>
    Public Sub YellRef(ByVal intTeam As Integer)
        Dim intRandomNum As Integer
        Dim blnTech As Boolean

        If GameType = 7 Then
            Exit Sub
        End If

        'if home team worked
        If intTeam = 0 Then
            ' The Tolerance cut fires only when the counter equals exactly 20. For example, two
            ' yells from 0 give 10 and then 20. A counter that starts from 1 after WorkRef goes 11
            ' and then 21 and passes 20 without firing.
            Referee.HomeTimesWorked = Referee.HomeTimesWorked + 10
            If Referee.HomeTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.HomeTimesWorked = 0
            End If
            ' Home roll 1..100. With Tolerance 60, rolls 1..29 (below Int(60/2)=30) give a stern
            ' warning worth -2 favor and no technical. Rolls 30..98 bring a threat that shifts
            ' favor by Int(Rnd*7)-3, a random -3..+3, and flags a technical. Rolls 99 and 100 are
            ' ignored.
            intRandomNum = Int(100 * Rnd()) + 1
            If intRandomNum < Int(Referee.Tolerance / 2) Then
                Referee.HomeFavor = Referee.HomeFavor - 2
                frmGameScreen.labPopUp1.Text = Teams(0).SchoolName & " - The referee sternly warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            ElseIf intRandomNum < 99 Then
                Referee.HomeFavor = Referee.HomeFavor + Int(Rnd() * 7) - 3
                frmGameScreen.labPopUp1.Text = Teams(0).SchoolName & " - The referee threatens the coach!"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = True
            Else
                frmGameScreen.labPopUp1.Text = Teams(0).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            End If

            ' The technical is raised only when the threaten branch ran and the coach has at most
            ' two technicals on record.
            If blnTech = True And Referee.HomeTechs <= 2 Then
                Game.HomeTech = True
            End If

        Else

            'visitor is working the ref
            Referee.VisitorTimesWorked = Referee.VisitorTimesWorked + 10
            If Referee.VisitorTimesWorked = 20 Then
                Referee.Tolerance = Referee.Tolerance - 5
                Referee.VisitorTimesWorked = 0
            End If
            ' On the visitor's 1..130 roll, 99..130 is ignored, which is 32 of 130 rolls. A
            ' yelling visitor coach is therefore ignored far more often than a home coach.
            intRandomNum = Int(130 * Rnd()) + 1
            If intRandomNum < Int(Referee.Tolerance / 2) Then
                Referee.VisitorFavor = Referee.VisitorFavor - 2
                frmGameScreen.labPopUp1.Text = Teams(1).SchoolName & " - The referee sternly warns the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            ElseIf intRandomNum < 99 Then
                Referee.VisitorFavor = Referee.VisitorFavor + Int(Rnd() * 7) - 3
                frmGameScreen.labPopUp1.Text = Teams(1).SchoolName & " - The referee threatens the coach!"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = True
            Else
                frmGameScreen.labPopUp1.Text = Teams(1).SchoolName & " - The referee ignores the coach."
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
                blnTech = False
            End If

            If blnTech = True And Referee.VisitorTechs <= 2 Then
                Game.VisitorTech = True
            End If
        End If 'End Visitor

    End Sub

    ''' <summary>
    ''' Called when a period ends, while Game.Half still holds the period just finished. Scores are
    ''' archived first, and then the clock and the game state are reset for the next period.
    ''' </summary>
    Private Sub StartNewHalf()
        ' Score snapshots go to these indexes. Regulation periods use Half*5: 5 after the first
        ' half and 10 after the second. Overtime periods 3..7 use Half+8, giving 11..15. Any later
        ' overtime overwrites index 15. For example, the end of the first overtime (Half=3) is
        ' stored at 11.
        If Game.Half <= 2 Then
            Game.HomeScore(Game.Half * 5) = Game.ScoreHome
            Game.VisitorScore(Game.Half * 5) = Game.ScoreAway
            ' Momentum is clamped to -2..2 only at the end of a regulation half; overtime periods
            ' leave it as it is.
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

        ' Each period starts from a dead ball, and neither team is in the bonus.
        Game.IsDeadball = True
        Game.IsInbounds = False
        Game.IsTimeout = False
        Game.BallPosition = 1
        Game.BonusHome = False
        Game.BonusAway = False

        ' From here on, Half is the period about to start.
        Game.Half = Game.Half + 1

        ' Team fouls reset only when entering the second half, so overtime periods carry the
        ' second-half fouls forward.
        If Game.Half <= 2 Then
            Game.TeamFoulsHome = 0
            Game.TeamFoulsAway = 0
        End If
        Game.ShotClock = 35
        ' Regulation periods last 20:00, held as 1200 in HSeconds, and overtime periods last 5:00,
        ' held as 300. Entering the second half, each team keeps at most three 30-second timeouts.
        ' Each overtime period adds one to both teams.
        If Game.Half <= 2 Then
            Game.Minutes = 20
            Game.Seconds = 0
            Game.HSeconds = 1200
            If Game.Half = 2 Then
                If Game.Home30sTimeOuts > 3 Then Game.Home30sTimeOuts = 3
                If Game.Away30sTimeOuts > 3 Then Game.Away30sTimeOuts = 3
            End If
        Else
            Game.Minutes = 5
            Game.Seconds = 0
            Game.HSeconds = 300
            Game.Home30sTimeOuts = Game.Home30sTimeOuts + 1
            Game.Away30sTimeOuts = Game.Away30sTimeOuts + 1
        End If

        ' Possession goes to the team the alternating arrow points at. The arrow then flips to the
        ' other team, which also becomes the defense.
        Game.Possession = Game.PossessionArrow
        If Game.PossessionArrow = 0 Then
            Game.PossessionArrow = 1
            Game.Defenders = 1
        Else
            Game.PossessionArrow = 0
            Game.Defenders = 0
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
            For b = 1 To Teams(a).NumPlayers
                ' A player loses 1 endurance if his whole minutes played reach 15 per completed
                ' period. Entering the second half the bar is 15 minutes, and entering the first
                ' overtime (Half=3) it is 30. A player with SecondsPlayed of 1799 has
                ' Int(29.98)=29 minutes and misses the 30-minute bar.
                If Int(BoxScores(a, b).SecondsPlayed / 60) >= (15 * (Game.Half - 1)) Then
                    TeamRosters(a, b).Rating_Endurance = TeamRosters(a, b).Rating_Endurance - 1
                End If
            Next
        Next
        ' The break between periods goes through TimeOut with TimeOutTeam -1. This happens before
        ' energy is restored and before subs are checked.
        TimeOutTeam = -1
        Call TimeOut()

        ' Energy is restored only at halftime. Healthy players go to 100, and injured ones go to
        ' their Rating_MaxHealth. The five players in CourtPlayers are set as well as the full
        ' rosters in TeamRosters.
        If Game.Half = 2 Then
            'if new half = 2 then reset curr energy to max health rating
            For a = 0 To 1
                For b = 1 To Teams(a).NumPlayers
                    If TeamRosters(a, b).InjuryID = 0 Then
                        TeamRosters(a, b).Rating_CurrentEnergy = 100
                    Else
                        TeamRosters(a, b).Rating_CurrentEnergy = TeamRosters(a, b).Rating_MaxHealth
                    End If
                Next
            Next

            For a = 0 To 1
                For b = 1 To 5
                    If CourtPlayers(a, b).InjuryID = 0 Then
                        CourtPlayers(a, b).Rating_CurrentEnergy = 100
                    Else
                        CourtPlayers(a, b).Rating_CurrentEnergy = CourtPlayers(a, b).Rating_MaxHealth
                    End If
                Next
            Next
        End If

        ' Subs are checked last, so they see the restored energy and any lowered endurance.
        Call CheckForSubs()
    End Sub

    ''' <summary>
    ''' Runs between steps of play. A pending technical replaces whatever PlayFlag was set with
    ''' ShootTech. After that, either a requested timeout is taken or control passes to the handler
    ''' named by PlayCall.PlayFlag. Home is checked first, so if both technical flags are set, only
    ''' the home technical is handled on this call.
    ''' </summary>
    Private Sub HandleReferee()
        If Game.HomeTech = True Then
            Call playSound("whistle")
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_tech.Image
            frmGameScreen.imgRef.Visible = True
            frmGameScreen.txtPBP.Text = "The ref has called a technical foul on " & Coaches(0).CoachName & "."
            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
            frmGameScreen.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Technical Foul - " & Coaches(0).CoachName

            ' Possession is saved before the ball is handed to the visitor, who shoots the
            ' technical while the home team defends.
            iOldPossessionTeam = Game.Possession
            Game.Possession = 1 ' allows coaches to be taken directly to the FT rather than inbounding the ball
            Game.Defenders = 0
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            Game.BallPosition = 1
            Referee.HomeTechs = Referee.HomeTechs + 1

            ' A second technical ejects the coach. The assistant (coach ID 2 of the team) takes
            ' over the name, skills, temper and photo, and HomeControl 0 ends user control of the
            ' home team for the rest of the game. Favor is set to -2 after the first or second
            ' technical, and a third technical leaves favor as it is.
            If Referee.HomeTechs = 2 Then
                'Eject Home Team Coach
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbCrLf & Referee.RefName & " has ejected " & Coaches(0).CoachName & " from the game."
                frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                frmGameScreen.txtPBP.ScrollToCaret()

                If HomeControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbCrLf & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If
                'replace coach with assistant coach
                Coaches(0).CoachName = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(2)).GetFirstName & " " & CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(2)).GetLastName
                Coaches(0).DefSkill = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(2)).GetDefSkill(1)
                Coaches(0).OffSkill = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(2)).GetOffSkill(1)
                Coaches(0).Temper = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(2)).Temper
                Coaches(0).CoachPhoto = CoachList.Item(TeamList.Item(Teams(0).TeamID).GetCoachID(2)).GetCoachPhoto

                HomeControl = 0
                Referee.HomeFavor = -2
            ElseIf Referee.HomeTechs < 2 Then
                Referee.HomeFavor = -2
            End If

            ' Two technical free throws are set up. The ShootTech flag is dispatched below to
            ' RunTechPlay unless a timeout is pending.
            g_TechShotsLeft = 2
            PlayCall.PlayFlag = "ShootTech"

        ElseIf Game.VisitorTech = True Then

            Call playSound("whistle")
            frmGameScreen.imgRef.Image = frmGameScreen.imgRef_tech.Image
            frmGameScreen.imgRef.Visible = True
            frmGameScreen.txtPBP.Text = "The ref has called a technical foul on " & Coaches(1).CoachName & "."
            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
            frmGameScreen.txtPBP.ScrollToCaret()
            frmTopBar.labPBP.Text = "Technical Foul - " & Coaches(1).CoachName

            iOldPossessionTeam = Game.Possession
            ' Mirror of the home case: the home team shoots and the visitor defends.
            Game.Possession = 0 ' allows coaches to be taken directly to the FT rather than inbounding the ball
            Game.Defenders = 1
            Game.IsDeadball = True
            Game.IsInbounds = False
            Game.IsTimeout = False
            Game.BallPosition = 1
            Referee.VisitorTechs = Referee.VisitorTechs + 1

            If Referee.VisitorTechs = 2 Then
                'Eject Away Team Coach
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbCrLf & Referee.RefName & " has ejected " & Coaches(1).CoachName & " from the game."
                frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                frmGameScreen.txtPBP.ScrollToCaret()

                If VisitorControl = 1 Then
                    MsgBox("ATTENTION : You have been ejected from the game." & vbCrLf & "You no longer have control over your team for the remainder of this game.", MsgBoxStyle.Exclamation)
                End If
                'replace coach with assistant coach
                Coaches(1).CoachName = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(2)).GetFirstName & " " & CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(2)).GetLastName
                Coaches(1).DefSkill = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(2)).GetDefSkill(1)
                Coaches(1).OffSkill = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(2)).GetOffSkill(1)
                Coaches(1).Temper = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(2)).Temper
                Coaches(1).CoachPhoto = CoachList.Item(TeamList.Item(Teams(1).TeamID).GetCoachID(2)).GetCoachPhoto

                VisitorControl = 0
                Referee.VisitorFavor = -2
            ElseIf Referee.VisitorTechs < 2 Then
                Referee.VisitorFavor = -2
            End If

            g_TechShotsLeft = 2
            PlayCall.PlayFlag = "ShootTech"
        End If


        ' A pending timeout is taken before anything else. During free throws the flag is kept, so
        ' the shots resume after the timeout. In any other state the current play is dropped, and
        ' the offense restarts as a new possession that must inbound the ball.
        If TimeOutFlag = True Then
            If PlayCall.PlayFlag = "ShootFreeThrow" Then
                Game.IsTimeout = True
            Else
                Game.IsNewPossession = True
                Game.IsInbounds = False
                Game.IsDeadball = True
                Game.IsTimeout = True
                PlayCall.PlayFlag = "ContinuePossession"
            End If
            Call TimeOut()
        Else
            ' Each flag names the next handler, and that handler in turn writes the next flag. A
            ' flag not listed here calls nothing, and play stays where it is.
            If PlayCall.PlayFlag = "JumpBall" Then
                Call JumpBall()
            ElseIf PlayCall.PlayFlag = "ContinuePossession" Then
                Call ContinuePossession()
            ElseIf PlayCall.PlayFlag = "InboundBall" Then
                Call BallUp()
            ElseIf PlayCall.PlayFlag = "RunPress" Then
                Call ResolvePressPlay()
            ElseIf PlayCall.PlayFlag = "BringBallUp" Then
                Call BringBallUp()
            ElseIf PlayCall.PlayFlag = "DetermineAction" Then
                Call DetermineAction()
            ElseIf PlayCall.PlayFlag = "DetermineAction2" Then
                Call DetermineAction2()
            ElseIf PlayCall.PlayFlag = "CarryOutAction" Then
                Call CarryOutAction()
            ElseIf PlayCall.PlayFlag = "ReboundBall" Then
                Call SelectRebounder()
            ElseIf PlayCall.PlayFlag = "ReboundBallFT" Then
                Call RunReboundPlay()
            ElseIf PlayCall.PlayFlag = "ShootFreeThrow" Then
                Call RunFreeThrowPlay()
            ElseIf PlayCall.PlayFlag = "ShootTech" Then
                Call RunTechPlay()
            ElseIf PlayCall.PlayFlag = "FastBreak" Then
                Call SetupFastBreakShot()
            ElseIf PlayCall.PlayFlag = "FastBreakShot" Then
                Call ProcessFastBreakShot()
            ElseIf PlayCall.PlayFlag = "PassStealFastBreak" Then
                Call ProcessFastBreakHalfcourt()
            End If
        End If
    End Sub
#End Region

#Region "PlayFlow: Used to organize the various scripted outcomes of the game engine"

    ''' <summary>
    ''' Starts play with a tip. The winner gets the ball and the loser gets the alternating arrow,
    ''' which StartNewHalf uses to award the next period.
    ''' </summary>
    Private Sub JumpBall()
        Dim intWinnerOfJump As Short
        Dim i As Short
        Dim intNum As Short

        ' In overtime, the ten player sprites are moved back to fixed pixel positions for the tip.
        If Game.Half > 2 Then 'if overtime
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


        Game.IsNewPossession = True
        Game.BasketScored = False
        Game.IsInbounds = True
        Game.IsDeadball = False
        Game.IsTimeout = False
        Game.IsStartOfGame = False
        ' The result of GetJumpBall is used directly as the winning team's index.
        intWinnerOfJump = GetJumpBall(0, 1)
        Game.Possession = intWinnerOfJump
        If intWinnerOfJump = 0 Then
            Game.PossessionArrow = 1
            Game.Defenders = 1
        Else
            Game.PossessionArrow = 0
            Game.Defenders = 0
        End If
        ' On the opening tip, each of the five players on court for both teams is credited with a
        ' start at positions 1..5.
        If Game.Half = 1 Then
            For i = 0 To 1
                For intNum = 1 To 5
                    CourtStats(i, intNum).GamesStarted = 1
                    CourtStats(i, intNum).StartingPosition = intNum
                Next
            Next
        End If

        Game.PlayerWithBall = 1 'Set to center for jumpballs
        Game.BallPosition = 1 ' In to ensure correct shooting FG %
        ' The tip takes GetTimeOffClock(1, 2) off the clock before the flag is set.
        Dim time As Short = GetTimeOffClock(1, 2)
        Call TakeTimeOff(time)
        PlayCall.PlayFlag = "ContinuePossession"

        ' The top-bar arrow image that is shown matches PossessionArrow, which is the team that
        ' lost the tip.
        If Game.Possession = 0 Then
            frmTopBar.imgArrow1.Visible = True
            frmTopBar.imgArrow0.Visible = False
        Else
            frmTopBar.imgArrow0.Visible = True
            frmTopBar.imgArrow1.Visible = False
        End If

        'Allows the user to access a timeout only if his team has the ball
        If intWinnerOfJump = 0 Then
            ' Timeout buttons are enabled only for the team with the ball, only if a user controls
            ' that team, and only for each kind of timeout it still has left. The defending team's
            ' buttons are disabled in every case.
            If HomeControl = 1 Then
                If Game.HomeFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout0.Enabled = True
                Else
                    frmTopBar.butFullTimeout0.Enabled = False
                End If
                If Game.Home30sTimeOuts > 0 Then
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
                If Game.AwayFullTimeOuts > 0 Then
                    frmTopBar.butFullTimeout1.Enabled = True
                Else
                    frmTopBar.butFullTimeout1.Enabled = False
                End If
                If Game.Away30sTimeOuts > 0 Then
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

        ' After the play-by-play text, MoveName and MoveTimer start the tip animation. PlayFlag
        ' already holds ContinuePossession for the step that runs next.
        Call PBP_BallHandling("JumpBall")

        MoveName = "JumpBall"
        frmGameScreen.MoveTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears all per-play state, including any timeout request, so the next play starts fresh. It
    ''' then chooses the next step without running it, and HandleReferee dispatches the flag set
    ''' here.
    ''' </summary>
    Private Sub ContinuePossession()

        PlayCall.PlayerDecision = "" ' reset player decision
        PlayCall.DesiredLocation = "" ' reset desired location
        PlayCall.PlayResult = ""
        PlayCall.PassTarget = 0
        PlayCall.IsShootingFoul = False
        PlayCall.FoulShotsLeft = 0
        PlayCall.PassesNeeded = 0
        PlayCall.NewPlayStarted = True
        PlayCall.PassedOffDrive = False
        PlayCall.PassedOffDouble = False
        PlayCall.MadeRightPass = False
        Game.FoulOnPlay = False
        ShootingTeam = 0
        ShootingPlayer = 0
        TimeOutFlag = False
        TimeOutTeam = -1

        ' PossessionChange runs only when the ball has changed hands, and it runs before the
        ' routing below reads IsInbounds and BallPosition.
        If Game.IsNewPossession = True Then
            Call PossessionChange()
        End If

        ' A ball that has not yet been inbounded goes to the inbound play. BallPosition 0 goes to
        ' bringing the ball up, and any other position goes straight to choosing an action.
        If Game.IsInbounds = False Then
            PlayCall.PlayFlag = "InboundBall"
        Else
            If Game.BallPosition = 0 Then
                PlayCall.PlayFlag = "BringBallUp"
            Else
                PlayCall.PlayFlag = "DetermineAction"
            End If
        End If
    End Sub
#End Region

End Class
