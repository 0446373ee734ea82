' Resolves what happens after a missed shot or a foul: one routine weights the players by their
' rebound ratings to pick who gets the loose ball, and two routines each shoot a single free throw
' and update stats, scores, sound and the game-cast forms. They share the GameClock state
' (Possession, Defenders, PlayerWithBall, BallPosition) and hand control onward by setting
' CurrentPlay.PlayFlag for the next step. A final missed free throw sets PlayFlag to
' "ReboundBallFT" and leaves PlayResult at "FT Miss", which the rebound routine checks before
' crediting rebound stats. The class fields HoldPosPoss and HolddeFT carry a saved possession and
' a countdown across successive FreeThrows calls.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic


Partial Public Class CGameCastEngine
    ''' <summary>
    ''' Team index (0 home, 1 away) that FreeThrows copies back into GameClock.Possession when
    ''' HolddeFT counts down to 0. FreeThrows then resets it to 0.
    ''' </summary>
    Dim HoldPosPoss As Short
    ''' <summary>
    ''' Countdown lowered by one on each FreeThrows call. The restore block runs only on the call
    ''' that brings it to exactly 0, so a value already at 0 or below goes negative and never
    ''' triggers the restore.
    ''' </summary>
    Dim HolddeFT As Short
    ''' <summary>
    ''' Indexed (team, slot): team 0 is home and 1 is away. Slots 1 to 5 are the players on the
    ''' floor.
    ''' </summary>
    ''' <summary>
    ''' Indexed (team, 1 to 12). Entries whose PlayerID is not among Rating's five are treated as on
    ''' the bench.
    ''' </summary>

    Private Sub RebRedundancy()
        ' Part1Rep always holds home-team weights and Part2Rep away-team weights, whichever side
        ' shot. So TotOff and TotDef below are the home and away totals, not offense and defense.
        ' Index 0 of each array is never used.
        Dim Part2Rep(5) As Short
        Dim Part1Rep(5) As Short
        Dim TotOff As Short
        Dim TotDef As Short
        Dim Cpu1 As Short
        Dim Cpu2 As Short
        Dim z As Short
        Dim y As Short
        For y = 1 To 5
            Part2Rep(y) = 0
            Part1Rep(y) = 0
        Next y
        TotOff = 0
        TotDef = 0
        GameClock.BasketScored = False
        Dim TeamRebounded As String = ""
        Dim RebPerspective As String = ""
        ' The shooting team only gets weights for the two slots among 3, 4 and 5 other than the
        ' shooter, at half their OReb (Int(55 / 2) = 27). A shooter in slot 3 or below uses slots
        ' 4 and 5. A PlayerWithBall above 5 leaves all offensive weights at 0. The defenders get
        ' their full DReb for slots 2 to 5. This relies on GameClock.Defenders being the team
        ' other than Possession.
        If GameClock.Possession = 0 Then 'home team misses
            If GameClock.PlayerWithBall <= 3 Then ' ball from inside low post
                Part1Rep(1) = 0
                Part1Rep(2) = 0
                Part1Rep(3) = 0
                Part1Rep(4) = Int(courtPlayers(GameClock.Possession, 4).Rating_OReb / 2)
                Part1Rep(5) = Int(courtPlayers(GameClock.Possession, 5).Rating_OReb / 2)
            ElseIf GameClock.PlayerWithBall = 4 Then ' ball from 3rd post up
                Part1Rep(1) = 0
                Part1Rep(2) = 0
                Part1Rep(3) = Int(courtPlayers(GameClock.Possession, 3).Rating_OReb / 2)
                Part1Rep(4) = 0
                Part1Rep(5) = Int(courtPlayers(GameClock.Possession, 5).Rating_OReb / 2)
            ElseIf GameClock.PlayerWithBall = 5 Then ' ball from 3rd post down
                Part1Rep(1) = 0
                Part1Rep(2) = 0
                Part1Rep(3) = Int(courtPlayers(GameClock.Possession, 3).Rating_OReb / 2)
                Part1Rep(4) = Int(courtPlayers(GameClock.Possession, 4).Rating_OReb / 2)
                Part1Rep(5) = 0
            End If
            Part2Rep(1) = 0 'No perimeter players can get a rebound
            Part2Rep(2) = Int(courtPlayers(GameClock.Defenders, 2).Rating_DReb)
            Part2Rep(3) = Int(courtPlayers(GameClock.Defenders, 3).Rating_DReb)
            Part2Rep(4) = Int(courtPlayers(GameClock.Defenders, 4).Rating_DReb)
            Part2Rep(5) = Int(courtPlayers(GameClock.Defenders, 5).Rating_DReb)
        Else 'away team missed
            If GameClock.PlayerWithBall <= 3 Then
                'low post
                Part2Rep(1) = 0
                Part2Rep(2) = 0
                Part2Rep(3) = 0
                Part2Rep(4) = Int(courtPlayers(GameClock.Possession, 4).Rating_OReb / 2)
                Part2Rep(5) = Int(courtPlayers(GameClock.Possession, 5).Rating_OReb / 2)
            ElseIf GameClock.PlayerWithBall = 4 Then ' ball up high
                Part2Rep(1) = 0
                Part2Rep(2) = 0
                Part2Rep(3) = Int(courtPlayers(GameClock.Possession, 3).Rating_OReb / 2)
                Part2Rep(4) = 0
                Part2Rep(5) = Int(courtPlayers(GameClock.Possession, 5).Rating_OReb / 2)
            ElseIf GameClock.PlayerWithBall = 5 Then ' ball down low
                Part2Rep(1) = 0
                Part2Rep(2) = 0
                Part2Rep(3) = Int(courtPlayers(GameClock.Possession, 3).Rating_OReb / 2)
                Part2Rep(4) = Int(courtPlayers(GameClock.Possession, 4).Rating_OReb / 2)
                Part2Rep(5) = 0
            End If
            Part1Rep(1) = 0 'no perimeter players can get a rebound
            Part1Rep(2) = Int(courtPlayers(GameClock.Defenders, 2).Rating_DReb)
            Part1Rep(3) = Int(courtPlayers(GameClock.Defenders, 3).Rating_DReb)
            Part1Rep(4) = Int(courtPlayers(GameClock.Defenders, 4).Rating_DReb)
            Part1Rep(5) = Int(courtPlayers(GameClock.Defenders, 5).Rating_DReb)
        End If
        For z = 1 To 5
            TotOff = TotOff + Part1Rep(z)
            TotDef = TotDef + Part2Rep(z)
        Next z
        Dim TotReb As Short
        TotReb = TotOff + TotDef
        Dim RebDeterm As Short
        ' RebDeterm falls in 1..TotReb. Example: home shoots from slot 2 with slot 4 OReb 60 (30)
        ' and slot 5 OReb 50 (25), so TotOff is 55. Away DReb of 40, 50, 70 and 80 gives TotDef
        ' 240. Rolls 1 to 55 of 295, about 19%, are home offensive boards.
        RebDeterm = Int(TotReb * Rnd()) + 1
        ' If both totals are 0, RebDeterm is 1, which fails this test, so the away team gets the
        ' ball.
        If RebDeterm <= TotOff Then
            TeamRebounded = "Home"
            If GameClock.Possession = 0 Then
                RebPerspective = "Offensive"
            Else
                RebPerspective = "Defensive"
            End If
        ElseIf RebDeterm > TotOff Then
            TeamRebounded = "Away"
            If GameClock.Possession = 1 Then
                RebPerspective = "Offensive"
            Else
                RebPerspective = "Defensive"
            End If
        End If
        If TeamRebounded = "Home" Then
            Dim Pass1 As Short
            ' Pass1 walks the cumulative weights to pick a slot. Slot 1's weight is 0 in every
            ' branch, so its range is empty and it is never chosen. The final Else catches
            ' whatever remains, including a zero total, which lands on slot 5.
            Pass1 = Int(TotOff * Rnd()) + 1
            If Pass1 <= Part1Rep(1) Then
                GameClock.PlayerWithBall = 1
            ElseIf Pass1 > Part1Rep(1) And Pass1 <= Part1Rep(1) + Part1Rep(2) Then
                GameClock.PlayerWithBall = 2
            ElseIf Pass1 > Part1Rep(1) + Part1Rep(2) And Pass1 <= Part1Rep(1) + Part1Rep(2) + Part1Rep(3) Then
                GameClock.PlayerWithBall = 3
            ElseIf Pass1 > Part1Rep(1) + Part1Rep(2) + Part1Rep(3) And Pass1 <= Part1Rep(1) + Part1Rep(2) + Part1Rep(3) + Part1Rep(4) Then
                GameClock.PlayerWithBall = 4
            Else
                GameClock.PlayerWithBall = 5
            End If
        ElseIf TeamRebounded = "Away" Then
            Dim Pass1 As Short
            Pass1 = Int(TotDef * Rnd()) + 1
            If Pass1 <= Part2Rep(1) Then
                GameClock.PlayerWithBall = 1
            ElseIf Pass1 > Part2Rep(1) And Pass1 <= Part2Rep(1) + Part2Rep(2) Then
                GameClock.PlayerWithBall = 2
            ElseIf Pass1 > Part2Rep(1) + Part2Rep(2) And Pass1 <= Part2Rep(1) + Part2Rep(2) + Part2Rep(3) Then
                GameClock.PlayerWithBall = 3
            ElseIf Pass1 > Part2Rep(1) + Part2Rep(2) + Part2Rep(3) And Pass1 <= Part2Rep(1) + Part2Rep(2) + Part2Rep(3) + Part2Rep(4) Then
                GameClock.PlayerWithBall = 4
            Else
                GameClock.PlayerWithBall = 5
            End If
        End If

        ' Maps the rebounder's slot to a court spot. The offense table is used for offensive
        ' boards, and either defense table for defensive ones. The last matching z wins, and no
        ' match leaves BallPosition unchanged.
        For z = 1 To 16
            If RebPerspective = "Offensive" Then
                If GameClock.OffenseLocation(z) = GameClock.PlayerWithBall Then
                    GameClock.BallPosition = z
                End If
            Else
                If GameClock.DefenseLocation(z) = GameClock.PlayerWithBall Or GameClock.DefenseLocation2(z) = GameClock.PlayerWithBall Then
                    GameClock.BallPosition = z
                End If
            End If
        Next
        ' Rebounds are credited unless the miss was a block or came with a foul, except that a
        ' free-throw miss with FoulOnPlay set still counts. This test must run before FoulOnPlay
        ' is cleared a few lines below.
        If (CurrentPlay.PlayResult <> "Block" And CurrentPlay.PlayResult <> "Block2" And GameClock.FoulOnPlay = False) Or (CurrentPlay.PlayResult = "FT Miss" And GameClock.FoulOnPlay = True) Then
            If TeamRebounded = "Home" And RebPerspective = "Defensive" Then
                courtPlayerStats(0, GameClock.PlayerWithBall).DRebs = courtPlayerStats(0, GameClock.PlayerWithBall).DRebs + 1
            ElseIf TeamRebounded = "Home" And RebPerspective = "Offensive" Then
                courtPlayerStats(0, GameClock.PlayerWithBall).ORebs = courtPlayerStats(0, GameClock.PlayerWithBall).ORebs + 1
            ElseIf TeamRebounded = "Away" And RebPerspective = "Defensive" Then
                courtPlayerStats(1, GameClock.PlayerWithBall).DRebs = courtPlayerStats(1, GameClock.PlayerWithBall).DRebs + 1
            ElseIf TeamRebounded = "Away" And RebPerspective = "Offensive" Then
                courtPlayerStats(1, GameClock.PlayerWithBall).ORebs = courtPlayerStats(1, GameClock.PlayerWithBall).ORebs + 1
            End If
        End If

        Cpu2 = GetTimeOffClock(2, 3)
        TakeTimeOff(Cpu2)
        UpdateScoreboard()
        GameClock.FoulOnPlay = False

        ' Only a defensive board calls NewPossession. Neither branch changes GameClock.Possession
        ' directly.
        If RebPerspective = "Defensive" Then

            NewPossession()
            CurrentPlay.PlayFlag = "ContinuePossession"
            doPlayText("DefRebound")

        Else
            ' On an offensive board, spots below 10 mark a new possession. Spots 12, 13 and 15 or
            ' above give a putback chance: Part3 from 10 to 100 (91 of 100 rolls) forces a shot,
            ' and the rest continue the possession.
            If GameClock.BallPosition < 10 Then GameClock.IsNewPossession = True

            If GameClock.BallPosition = 12 Or GameClock.BallPosition = 13 Or GameClock.BallPosition >= 15 Then
                Dim Part3 As Short
                Part3 = Int(100 * Rnd()) + 1
                If Part3 >= 10 Then

                    CurrentPlay.PlayerDecision = "Shot"
                    CurrentPlay.PlayFlag = "CarryOutAction"

                Else
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
            Else
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
            ' The Touches credit goes to the Possession team because an offensive rebounder
            ' belongs to it.
            CurrentPlay.SecondChance = True
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1
            doPlayText("OffRebound")

        End If

    End Sub

    ''' <summary>
    ''' Shoots one free throw for the current PlayerWithBall, updates FoulShotsLeft, and picks the
    ''' follow-up play only once no shots remain.
    ''' </summary>
    Private Sub StartingFreeThrow()
        Dim Part1 As Short
        Dim Part2 As Short
        Dim Part3 As Short
        Dim q As Short
        Dim IntOffScore As Short
        Dim TempFree As String
        Dim TempCpu As Short

        IntOffScore = 0
        GameClock.BallPosition = 14
        'center the ball below the goal
        Part1 = 0
        ' The roll is 1 to 93 plus an energy penalty. Assigning Part2 / 10 to a Short rounds to
        ' nearest with ties to even (energy 75 gives 2.5, which becomes 2). Example: energy 80
        ' gives a penalty of 2, so a shooter with Rating_FT 80 scores when the raw roll is 78 or
        ' less, 78 of 93 (about 84%).
        Part1 = Int(93 * Rnd()) + 1 'calc Rnd
        Part2 = Int(100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy)
        Part2 = Part2 / 10 'penalty based on current ENERGY
        Part1 = Part1 + Part2

        ' FTA is counted before the roll, so the popup's made/attempted text already includes this
        ' shot.
        courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTA + 1

        If Part1 <= courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_FT Then
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTM + 1
            courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points + 1
            If GameClock.Possession = 0 Then
                GameClock.ScoreHome = GameClock.ScoreHome + 1
            ElseIf GameClock.Possession = 1 Then
                GameClock.ScoreAway = GameClock.ScoreAway + 1
            End If
            UpdateGameStats((1))
            ' IntOffScore stays 0 on a miss, which skips the on/off-floor tallies below.
            IntOffScore = 1
            GameClock.BasketScored = True
            CurrentPlay.PlayResult = "1 Point"
            frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & Chr(32) & "(" & teams(GameClock.Possession).TeamAbbrev & ")" & " - " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points) & " PTS - " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTM) & "/" & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTA) & " FT"
            frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & teams(GameClock.Possession).LogoPath)
        Else
            CurrentPlay.PlayResult = "FT Miss"
            GameClock.BasketScored = False
        End If
        ' A count of 11 is handled specially: a miss ends the sequence at 0, and a make leaves
        ' exactly one more shot. Any other count drops by one whatever the result (2 becomes 1).
        If CurrentPlay.FoulShotsLeft = 11 Then
            If CurrentPlay.PlayResult = "FT Miss" Then
                CurrentPlay.FoulShotsLeft = 0
            Else
                CurrentPlay.FoulShotsLeft = 1
            End If
        Else
            CurrentPlay.FoulShotsLeft = CurrentPlay.FoulShotsLeft - 1
        End If
        'Rnd phrase generator
        Part2 = Int(3 * Rnd()) + 1
        ' Part2 is reused here as a phrase picker from 1 to 3. The extra "ftmake" sound plays only
        ' when home shoots, and "ftmiss" only when away shoots.
        If CurrentPlay.PlayResult = "1 Point" Then 'buckets
            ProcessSound("make")
            If GameClock.Possession = 0 Then
                ProcessSound("ftmake")
            End If
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes the free throw"
            ScrollGameCast()

            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(teams(GameClock.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes free throw"
        Else
            ProcessSound("miss")
            If GameClock.Possession = 1 Then ProcessSound("ftmiss")
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the free throw"
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(teams(GameClock.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses free throw"
        End If
        Dim z As Short, y As Short, Someguy As Boolean

        ' Each made point is added to the shooting team's five on-floor entries and subtracted
        ' from the defenders'. Roster entries 1 to 12 on each team are matched by PlayerID against
        ' the five court slots to find the bench.
        If IntOffScore > 0 Then ' the shooter scored a basket
            For z = 1 To 5
                courtPlayerStats(GameClock.Possession, z).OnFloor = courtPlayerStats(GameClock.Possession, z).OnFloor + IntOffScore
                courtPlayerStats(GameClock.Defenders, z).OnFloor = courtPlayerStats(GameClock.Defenders, z).OnFloor - IntOffScore
            Next z
            For z = 1 To 12
                Someguy = False
                For y = 1 To 5
                    If rosterPlayers(GameClock.Possession, z).PlayerID = courtPlayers(GameClock.Possession, y).PlayerID Then Someguy = True
                Next
                If Not Someguy Then rosterPlayerStats(GameClock.Possession, z).OffFloor = rosterPlayerStats(GameClock.Possession, z).OffFloor + IntOffScore
                Someguy = False
                For y = 1 To 5
                    If rosterPlayers(GameClock.Defenders, z).PlayerID = courtPlayers(GameClock.Defenders, y).PlayerID Then Someguy = True
                Next
                If Not Someguy Then rosterPlayerStats(GameClock.Defenders, z).OffFloor = rosterPlayerStats(GameClock.Defenders, z).OffFloor - IntOffScore
            Next
        End If
        ' While shots remain, PlayFlag is left as it was. After a final miss, PlayResult stays "FT
        ' Miss" and play moves to a live rebound. After a final make, subs are checked and a new
        ' possession starts.
        If CurrentPlay.FoulShotsLeft = 0 Then
            ShootingPlayer = 0
            ShootingTeam = 0
            If GameClock.BasketScored = False Then 'shooter missed
                GameClock.IsInbounds = True
                GameClock.IsDeadball = False

                CurrentPlay.PlayFlag = "ReboundBallFT"

            Else 'shooter scored
                CheckForSubs()
                GameClock.IsInbounds = False
                NewPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shoots one free throw with the Possession team's best free-throw shooter, then uses the
    ''' HolddeFT countdown to decide when to restore the saved possession and route the next play.
    ''' </summary>
    Private Sub FreeThrows()
        Dim c As Short
        Dim t As Short
        Dim PlayerToShoot As Object
        Dim HoldPos As Short
        Dim StartPoss As Short = GameClock.Possession
        'CALLED BY MAIN DECISIONMAKER FOR SHOT AFTER THE FOUL BUT BEFORE INBOUND

        GameClock.IsDeadball = True 'dissallows subbing during a FT attempt 

        GameClock.IsInbounds = False
        GameClock.HomeTech = False
        GameClock.VisitorTech = False
        PlayerToShoot = 1
        HoldPos = 0
        Dim BestFTS As Short
        BestFTS = 0
        ' Picks the highest Rating_FT on the floor. Strict > gives ties to the lowest slot. If no
        ' rating exceeds 0, PlayerToShoot stays 1 while PlayerWithBall keeps its earlier value, so
        ' stats go to slot 1 but the rating test and the text use PlayerWithBall.
        For t = 1 To 5
            If courtPlayers(GameClock.Possession, t).Rating_FT > BestFTS Then
                PlayerToShoot = t
                GameClock.PlayerWithBall = PlayerToShoot
                BestFTS = courtPlayers(GameClock.Possession, t).Rating_FT
            End If
        Next t
        GameClock.BallPosition = 14
        'center the ball below the goal
        Dim Part1 As Short, Part2 As Short, Part3 As Short, q As Short
        Dim TempFree As String
        Dim TempCpu As Short

        ' The roll is 1 to 100 plus half the energy deficit ((100 - energy) * 5 / 10). Example:
        ' energy 80 gives 10, so a Rating_FT of 85 scores when the raw roll is 75 or less, 75%.
        ' This penalty is heavier than StartingFreeThrow's tenth of the deficit on a 1 to 93 roll.
        Part1 = Int(100 * Rnd()) + 1 'calc RND      
        Part2 = Int(100 - courtPlayers(GameClock.Possession, PlayerToShoot).Rating_CurrentEnergy) * 5
        Part2 = Part2 / 10
        Part1 = Part1 + Part2
        courtPlayerStats(GameClock.Possession, PlayerToShoot).FTA = courtPlayerStats(GameClock.Possession, PlayerToShoot).FTA + 1
        ' Part2 becomes the 1 to 3 phrase picker before the make test, which reads only Part1.
        Part2 = Int(3 * Rnd()) + 1 'calc RND
        If Part1 <= courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_FT Then
            courtPlayerStats(GameClock.Possession, PlayerToShoot).FTM = courtPlayerStats(GameClock.Possession, PlayerToShoot).FTM + 1
            courtPlayerStats(GameClock.Possession, PlayerToShoot).Points = courtPlayerStats(GameClock.Possession, PlayerToShoot).Points + 1
            If GameClock.Possession = 0 Then
                GameClock.ScoreHome = GameClock.ScoreHome + 1
            ElseIf GameClock.Possession = 1 Then
                GameClock.ScoreAway = GameClock.ScoreAway + 1
            End If
            UpdateGameStats((1)) 'update shooter body recs
            HoldPos = 1

            frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & Chr(32) & "(" & teams(GameClock.Possession).TeamAbbrev & ")" & " - " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points) & " PTS - " & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTM) & "/" & CStr(courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FTA) & " FT"
            frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & teams(GameClock.Possession).LogoPath)

            ProcessSound("make")
            If GameClock.Possession = 0 Then
                ProcessSound("ftmake")
            End If
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " makes the free throw"
            ScrollGameCast()

            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(teams(GameClock.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " makes free throw"
        Else
            ProcessSound("miss")
            If GameClock.Possession = 1 Then
                ProcessSound("ftmiss")
            End If
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).LastName & " misses the free throw"
            ScrollGameCast()

            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & teams(GameClock.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(teams(GameClock.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " misses free throw"
        End If
        ' The restore runs only when the countdown reaches exactly 0. Defenders is then set to the
        ' opposite team so later code indexing by Defenders stays consistent.
        HolddeFT = HolddeFT - 1
        If HolddeFT = 0 Then 'if last one
            GameClock.Possession = HoldPosPoss
            If GameClock.Possession = 0 Then
                GameClock.Defenders = 1
            Else
                GameClock.Defenders = 0
            End If
            HoldPosPoss = 0

            CheckForSubs()
            ' FreeThrows never changes FoulShotsLeft. A positive count routes to another
            ' "ShootFreeThrow"; otherwise the ball goes to spot 1 as a new possession.
            If CurrentPlay.FoulShotsLeft > 0 Then
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            Else 'no more freebies. kill clock (ONLY if the reason Free Throws is based on a team foul)
                GameClock.IsInbounds = False
                GameClock.BallPosition = 1
                GameClock.IsNewPossession = True
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        End If
        ' Together these three assignments leave Possession at the value it held just before them.
        ' The StartPoss write is overwritten at once, so any restore from HoldPosPoss above
        ' stands.
        t = GameClock.Possession
        GameClock.Possession = StartPoss
        GameClock.Possession = t
    End Sub

End Class
