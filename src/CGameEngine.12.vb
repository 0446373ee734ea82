Option Strict Off
Option Explicit On

Partial Public Class CGameEngine

    'MAIN GAME VARIABLES
    Private g_PossessionSwitch As Short
    Private g_MoveMode As String 'defines the call to begin a delay and movment in MoveTimer control
    ''' <summary>
    ''' This is counted down once per RunTechPlay call, and reaching 0 hands the ball to
    ''' g_PossessionSwitch.
    ''' </summary>
    Private g_TechShotsLeft As Short
    Private ActivePlayersByMinute(,) As Player 'keeps track of the rosters of the players on the floor minute by minute
    ''' <summary>
    ''' The first index is the team, 0 home and 1 away, as Play.Possession uses it.
    ''' </summary>
    Private g_BoxScore(,) As BoxScoreData 'Records the stats of each player (box score)
    Private CurrentTeam() As CTeam 'each array keeps track of the current team information
    Private ActivePlayers(,) As Player 'keeps track of the players on the active roster
    Private Play As CPlay
    Private g_MinutesOffFloor(,) As BoxScoreData
    Private PlayResults As CPlayResult

    'SHOT

    Private Sub RunReboundPlay()

        'FLOW CHART 3.1
        'RunReboundPlay allows you to run a possession play that starts out with a rebound

        Dim i As Short
        ' Despite the names, Reb always holds the home team's five weights and RebD the away
        ' team's, whichever side has the ball. Offense weights are halved ratings, and the
        ' shooter's own slot stays zero.
        Dim Reb(5) As Short
        Dim RebD(5) As Short
        Dim TotalReb As Short
        Dim TotalRebD As Short
        Dim y As Short
        Dim k As Short
        Dim def_rrand As Short
        Dim Or_Def As String
        Dim ReboundingTeam As String

        Dim time As Short

        'Initialize rebounding variables

        i = 1
        Do
            Reb(i) = 0
            RebD(i) = 0
            i = i + 1
        Loop Until i > 5
        k = 0
        y = 0
        Play.BasketScored = False
        ReboundingTeam = ""
        Or_Def = ""

        'Get the defensive and offensive rbd values
        'The Reb array is used to hold the rebounding ratings for each player
        'when attempting to grab a rebound

        Dim val_Rbrand As Short

        'Offensive team is trying on the rebound, assign player rebounding values
        'based on their location on the floor around the basket

        If Play.Possession = 0 Then
            'HOME IS POSSESSING THE BALL
            If Play.PlayerWithBall <= 3 Then
                'Guards on offense on rebounds
                Reb(1) = 0
                Reb(2) = 0
                Reb(3) = 0
                ' Offensive ratings count half, and when a guard shoots only slots 4 and 5 compete
                ' for the offense.
                Reb(4) = Int(ActivePlayersByMinute(Play.Possession, 4).Rating_OReb / 2)
                Reb(5) = Int(ActivePlayersByMinute(Play.Possession, 5).Rating_OReb / 2)
            ElseIf Play.PlayerWithBall = 4 Then
                'Guided by shooting by forward on rebounds
                Reb(1) = 0
                Reb(2) = 0
                Reb(3) = Int(ActivePlayersByMinute(Play.Possession, 3).Rating_OReb / 2)
                Reb(4) = 0
                Reb(5) = Int(ActivePlayersByMinute(Play.Possession, 5).Rating_OReb / 2)
            ElseIf Play.PlayerWithBall = 5 Then
                'Guided by shooting by the center on rebounds
                Reb(1) = 0
                Reb(2) = 0
                Reb(3) = Int(ActivePlayersByMinute(Play.Possession, 3).Rating_OReb / 2)
                Reb(4) = Int(ActivePlayersByMinute(Play.Possession, 4).Rating_OReb / 2)
                Reb(5) = 0
            End If
            'Defense is trying on the rebound, assign player rebounding based on
            'based on their postion on the floor around the basket
            RebD(1) = 0
            ' Slot 1 of the defense never competes for the rebound.
            RebD(2) = Int(ActivePlayersByMinute(Play.Defenders, 2).Rating_DReb)
            RebD(3) = Int(ActivePlayersByMinute(Play.Defenders, 3).Rating_DReb)
            RebD(4) = Int(ActivePlayersByMinute(Play.Defenders, 4).Rating_DReb)
            RebD(5) = Int(ActivePlayersByMinute(Play.Defenders, 5).Rating_DReb)
        Else
            'AWAY IS POSSESSING THE BALL
            If Play.PlayerWithBall <= 3 Then
                'Guards on offense on rebounds
                RebD(1) = 0
                RebD(2) = 0
                RebD(3) = 0
                ' Away is on offense here, so its halved ratings go into RebD, which always holds
                ' the away team.
                RebD(4) = Int(ActivePlayersByMinute(Play.Possession, 4).Rating_OReb / 2)
                RebD(5) = Int(ActivePlayersByMinute(Play.Possession, 5).Rating_OReb / 2)
            ElseIf Play.PlayerWithBall = 4 Then
                'Guided by shooting by forward on rebounds
                RebD(1) = 0
                RebD(2) = 0
                RebD(3) = Int(ActivePlayersByMinute(Play.Possession, 3).Rating_OReb / 2)
                RebD(4) = 0
                RebD(5) = Int(ActivePlayersByMinute(Play.Possession, 5).Rating_OReb / 2)
            ElseIf Play.PlayerWithBall = 5 Then
                'Guided by shooting by the center on rebounds
                RebD(1) = 0
                RebD(2) = 0
                RebD(3) = Int(ActivePlayersByMinute(Play.Possession, 3).Rating_OReb / 2)
                RebD(4) = Int(ActivePlayersByMinute(Play.Possession, 4).Rating_OReb / 2)
                RebD(5) = 0
            End If
            Reb(1) = 0
            Reb(2) = Int(ActivePlayersByMinute(Play.Defenders, 2).Rating_DReb)
            Reb(3) = Int(ActivePlayersByMinute(Play.Defenders, 3).Rating_DReb)
            Reb(4) = Int(ActivePlayersByMinute(Play.Defenders, 4).Rating_DReb)
            Reb(5) = Int(ActivePlayersByMinute(Play.Defenders, 5).Rating_DReb)
        End If

        i = 1

        Do
            TotalReb = TotalReb + Reb(i)
            TotalRebD = TotalRebD + RebD(i)
            i = i + 1
        Loop Until i > 5

        k = TotalReb + TotalRebD
        ' y falls in 1..k, so home wins with chance TotalReb/k. With TotalReb 40 and TotalRebD 60,
        ' home takes rolls 1..40, a 40% chance. If both totals are 0, y is 1 and the ball goes to
        ' away slot 5.
        y = Int(k * Rnd()) + 1

        If y <= TotalReb Then
            ReboundingTeam = "Home"
            If Play.Possession = 0 Then
                Or_Def = "Offensive"
            Else
                Or_Def = "Defensive"
            End If
        ElseIf y > TotalReb Then
            ReboundingTeam = "Away"
            If Play.Possession = 1 Then
                Or_Def = "Offensive"
            Else
                Or_Def = "Defensive"
            End If
        End If

        'Rebounding section to determine who actually gets the rebound

        If ReboundingTeam = "Home" Then
            ' This is a cumulative pick. With Reb = 0,0,0,30,20, a roll of 1..30 gives slot 4 and
            ' 31..50 gives slot 5. Zero-weight slots are never chosen, except slot 5 through the
            ' Else when the total is 0.
            val_Rbrand = Int(TotalReb * Rnd()) + 1
            If val_Rbrand <= Reb(1) Then
                Play.PlayerWithBall = 1
            ElseIf val_Rbrand > Reb(1) And val_Rbrand <= Reb(1) + Reb(2) Then
                Play.PlayerWithBall = 2
            ElseIf val_Rbrand > Reb(1) + Reb(2) And val_Rbrand <= Reb(1) + Reb(2) + Reb(3) Then
                Play.PlayerWithBall = 3
            ElseIf val_Rbrand > Reb(1) + Reb(2) + Reb(3) And val_Rbrand <= Reb(1) + Reb(2) + Reb(3) + Reb(4) Then
                Play.PlayerWithBall = 4
            Else
                Play.PlayerWithBall = 5
            End If
        ElseIf ReboundingTeam = "Away" Then
            val_Rbrand = Int(TotalRebD * Rnd()) + 1
            If val_Rbrand <= RebD(1) Then
                Play.PlayerWithBall = 1
            ElseIf val_Rbrand > RebD(1) And val_Rbrand <= RebD(1) + RebD(2) Then
                Play.PlayerWithBall = 2
            ElseIf val_Rbrand > RebD(1) + RebD(2) And val_Rbrand <= RebD(1) + RebD(2) + RebD(3) Then
                Play.PlayerWithBall = 3
            ElseIf val_Rbrand > RebD(1) + RebD(2) + RebD(3) And val_Rbrand <= RebD(1) + RebD(2) + RebD(3) + RebD(4) Then
                Play.PlayerWithBall = 4
            Else
                Play.PlayerWithBall = 5
            End If
        End If

        'Since the offensive or defensive player was determined to get the rebound, we need to reassign the players location
        i = 1
        ' This scans all 16 floor locations and the last match wins. If none matches, BallPosition
        ' keeps its old value.
        Do
            If Or_Def = "Offensive" Then
                If Play.OffenseLocation(i) = Play.PlayerWithBall Then
                    Play.BallPosition = i
                End If
            Else
                If (Play.DefenseLocation(i) = Play.PlayerWithBall) Or (Play.DefenseLocation2(i) = Play.PlayerWithBall) Then
                    Play.BallPosition = i
                End If
            End If
            i = i + 1
        Loop Until i > 16

        'Record box score statistics

        If ((PlayResults.PlayResult <> "Block") And (PlayResults.PlayResult <> "Block2") And (Play.FoulOnPlay = False)) Or ((PlayResults.PlayResult = "FT Miss") And (Play.FoulOnPlay = True)) Then
            If (ReboundingTeam = "Home") And (Or_Def = "Defensive") Then
                g_BoxScore(0, Play.PlayerWithBall).DRebs = g_BoxScore(0, Play.PlayerWithBall).DRebs + 1
            ElseIf ((ReboundingTeam = "Home") And (Or_Def = "Offensive")) Then
                g_BoxScore(0, Play.PlayerWithBall).ORebs = g_BoxScore(0, Play.PlayerWithBall).ORebs + 1
            ElseIf ((ReboundingTeam = "Away") And (Or_Def = "Defensive")) Then
                g_BoxScore(1, Play.PlayerWithBall).DRebs = g_BoxScore(1, Play.PlayerWithBall).DRebs + 1
            ElseIf ((ReboundingTeam = "Away") And (Or_Def = "Offensive")) Then
                g_BoxScore(1, Play.PlayerWithBall).ORebs = g_BoxScore(1, Play.PlayerWithBall).ORebs + 1
            End If
        End If

        time = GetTimeOffClock(2, 3)
        TakeTimeOff(time)
        UpDateClock()
        ' This must follow the box score check, which still needs this play's foul flag.
        Play.FoulOnPlay = False

        If (Or_Def = "Defensive") Then
            UpdatePossessPlayerIndicator()
            PlayResults.PlayFlag = "ContinuePossession"
            UpDateRebound("DefRebound")
            g_MoveMode = "DefReb"
            frmGameScreen.MoveTimer.Enabled = True
            Exit Sub
        Else
            ' Locations below 10 start a new possession for the rebounder's team.
            If Play.BallPosition < 10 Then Play.IsNewPossession = True
            ' At these locations the offensive rebounder puts it back up when def_rrand is
            ' 10..100, 91 of 100 rolls. Otherwise play resumes normally.
            If Play.BallPosition = 12 Or Play.BallPosition = 13 Or Play.BallPosition >= 15 Then
                def_rrand = Int(100 * Rnd()) + 1
                If def_rrand >= 10 Then
                    PlayResults.PlayerDecision = "Shot"
                    PlayResults.PlayFlag = "CarryOutAction"
                Else
                    PlayResults.PlayFlag = "ContinuePossession"
                End If
            Else
                PlayResults.PlayFlag = "ContinuePossession"
            End If
            PlayResults.SecondChance = True
            ' Only offensive rebounds add a touch here.
            g_BoxScore(Play.Possession, Play.PlayerWithBall).Touches = g_BoxScore(Play.Possession, Play.PlayerWithBall).Touches + 1
            UpDateRebound("OffRebound")
            g_MoveMode = "HC"
            frmGameScreen.MoveTimer.Enabled = True
            Exit Sub
        End If

    End Sub

    Private Sub RunFreeThrowPlay()

        'FLOW CHART - 4.5 (Free Throw)
        'E. Based on whether they make it, add the result to the box score (players and box score)
        Dim Min_Found As Boolean
        Dim Misc As Short

        Dim a As Short, b As Short, c As Short, f As Short
        Dim ShotResult As Short

        My.Computer.Audio.Stop()
        PlayFreeThrowBzz()
        f = 0
        ' Both free-throw routines put the ball at location 14.
        Play.BallPosition = 14
        ShotResult = 0
        'Added change to randomization number based on energy left
        ShotResult = Int((100 - 7) * Rnd()) + 1
        b = Int(100 - ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).Rating_CurrentEnergy)
        ' Assigning back to a Short rounds half to even. Energy 80 gives 20/10 = 2, and energy 75
        ' gives 25/10 = 2.5, which becomes 2. A higher roll makes a miss likelier.
        b = b / 10
        ShotResult = ShotResult + b
        'F. If they make it record the result of the free throw to the team's score and sets the number of shots left to take
        g_BoxScore(Play.Possession, Play.PlayerWithBall).FTA = g_BoxScore(Play.Possession, Play.PlayerWithBall).FTA + 1
        If (ShotResult <= ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).Rating_FT) Then
            g_BoxScore(Play.Possession, Play.PlayerWithBall).FTM = g_BoxScore(Play.Possession, Play.PlayerWithBall).FTM + 1
            g_BoxScore(Play.Possession, Play.PlayerWithBall).Points = g_BoxScore(Play.Possession, Play.PlayerWithBall).Points + 1
            If Play.Possession = 0 Then    'if home team makes the free throw
                Play.ScoreHome = Play.ScoreHome + 1
            ElseIf Play.Possession = 1 Then    'if away team makes the free throw
                Play.ScoreAway = Play.ScoreAway + 1
            End If
            AddPoints(1)
            f = 1
            Play.BasketScored = True
            PlayResults.PlayResult = "1 Point"
            With frmGameScreen
                .labPopUp1.Text = ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).PlayerName & " (" & CurrentTeam(Play.Possession).TeamAbbrev & ") - " & g_BoxScore(Play.Possession, Play.PlayerWithBall).Points & " PTS - " & g_BoxScore(Play.Possession, Play.PlayerWithBall).FTM & "/" & g_BoxScore(Play.Possession, Play.PlayerWithBall).FTA & " FT"
                .imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & CurrentTeam(Play.Possession).LogoPath)
            End With
        Else
            PlayResults.PlayResult = "FT Miss"
            Play.BasketScored = False
        End If
        ' A FoulShotsLeft of 11 marks a shot that earns another only if made. A miss ends the trip
        ' (0), and a make leaves one shot (1).
        If PlayResults.FoulShotsLeft = 11 Then
            If (PlayResults.PlayResult = "FT Miss") Then
                PlayResults.FoulShotsLeft = 0
            Else
                PlayResults.FoulShotsLeft = 1
            End If
        Else
            PlayResults.FoulShotsLeft = PlayResults.FoulShotsLeft - 1
        End If

        ' Misc only picks among three wordings and has no effect on the result.
        Misc = Int(3 * Rnd()) + 1
        If PlayResults.PlayResult = "1 Point" Then
            UpDateFTShot("make")
            If Play.Possession = 0 Then
                UpDateFTShot("ftmake")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " makes the free throw"
        Else
            UpDateFTShot("miss")
            If Play.Possession = 1 Then
                UpDateFTShot("ftmiss")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " misses the free throw"
        End If

        ' f is 1 only on a make. The shooting side's five gain one on-floor point and the
        ' defenders' five lose one.
        If f > 0 Then
            For a = 1 To 5
                g_BoxScore(Play.Possession, a).OnFloor = g_BoxScore(Play.Possession, a).OnFloor + f
                g_BoxScore(Play.Defenders, a).OnFloor = g_BoxScore(Play.Defenders, a).OnFloor - f
            Next a
            ' Players on the 12-man roster are matched by PlayerID against the five on the floor.
            ' Those not found get the same plus or minus in OffFloor.
            For a = 1 To 12
                Min_Found = False
                For c = 1 To 5
                    If (ActivePlayers(Play.Possession, a).PlayerID = ActivePlayersByMinute(Play.Possession, c).PlayerID) Then
                        Min_Found = True
                    End If
                Next c
                If Min_Found = False Then
                    g_MinutesOffFloor(Play.Possession, a).OffFloor = g_MinutesOffFloor(Play.Possession, a).OffFloor + f
                End If
                Min_Found = False
                For c = 1 To 5
                    If (ActivePlayers(Play.Defenders, a).PlayerID = ActivePlayersByMinute(Play.Defenders, c).PlayerID) Then
                        Min_Found = True
                    End If
                Next c
                If Min_Found = False Then
                    g_MinutesOffFloor(Play.Defenders, a).OffFloor = g_MinutesOffFloor(Play.Defenders, a).OffFloor - f
                End If
            Next a
        End If

        ' Only after the last shot does the trip end. A miss sets up a rebound off the free throw,
        ' and a make continues after CheckForSubs.
        If PlayResults.FoulShotsLeft = 0 Then
            ShootingPlayer = 0
            ShootingTeam = 0
            If Play.BasketScored = False Then
                Play.IsInbounds = True
                Play.IsDeadball = False
                PlayResults.PlayFlag = "ReboundBallFT"
            Else
                CheckForSubs()
                Play.IsInbounds = False
                UpdatePossessPlayerIndicator()
                PlayResults.PlayFlag = "ContinuePossession"
            End If
        End If

        'When the free throws are completed, frmGameScreen displays an image and text background of a player scoring a basket
        If (f > 0) Then
            ' ShotMake2 tells the animation that more shots remain.
            If PlayResults.FoulShotsLeft = 0 Then
                g_MoveMode = "ShotMake"
            Else
                g_MoveMode = "ShotMake2"
            End If
            frmGameScreen.MoveTimer.Enabled = True
        Else
            g_MoveMode = "ShotMiss"
            frmGameScreen.MoveTimer.Enabled = True
        End If

    End Sub

    Private Sub RunTechPlay()

        Dim IncomingPossession As Short
        Dim k As Short
        Dim z As Short
        Dim ShotResult As Short, FouledPNum As Object, FTMade As Short
        Dim BestFT As Short
        Dim FTMakes As Short
        Dim Misc As Short

        IncomingPossession = Play.Possession

        Play.IsDeadball = True
        Play.IsInbounds = False
        Play.HomeTech = False
        Play.VisitorTech = False

        FouledPNum = 1
        FTMade = 0
        BestFT = 0

        k = 1

        Do
            ' Strict > keeps the earliest slot on a tie, so the best free-throw shooter on the
            ' floor takes every technical shot.
            If ActivePlayersByMinute(Play.Possession, k).Rating_FT > BestFT Then
                FouledPNum = k
                Play.PlayerWithBall = CShort(FouledPNum)
                BestFT = ActivePlayersByMinute(Play.Possession, k).Rating_FT
            End If
            k = k + 1
        Loop Until k > 5

        My.Computer.Audio.Stop()
        PlayTechBzz()

        Play.BallPosition = 14

        'Added change to randomization number to account for energy left
        ShotResult = Int(100 * Rnd()) + 1
        ' The fatigue penalty here is half the energy deficit, against a tenth in
        ' RunFreeThrowPlay. Energy 80 gives 20*5/10 = 10 added to a 1..100 roll.
        FTMakes = Int(100 - ActivePlayersByMinute(Play.Possession, FouledPNum).Rating_CurrentEnergy) * 5
        FTMakes = FTMakes / 10
        ShotResult = ShotResult + FTMakes
        g_BoxScore(Play.Possession, FouledPNum).FTA = g_BoxScore(Play.Possession, FouledPNum).FTA + 1
        Misc = Int(3 * Rnd()) + 1
        If (ShotResult <= ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).Rating_FT) Then
            g_BoxScore(Play.Possession, FouledPNum).FTM = g_BoxScore(Play.Possession, FouledPNum).FTM + 1
            g_BoxScore(Play.Possession, FouledPNum).Points = g_BoxScore(Play.Possession, FouledPNum).Points + 1
            If Play.Possession = 0 Then    'if home team makes the free throw
                Play.ScoreHome = Play.ScoreHome + 1
            ElseIf Play.Possession = 1 Then    'if away team makes the free throw
                Play.ScoreAway = Play.ScoreAway + 1
            End If
            AddPoints(1)
            FTMade = 1
            With frmGameScreen
                .labPopUp1.Text = ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).PlayerName & " (" & CurrentTeam(Play.Possession).TeamAbbrev & ") - " & g_BoxScore(Play.Possession, Play.PlayerWithBall).Points & " PTS - " & g_BoxScore(Play.Possession, Play.PlayerWithBall).FTM & "/" & g_BoxScore(Play.Possession, Play.PlayerWithBall).FTA & " FT"
                .imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & CurrentTeam(Play.Possession).LogoPath)
            End With
            UpDateFTShot("make")
            If Play.Possession = 0 Then
                UpDateFTShot("ftmake")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " makes the free throw"
        Else
            UpDateFTShot("miss")
            If Play.Possession = 1 Then
                UpDateFTShot("ftmiss")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = ActivePlayersByMinute(Play.Possession, Play.PlayerWithBall).LastName & " misses the free throw"
        End If

        g_TechShotsLeft = g_TechShotsLeft - 1

        ' When the technical shots run out, possession goes to g_PossessionSwitch, which is then
        ' reset to 0. Any regular shots still pending in FoulShotsLeft are taken next.
        If g_TechShotsLeft = 0 Then
            Play.Possession = g_PossessionSwitch
            If Play.Possession = 0 Then
                Play.Defenders = 1
            Else
                Play.Defenders = 0
            End If
            g_PossessionSwitch = 0
            CheckForSubs()
            If PlayResults.FoulShotsLeft > 0 Then
                PlayResults.PlayFlag = "ShootFreeThrow"
            Else
                Play.IsInbounds = False
                Play.BallPosition = 1
                Play.IsNewPossession = True
                PlayResults.PlayFlag = "ContinuePossession"
            End If
        End If

        ' The animation runs with the shooting team restored as Possession. The loop pumps Windows
        ' messages until MoveTimer is switched off, and only then does the new possession set
        ' above take effect.
        z = Play.Possession
        Play.Possession = IncomingPossession
        If (FTMade > 0) Then
            g_MoveMode = "ShotMake"
            frmGameScreen.MoveTimer.Enabled = True
        Else
            g_MoveMode = "ShotMiss"
            frmGameScreen.MoveTimer.Enabled = True
        End If
        While frmGameScreen.MoveTimer.Enabled = True
            Application.DoEvents()
        End While
        Play.Possession = z

    End Sub


End Class
