' Resolves three moments of a simulated possession: the rebound after a missed shot, a regular
' free throw and a technical free throw. Each method rolls Rnd against player ratings in
' CourtPlayers and writes the outcome into CourtStats and the Game state. It may then set
' PlayCall.PlayFlag, and it always sets MoveName and enables frmGameScreen.MoveTimer so the screen
' animates the result. PlayCall.FoulShotsLeft and g_TechShotsLeft count the remaining shots across
' repeated calls, one shot per call. RunTechPlay temporarily swaps Game.Possession and waits on
' the animation timer before it returns.
Option Strict Off
Option Explicit On

Partial Public Class CGameEngine

    'MAIN GAME VARIABLES
    ''' <summary>
    ''' This is counted down once per RunTechPlay call, and reaching 0 hands the ball to
    ''' g_PossessionSwitch.
    ''' </summary>
    Private g_TechShotsLeft As Short

    'SHOT

    Private Sub RunReboundPlay()

        'FLOW CHART 3.1
        'RunReboundPlay allows you to run a possession play that starts out with a rebound

        Dim i As Short
        ' Reb always holds the home team's weights and RebD the away team's, in slots 1 to 5 with
        ' slot 0 unused. Which array gets offensive and which gets defensive ratings depends on
        ' possession, so the draw below is home against away rather than offense against defense.
        Dim Reb(5) As Short
        Dim RebD(5) As Short
        ' These start at 0 as fresh locals on every call, which the summing loop relies on.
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
        ' Clears slots 1 to 5, so that when PlayerWithBall is above 5 and no branch below fills
        ' the offensive array, it counts as all zero.
        Do
            Reb(i) = 0
            RebD(i) = 0
            i = i + 1
        Loop Until i > 5
        k = 0
        y = 0
        Game.BasketScored = False
        ReboundingTeam = ""
        Or_Def = ""

        'Get the defensive and offensive rbd values
        'The Reb array is used to hold the rebounding ratings for each player
        'when attempting to grab a rebound

        Dim val_Rbrand As Short

        'Offensive team is trying on the rebound, assign player rebounding values
        'based on their location on the floor around the basket

        If Game.Possession = 0 Then
            'HOME IS POSSESSING THE BALL
            If Game.PlayerWithBall <= 3 Then
                'Guards on offense on rebounds
                Reb(1) = 0
                Reb(2) = 0
                Reb(3) = 0
                ' Only frontcourt players who did not shoot chase the offensive board, at half
                ' their OReb rating. For example, after a guard shot, OReb 60 and 50 in slots 4
                ' and 5 give weights 30 and 25.
                Reb(4) = Int(CourtPlayers(Game.Possession, 4).Rating_OReb / 2)
                Reb(5) = Int(CourtPlayers(Game.Possession, 5).Rating_OReb / 2)
            ElseIf Game.PlayerWithBall = 4 Then
                'Guided by shooting by forward on rebounds
                Reb(1) = 0
                Reb(2) = 0
                Reb(3) = Int(CourtPlayers(Game.Possession, 3).Rating_OReb / 2)
                Reb(4) = 0
                Reb(5) = Int(CourtPlayers(Game.Possession, 5).Rating_OReb / 2)
            ElseIf Game.PlayerWithBall = 5 Then
                'Guided by shooting by the center on rebounds
                Reb(1) = 0
                Reb(2) = 0
                Reb(3) = Int(CourtPlayers(Game.Possession, 3).Rating_OReb / 2)
                Reb(4) = Int(CourtPlayers(Game.Possession, 4).Rating_OReb / 2)
                Reb(5) = 0
            End If
            'Defense is trying on the rebound, assign player rebounding based on
            'based on their postion on the floor around the basket
            RebD(1) = 0
            ' Defenders in slots 2 to 5 use their full DReb, and slot 1 never rebounds, so a
            ' defensive rating point weighs twice an offensive one.
            RebD(2) = Int(CourtPlayers(Game.Defenders, 2).Rating_DReb)
            RebD(3) = Int(CourtPlayers(Game.Defenders, 3).Rating_DReb)
            RebD(4) = Int(CourtPlayers(Game.Defenders, 4).Rating_DReb)
            RebD(5) = Int(CourtPlayers(Game.Defenders, 5).Rating_DReb)
        Else
            'AWAY IS POSSESSING THE BALL
            If Game.PlayerWithBall <= 3 Then
                'Guards on offense on rebounds
                RebD(1) = 0
                RebD(2) = 0
                RebD(3) = 0
                RebD(4) = Int(CourtPlayers(Game.Possession, 4).Rating_OReb / 2)
                RebD(5) = Int(CourtPlayers(Game.Possession, 5).Rating_OReb / 2)
            ElseIf Game.PlayerWithBall = 4 Then
                'Guided by shooting by forward on rebounds
                RebD(1) = 0
                RebD(2) = 0
                RebD(3) = Int(CourtPlayers(Game.Possession, 3).Rating_OReb / 2)
                RebD(4) = 0
                RebD(5) = Int(CourtPlayers(Game.Possession, 5).Rating_OReb / 2)
            ElseIf Game.PlayerWithBall = 5 Then
                'Guided by shooting by the center on rebounds
                RebD(1) = 0
                RebD(2) = 0
                RebD(3) = Int(CourtPlayers(Game.Possession, 3).Rating_OReb / 2)
                RebD(4) = Int(CourtPlayers(Game.Possession, 4).Rating_OReb / 2)
                RebD(5) = 0
            End If
            ' Mirror of the home case: the home defenders' full DReb ratings go into Reb because
            ' Reb is always the home array.
            Reb(1) = 0
            Reb(2) = Int(CourtPlayers(Game.Defenders, 2).Rating_DReb)
            Reb(3) = Int(CourtPlayers(Game.Defenders, 3).Rating_DReb)
            Reb(4) = Int(CourtPlayers(Game.Defenders, 4).Rating_DReb)
            Reb(5) = Int(CourtPlayers(Game.Defenders, 5).Rating_DReb)
        End If

        i = 1

        Do
            TotalReb = TotalReb + Reb(i)
            TotalRebD = TotalRebD + RebD(i)
            i = i + 1
        Loop Until i > 5

        ' y is uniform from 1 to k, so home wins the board with chance TotalReb / k. For example,
        ' 55 and 220 give 55 of 275, or 20 percent. If every weight is 0, k is 0, y is 1 and the
        ' away branch is taken.
        k = TotalReb + TotalRebD
        y = Int(k * Rnd()) + 1

        ' Or_Def records whether the rebounding side is the side that had possession.
        If y <= TotalReb Then
            ReboundingTeam = "Home"
            If Game.Possession = 0 Then
                Or_Def = "Offensive"
            Else
                Or_Def = "Defensive"
            End If
        ElseIf y > TotalReb Then
            ReboundingTeam = "Away"
            If Game.Possession = 1 Then
                Or_Def = "Offensive"
            Else
                Or_Def = "Defensive"
            End If
        End If

        'Rebounding section to determine who actually gets the rebound

        If ReboundingTeam = "Home" Then
            ' Walks cumulative sums: with Reb = 0,0,0,30,25, values 1 to 30 pick slot 4 and 31 to
            ' 55 fall to slot 5. A zero-weight slot is never chosen, except that an all-zero array
            ' lands in the Else on slot 5.
            val_Rbrand = Int(TotalReb * Rnd()) + 1
            If val_Rbrand <= Reb(1) Then
                Game.PlayerWithBall = 1
            ElseIf val_Rbrand > Reb(1) And val_Rbrand <= Reb(1) + Reb(2) Then
                Game.PlayerWithBall = 2
            ElseIf val_Rbrand > Reb(1) + Reb(2) And val_Rbrand <= Reb(1) + Reb(2) + Reb(3) Then
                Game.PlayerWithBall = 3
            ElseIf val_Rbrand > Reb(1) + Reb(2) + Reb(3) And val_Rbrand <= Reb(1) + Reb(2) + Reb(3) + Reb(4) Then
                Game.PlayerWithBall = 4
            Else
                Game.PlayerWithBall = 5
            End If
        ElseIf ReboundingTeam = "Away" Then
            val_Rbrand = Int(TotalRebD * Rnd()) + 1
            If val_Rbrand <= RebD(1) Then
                Game.PlayerWithBall = 1
            ElseIf val_Rbrand > RebD(1) And val_Rbrand <= RebD(1) + RebD(2) Then
                Game.PlayerWithBall = 2
            ElseIf val_Rbrand > RebD(1) + RebD(2) And val_Rbrand <= RebD(1) + RebD(2) + RebD(3) Then
                Game.PlayerWithBall = 3
            ElseIf val_Rbrand > RebD(1) + RebD(2) + RebD(3) And val_Rbrand <= RebD(1) + RebD(2) + RebD(3) + RebD(4) Then
                Game.PlayerWithBall = 4
            Else
                Game.PlayerWithBall = 5
            End If
        End If

        'Since the offensive or defensive player was determined to get the rebound, we need to reassign the players location
        i = 1
        ' Scans all 16 floor spots for the rebounder, using the offensive layout for an offensive
        ' board and either defensive layout otherwise. If several spots match, the last one wins;
        ' if none matches, BallPosition keeps its old value.
        Do
            If Or_Def = "Offensive" Then
                If Game.OffenseLocation(i) = Game.PlayerWithBall Then
                    Game.BallPosition = i
                End If
            Else
                If (Game.DefenseLocation(i) = Game.PlayerWithBall) Or (Game.DefenseLocation2(i) = Game.PlayerWithBall) Then
                    Game.BallPosition = i
                End If
            End If
            i = i + 1
        Loop Until i > 16

        'Record box score statistics

        If ((PlayCall.PlayResult <> "Block") And (PlayCall.PlayResult <> "Block2") And (Game.FoulOnPlay = False)) Or ((PlayCall.PlayResult = "FT Miss") And (Game.FoulOnPlay = True)) Then
            If (ReboundingTeam = "Home") And (Or_Def = "Defensive") Then
                CourtStats(0, Game.PlayerWithBall).DRebs = CourtStats(0, Game.PlayerWithBall).DRebs + 1
            ElseIf ((ReboundingTeam = "Home") And (Or_Def = "Offensive")) Then
                CourtStats(0, Game.PlayerWithBall).ORebs = CourtStats(0, Game.PlayerWithBall).ORebs + 1
            ElseIf ((ReboundingTeam = "Away") And (Or_Def = "Defensive")) Then
                CourtStats(1, Game.PlayerWithBall).DRebs = CourtStats(1, Game.PlayerWithBall).DRebs + 1
            ElseIf ((ReboundingTeam = "Away") And (Or_Def = "Offensive")) Then
                CourtStats(1, Game.PlayerWithBall).ORebs = CourtStats(1, Game.PlayerWithBall).ORebs + 1
            End If
        End If

        ' Clock and scoreboard update before the branch, and FoulOnPlay is cleared only after the
        ' stats check above has read it.
        time = GetTimeOffClock(2, 3)
        TakeTimeOff(time)
        UpdateScoreboard()
        Game.FoulOnPlay = False

        ' On a defensive board the method ends with ContinuePossession and the DefReb move; it
        ' does not change Game.Possession itself.
        If (Or_Def = "Defensive") Then
            UpdatePossessPlayerIndicator()
            PlayCall.PlayFlag = "ContinuePossession"
            PBP_BallHandling("DefRebound")
            MoveName = "DefReb"
            frmGameScreen.MoveTimer.Enabled = True
            Exit Sub
        Else
            ' An offensive board at a spot numbered below 10 is flagged as a new possession.
            If Game.BallPosition < 10 Then Game.IsNewPossession = True
            ' At spots 12, 13 and 15 or higher, def_rrand values 10 to 100 (91 of 100) force an
            ' immediate shot, and 1 to 9 let the possession continue.
            If Game.BallPosition = 12 Or Game.BallPosition = 13 Or Game.BallPosition >= 15 Then
                def_rrand = Int(100 * Rnd()) + 1
                If def_rrand >= 10 Then
                    PlayCall.PlayerDecision = "Shot"
                    PlayCall.PlayFlag = "CarryOutAction"
                Else
                    PlayCall.PlayFlag = "ContinuePossession"
                End If
            Else
                PlayCall.PlayFlag = "ContinuePossession"
            End If
            ' Every offensive board sets SecondChance and counts a touch for the rebounder before
            ' the HC move starts.
            PlayCall.SecondChance = True
            CourtStats(Game.Possession, Game.PlayerWithBall).Touches = CourtStats(Game.Possession, Game.PlayerWithBall).Touches + 1
            PBP_BallHandling("OffRebound")
            MoveName = "HC"
            frmGameScreen.MoveTimer.Enabled = True
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Shoots one free throw per call for Game.PlayerWithBall, counting PlayCall.FoulShotsLeft
    ''' down. It reads Possession, Defenders, PlayerWithBall and FoulShotsLeft without setting them.
    ''' </summary>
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
        Game.BallPosition = 14
        ShotResult = 0
        'Added change to randomization number based on energy left
        ShotResult = Int((100 - 7) * Rnd()) + 1
        ' The 1 to 93 roll gets a fatigue penalty added, and a make needs the total at or below
        ' Rating_FT.
        b = Int(100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy)
        ' b is a Short, so under Option Strict Off the quotient is rounded back, half to even.
        ' Energy 80 gives 2, energy 75 gives 2.5, which becomes 2, and energy 65 gives 3.5, which
        ' becomes 4.
        b = b / 10
        ShotResult = ShotResult + b
        'F. If they make it record the result of the free throw to the team's score and sets the number of shots left to take
        CourtStats(Game.Possession, Game.PlayerWithBall).FTA = CourtStats(Game.Possession, Game.PlayerWithBall).FTA + 1
        ' For example, Rating_FT 80 with penalty 2 makes on rolls 1 to 78, which is 78 of 93, or
        ' about 84 percent. FTA was counted first, so misses are included.
        If (ShotResult <= CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_FT) Then
            CourtStats(Game.Possession, Game.PlayerWithBall).FTM = CourtStats(Game.Possession, Game.PlayerWithBall).FTM + 1
            CourtStats(Game.Possession, Game.PlayerWithBall).Points = CourtStats(Game.Possession, Game.PlayerWithBall).Points + 1
            If Game.Possession = 0 Then    'if home team makes the free throw
                Game.ScoreHome = Game.ScoreHome + 1
            ElseIf Game.Possession = 1 Then    'if away team makes the free throw
                Game.ScoreAway = Game.ScoreAway + 1
            End If
            UpdateStats(1)
            f = 1
            Game.BasketScored = True
            PlayCall.PlayResult = "1 Point"
            With frmGameScreen
                .labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Points & " PTS - " & CourtStats(Game.Possession, Game.PlayerWithBall).FTM & "/" & CourtStats(Game.Possession, Game.PlayerWithBall).FTA & " FT"
                .imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Possession).LogoPath)
            End With
        Else
            PlayCall.PlayResult = "FT Miss"
            Game.BasketScored = False
        End If
        ' A count of 11 is a conditional pair: a miss ends the trip at 0 and a make leaves exactly
        ' 1 more shot. Any other count just drops by one.
        If PlayCall.FoulShotsLeft = 11 Then
            If (PlayCall.PlayResult = "FT Miss") Then
                PlayCall.FoulShotsLeft = 0
            Else
                PlayCall.FoulShotsLeft = 1
            End If
        Else
            PlayCall.FoulShotsLeft = PlayCall.FoulShotsLeft - 1
        End If

        ' Misc chooses one of three play-by-play phrasings, each with a one-in-three chance.
        Misc = Int(3 * Rnd()) + 1
        If PlayCall.PlayResult = "1 Point" Then
            playSound("make")
            If Game.Possession = 0 Then
                playSound("ftmake")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes the free throw"
        Else
            playSound("miss")
            If Game.Possession = 1 Then
                playSound("ftmiss")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the free throw"
        End If

        ' f is 1 on a make and 0 on a miss. A make adds 1 to OnFloor for the scoring five and
        ' subtracts 1 for the defending five.
        If f > 0 Then
            For a = 1 To 5
                CourtStats(Game.Possession, a).OnFloor = CourtStats(Game.Possession, a).OnFloor + f
                CourtStats(Game.Defenders, a).OnFloor = CourtStats(Game.Defenders, a).OnFloor - f
            Next a
            ' Each of the 12 roster slots of both teams is matched to the court five by PlayerID.
            ' A player not on court gets the same +1 or -1 in OffFloor.
            For a = 1 To 12
                Min_Found = False
                For c = 1 To 5
                    If (TeamRosters(Game.Possession, a).PlayerID = CourtPlayers(Game.Possession, c).PlayerID) Then
                        Min_Found = True
                    End If
                Next c
                If Min_Found = False Then
                    BoxScores(Game.Possession, a).OffFloor = BoxScores(Game.Possession, a).OffFloor + f
                End If
                Min_Found = False
                For c = 1 To 5
                    If (TeamRosters(Game.Defenders, a).PlayerID = CourtPlayers(Game.Defenders, c).PlayerID) Then
                        Min_Found = True
                    End If
                Next c
                If Min_Found = False Then
                    BoxScores(Game.Defenders, a).OffFloor = BoxScores(Game.Defenders, a).OffFloor - f
                End If
            Next a
        End If

        ' The next PlayFlag is set only after the last shot; while shots remain, PlayFlag is left
        ' unchanged for the next call.
        If PlayCall.FoulShotsLeft = 0 Then
            ShootingPlayer = 0
            ShootingTeam = 0
            If Game.BasketScored = False Then
                Game.IsInbounds = True
                Game.IsDeadball = False
                ' A missed last shot becomes a live rebound. PlayResult is FT Miss, so
                ' RunReboundPlay's stats check credits that board whatever FoulOnPlay holds.
                PlayCall.PlayFlag = "ReboundBallFT"
            Else
                ' A made last shot allows substitutions and continues play; Game.Possession is not
                ' changed here.
                CheckForSubs()
                Game.IsInbounds = False
                UpdatePossessPlayerIndicator()
                PlayCall.PlayFlag = "ContinuePossession"
            End If
        End If

        'When the free throws are completed, frmGameScreen displays an image and text background of a player scoring a basket
        If (f > 0) Then
            ' ShotMake plays for the last make and ShotMake2 when shots remain. Every miss plays
            ' ShotMiss.
            If PlayCall.FoulShotsLeft = 0 Then
                MoveName = "ShotMake"
            Else
                MoveName = "ShotMake2"
            End If
            frmGameScreen.MoveTimer.Enabled = True
        Else
            MoveName = "ShotMiss"
            frmGameScreen.MoveTimer.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shoots one technical free throw per call for the possessing team's best shooter. When
    ''' g_TechShotsLeft reaches exactly 0 after the decrement, the ball passes to
    ''' iOldPossessionTeam. A count starting at 0 or below goes negative and never triggers that.
    ''' </summary>
    Private Sub RunTechPlay()

        Dim IncomingPossession As Short
        Dim k As Short
        Dim z As Short
        Dim ShotResult As Short, FouledPNum As Object, FTMade As Short
        Dim BestFT As Short
        Dim FTMakes As Short
        Dim Misc As Short

        ' Saved so the closing animation runs with the shooting team in Game.Possession, whatever
        ' the hand-back sets.
        IncomingPossession = Game.Possession

        Game.IsDeadball = True
        Game.IsInbounds = False
        Game.HomeTech = False
        Game.VisitorTech = False

        FouledPNum = 1
        FTMade = 0
        BestFT = 0

        k = 1

        ' Picks the highest Rating_FT on court, and the strict greater-than keeps the lowest slot
        ' on ties. If every rating is 0, FouledPNum stays 1 and PlayerWithBall is not reassigned.
        Do
            If CourtPlayers(Game.Possession, k).Rating_FT > BestFT Then
                FouledPNum = k
                Game.PlayerWithBall = CShort(FouledPNum)
                BestFT = CourtPlayers(Game.Possession, k).Rating_FT
            End If
            k = k + 1
        Loop Until k > 5

        My.Computer.Audio.Stop()
        PlayTechBzz()

        Game.BallPosition = 14

        'Added change to randomization number to account for energy left
        ShotResult = Int(100 * Rnd()) + 1
        ' The roll here is 1 to 100, and the penalty is half the missing energy. Energy 80 gives
        ' 20 * 5 = 100, then 100 / 10 = 10. With Rating_FT 85, rolls 1 to 75 make it, which is 75
        ' percent.
        FTMakes = Int(100 - CourtPlayers(Game.Possession, FouledPNum).Rating_CurrentEnergy) * 5
        FTMakes = FTMakes / 10
        ShotResult = ShotResult + FTMakes
        ' Stats are keyed by FouledPNum, an Object indexed late-bound under Option Strict Off,
        ' while the make test and the text use PlayerWithBall. Both hold the same slot whenever
        ' some rating is positive.
        CourtStats(Game.Possession, FouledPNum).FTA = CourtStats(Game.Possession, FouledPNum).FTA + 1
        Misc = Int(3 * Rnd()) + 1
        If (ShotResult <= CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_FT) Then
            CourtStats(Game.Possession, FouledPNum).FTM = CourtStats(Game.Possession, FouledPNum).FTM + 1
            CourtStats(Game.Possession, FouledPNum).Points = CourtStats(Game.Possession, FouledPNum).Points + 1
            If Game.Possession = 0 Then    'if home team makes the free throw
                Game.ScoreHome = Game.ScoreHome + 1
            ElseIf Game.Possession = 1 Then    'if away team makes the free throw
                Game.ScoreAway = Game.ScoreAway + 1
            End If
            UpdateStats(1)
            FTMade = 1
            With frmGameScreen
                .labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Points & " PTS - " & CourtStats(Game.Possession, Game.PlayerWithBall).FTM & "/" & CourtStats(Game.Possession, Game.PlayerWithBall).FTA & " FT"
                .imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Possession).LogoPath)
            End With
            playSound("make")
            If Game.Possession = 0 Then
                playSound("ftmake")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " makes the free throw"
        Else
            playSound("miss")
            If Game.Possession = 1 Then
                playSound("ftmiss")
            End If
            If Misc = 1 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Misc = 2 Then
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text & vbNewLine & CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).LastName & " misses the free throw"
        End If

        ' This count drops on every call, make or miss.
        g_TechShotsLeft = g_TechShotsLeft - 1

        If g_TechShotsLeft = 0 Then
            ' Possession returns to iOldPossessionTeam, Defenders becomes the other team, and
            ' iOldPossessionTeam is reset to 0.
            Game.Possession = iOldPossessionTeam
            If Game.Possession = 0 Then
                Game.Defenders = 1
            Else
                Game.Defenders = 0
            End If
            iOldPossessionTeam = 0
            CheckForSubs()
            ' Pending regular free throws are shot next; otherwise play restarts as a new
            ' possession from spot 1.
            If PlayCall.FoulShotsLeft > 0 Then
                PlayCall.PlayFlag = "ShootFreeThrow"
            Else
                Game.IsInbounds = False
                Game.BallPosition = 1
                Game.IsNewPossession = True
                PlayCall.PlayFlag = "ContinuePossession"
            End If
        End If

        ' z keeps the team after any hand-back while Possession is set back to the shooter for the
        ' animation. The loop pumps DoEvents so MoveTimer events can run until something disables
        ' the timer, and only then is z restored and the method returns.
        z = Game.Possession
        Game.Possession = IncomingPossession
        If (FTMade > 0) Then
            MoveName = "ShotMake"
            frmGameScreen.MoveTimer.Enabled = True
        Else
            MoveName = "ShotMiss"
            frmGameScreen.MoveTimer.Enabled = True
        End If
        While frmGameScreen.MoveTimer.Enabled = True
            Application.DoEvents()
        End While
        Game.Possession = z

    End Sub


End Class
