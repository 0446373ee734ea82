Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic


Partial Public Class CGameCastEngine
    ''' <summary>
    ''' The team that takes possession when HolddeFT reaches zero in FreeThrows; it is reset to 0
    ''' afterwards.
    ''' </summary>
    Dim HoldPosPoss As Short
    ''' <summary>
    ''' The shots left in the current FreeThrows sequence, decremented once per call.
    ''' </summary>
    Dim HolddeFT As Short
    ''' <summary>
    ''' Indexed (team, slot): team 0 is home and 1 is away. Slots 1 to 5 are the players on the
    ''' floor.
    ''' </summary>
    Dim Rating(,) As PlayerRecord
    Dim Box(,) As BoxLine
    Dim Team() As TeamRecord
    ''' <summary>
    ''' Indexed (team, 1 to 12). Entries whose PlayerID is not among Rating's five are treated as on
    ''' the bench.
    ''' </summary>
    Dim Sub1(,) As PlayerRecord
    Dim NBAGame As GameState
    Dim BoxSub(,) As BoxLine
    Dim PlayState As PlayInfo

    Private Sub RebRedundancy()
        Dim Part2Rep(5) As Short
        ' Part1Rep always holds the home weights and Part2Rep the away weights, whichever side
        ' shot. TotOff and TotDef below are therefore home and away totals, not offence and
        ' defence.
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
        NBAGame.BasketScored = False
        Dim TeamRebounded As String = ""
        Dim RebPerspective As String = ""
        If NBAGame.Possession = 0 Then 'home team misses
            ' The shooting side's weights are half their OReb, and only two of slots 3 to 5 get
            ' any. Those are 4 and 5 when slot 1 to 3 had the ball, and otherwise the two besides
            ' the holder. The defending side gets full DReb for slots 2 to 5.
            If NBAGame.PlayerWithBall <= 3 Then ' ball from inside low post
                Part1Rep(1) = 0
                Part1Rep(2) = 0
                Part1Rep(3) = 0
                Part1Rep(4) = Int(Rating(NBAGame.Possession, 4).Rating_OReb / 2)
                Part1Rep(5) = Int(Rating(NBAGame.Possession, 5).Rating_OReb / 2)
            ElseIf NBAGame.PlayerWithBall = 4 Then ' ball from 3rd post up
                Part1Rep(1) = 0
                Part1Rep(2) = 0
                Part1Rep(3) = Int(Rating(NBAGame.Possession, 3).Rating_OReb / 2)
                Part1Rep(4) = 0
                Part1Rep(5) = Int(Rating(NBAGame.Possession, 5).Rating_OReb / 2)
            ElseIf NBAGame.PlayerWithBall = 5 Then ' ball from 3rd post down
                Part1Rep(1) = 0
                Part1Rep(2) = 0
                Part1Rep(3) = Int(Rating(NBAGame.Possession, 3).Rating_OReb / 2)
                Part1Rep(4) = Int(Rating(NBAGame.Possession, 4).Rating_OReb / 2)
                Part1Rep(5) = 0
            End If
            Part2Rep(1) = 0 'No perimeter players can get a rebound
            Part2Rep(2) = Int(Rating(NBAGame.Defenders, 2).Rating_DReb)
            Part2Rep(3) = Int(Rating(NBAGame.Defenders, 3).Rating_DReb)
            Part2Rep(4) = Int(Rating(NBAGame.Defenders, 4).Rating_DReb)
            Part2Rep(5) = Int(Rating(NBAGame.Defenders, 5).Rating_DReb)
        Else 'away team missed
            If NBAGame.PlayerWithBall <= 3 Then
                'low post
                Part2Rep(1) = 0
                Part2Rep(2) = 0
                Part2Rep(3) = 0
                Part2Rep(4) = Int(Rating(NBAGame.Possession, 4).Rating_OReb / 2)
                Part2Rep(5) = Int(Rating(NBAGame.Possession, 5).Rating_OReb / 2)
            ElseIf NBAGame.PlayerWithBall = 4 Then ' ball up high
                Part2Rep(1) = 0
                Part2Rep(2) = 0
                Part2Rep(3) = Int(Rating(NBAGame.Possession, 3).Rating_OReb / 2)
                Part2Rep(4) = 0
                Part2Rep(5) = Int(Rating(NBAGame.Possession, 5).Rating_OReb / 2)
            ElseIf NBAGame.PlayerWithBall = 5 Then ' ball down low
                Part2Rep(1) = 0
                Part2Rep(2) = 0
                Part2Rep(3) = Int(Rating(NBAGame.Possession, 3).Rating_OReb / 2)
                Part2Rep(4) = Int(Rating(NBAGame.Possession, 4).Rating_OReb / 2)
                Part2Rep(5) = 0
            End If
            Part1Rep(1) = 0 'no perimeter players can get a rebound
            Part1Rep(2) = Int(Rating(NBAGame.Defenders, 2).Rating_DReb)
            Part1Rep(3) = Int(Rating(NBAGame.Defenders, 3).Rating_DReb)
            Part1Rep(4) = Int(Rating(NBAGame.Defenders, 4).Rating_DReb)
            Part1Rep(5) = Int(Rating(NBAGame.Defenders, 5).Rating_DReb)
        End If
        For z = 1 To 5
            TotOff = TotOff + Part1Rep(z)
            TotDef = TotDef + Part2Rep(z)
        Next z
        Dim TotReb As Short
        TotReb = TotOff + TotDef
        Dim RebDeterm As Short
        ' Home takes the rebound when the roll is 1..TotOff and away takes it otherwise. Example:
        ' home misses from the low post with slots 4 and 5 at OReb 60 and 40, giving 30+20=50.
        ' Away DReb for slots 2 to 5 is 20+30+50+60=160, so TotReb is 210 and home rebounds on 50
        ' of 210 rolls, about 24%. If every weight is zero the roll is 1, and the away team gets
        ' the ball.
        RebDeterm = Int(TotReb * Rnd()) + 1
        If RebDeterm <= TotOff Then
            TeamRebounded = "Home"
            If NBAGame.Possession = 0 Then
                RebPerspective = "Offensive"
            Else
                RebPerspective = "Defensive"
            End If
        ElseIf RebDeterm > TotOff Then
            TeamRebounded = "Away"
            If NBAGame.Possession = 1 Then
                RebPerspective = "Offensive"
            Else
                RebPerspective = "Defensive"
            End If
        End If
        If TeamRebounded = "Home" Then
            Dim Pass1 As Short
            ' Walks the running weight totals in slot order. Slot 1 always weighs zero, so it is
            ' never picked. Any roll past slot 4's running total goes to slot 5, and so does the
            ' roll when all weights are zero.
            Pass1 = Int(TotOff * Rnd()) + 1
            If Pass1 <= Part1Rep(1) Then
                NBAGame.PlayerWithBall = 1
            ElseIf Pass1 > Part1Rep(1) And Pass1 <= Part1Rep(1) + Part1Rep(2) Then
                NBAGame.PlayerWithBall = 2
            ElseIf Pass1 > Part1Rep(1) + Part1Rep(2) And Pass1 <= Part1Rep(1) + Part1Rep(2) + Part1Rep(3) Then
                NBAGame.PlayerWithBall = 3
            ElseIf Pass1 > Part1Rep(1) + Part1Rep(2) + Part1Rep(3) And Pass1 <= Part1Rep(1) + Part1Rep(2) + Part1Rep(3) + Part1Rep(4) Then
                NBAGame.PlayerWithBall = 4
            Else
                NBAGame.PlayerWithBall = 5
            End If
        ElseIf TeamRebounded = "Away" Then
            Dim Pass1 As Short
            Pass1 = Int(TotDef * Rnd()) + 1
            If Pass1 <= Part2Rep(1) Then
                NBAGame.PlayerWithBall = 1
            ElseIf Pass1 > Part2Rep(1) And Pass1 <= Part2Rep(1) + Part2Rep(2) Then
                NBAGame.PlayerWithBall = 2
            ElseIf Pass1 > Part2Rep(1) + Part2Rep(2) And Pass1 <= Part2Rep(1) + Part2Rep(2) + Part2Rep(3) Then
                NBAGame.PlayerWithBall = 3
            ElseIf Pass1 > Part2Rep(1) + Part2Rep(2) + Part2Rep(3) And Pass1 <= Part2Rep(1) + Part2Rep(2) + Part2Rep(3) + Part2Rep(4) Then
                NBAGame.PlayerWithBall = 4
            Else
                NBAGame.PlayerWithBall = 5
            End If
        End If

        ' If several of the 16 locations hold the rebounder, the last one wins. If none matches,
        ' BallPosition keeps its previous value. Defensive rebounders are looked up in both
        ' defence layouts.
        For z = 1 To 16
            If RebPerspective = "Offensive" Then
                If NBAGame.OffenseLocation(z) = NBAGame.PlayerWithBall Then
                    NBAGame.BallPosition = z
                End If
            Else
                If NBAGame.DefenseLocation(z) = NBAGame.PlayerWithBall Or NBAGame.DefenseLocation2(z) = NBAGame.PlayerWithBall Then
                    NBAGame.BallPosition = z
                End If
            End If
        Next
        ' This check reads FoulOnPlay before it is cleared below, so the reset must stay after it.
        ' Blocks and fouled plays credit no rebound, except a missed free throw.
        If (PlayState.PlayResult <> "Block" And PlayState.PlayResult <> "Block2" And NBAGame.FoulOnPlay = False) Or (PlayState.PlayResult = "FT Miss" And NBAGame.FoulOnPlay = True) Then
            If TeamRebounded = "Home" And RebPerspective = "Defensive" Then
                Box(0, NBAGame.PlayerWithBall).DRebs = Box(0, NBAGame.PlayerWithBall).DRebs + 1
            ElseIf TeamRebounded = "Home" And RebPerspective = "Offensive" Then
                Box(0, NBAGame.PlayerWithBall).ORebs = Box(0, NBAGame.PlayerWithBall).ORebs + 1
            ElseIf TeamRebounded = "Away" And RebPerspective = "Defensive" Then
                Box(1, NBAGame.PlayerWithBall).DRebs = Box(1, NBAGame.PlayerWithBall).DRebs + 1
            ElseIf TeamRebounded = "Away" And RebPerspective = "Offensive" Then
                Box(1, NBAGame.PlayerWithBall).ORebs = Box(1, NBAGame.PlayerWithBall).ORebs + 1
            End If
        End If

        Cpu2 = GetTimeOffClock(2, 3)
        TakeTimeOff(Cpu2)
        ForceScreenAfterPlay()
        NBAGame.FoulOnPlay = False

        If RebPerspective = "Defensive" Then

            GatherOnFloorPlayers()
            PlayState.PlayFlag = "ContinuePossession"
            HandleAfterPlay("DefRebound")

        Else
            If NBAGame.BallPosition < 10 Then NBAGame.IsNewPossession = True

            ' At locations 12, 13, 15 and 16 the offensive rebounder goes straight back up on 91
            ' of 100 rolls (10 to 100).
            If NBAGame.BallPosition = 12 Or NBAGame.BallPosition = 13 Or NBAGame.BallPosition >= 15 Then
                Dim Part3 As Short
                Part3 = Int(100 * Rnd()) + 1
                If Part3 >= 10 Then

                    PlayState.PlayerDecision = "Shot"
                    PlayState.PlayFlag = "CarryOutAction"

                Else
                    PlayState.PlayFlag = "ContinuePossession"
                End If
            Else
                PlayState.PlayFlag = "ContinuePossession"
            End If
            PlayState.SecondChance = True
            Box(NBAGame.Possession, NBAGame.PlayerWithBall).Touches = Box(NBAGame.Possession, NBAGame.PlayerWithBall).Touches + 1
            HandleAfterPlay("OffRebound")

        End If

    End Sub

    Private Sub StartingFreeThrow()
        Dim Part1 As Short
        Dim Part2 As Short
        Dim Part3 As Short
        Dim q As Short
        Dim IntOffScore As Short
        Dim TempFree As String
        Dim TempCpu As Short

        IntOffScore = 0
        NBAGame.BallPosition = 14
        'center the ball below the goal
        Part1 = 0
        ' The roll is 1 to 93 plus an energy penalty of one tenth of the energy deficit. Assigning
        ' the division to a Short rounds half to even, so energy 75 gives 2.5 and a penalty of 2.
        ' With Rating_FT 80 that makes on rolls 1 to 78, about 84%.
        Part1 = Int(93 * Rnd()) + 1 'calc Rnd
        Part2 = Int(100 - Rating(NBAGame.Possession, NBAGame.PlayerWithBall).Rating_CurrentEnergy)
        Part2 = Part2 / 10 'penalty based on current ENERGY
        Part1 = Part1 + Part2

        ' The attempt is counted before the result is known, so make and miss both count it
        ' exactly once.
        Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTA = Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTA + 1

        If Part1 <= Rating(NBAGame.Possession, NBAGame.PlayerWithBall).Rating_FT Then
            Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTM = Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTM + 1
            Box(NBAGame.Possession, NBAGame.PlayerWithBall).Points = Box(NBAGame.Possession, NBAGame.PlayerWithBall).Points + 1
            If NBAGame.Possession = 0 Then
                NBAGame.ScoreHome = NBAGame.ScoreHome + 1
            ElseIf NBAGame.Possession = 1 Then
                NBAGame.ScoreAway = NBAGame.ScoreAway + 1
            End If
            UpdateShootPercents((1))
            IntOffScore = 1
            NBAGame.BasketScored = True
            PlayState.PlayResult = "1 Point"
            frmGameCast.labPopUp1.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & Chr(32) & "(" & Team(NBAGame.Possession).TeamAbbrev & ")" & " - " & CStr(Box(NBAGame.Possession, NBAGame.PlayerWithBall).Points) & " PTS - " & CStr(Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTM) & "/" & CStr(Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTA) & " FT"
            frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Team(NBAGame.Possession).LogoPath)
        Else
            PlayState.PlayResult = "FT Miss"
            NBAGame.BasketScored = False
        End If
        ' A count of 11 is handled specially: a miss ends the trip at 0, and a make leaves exactly
        ' one more shot. Any other count just drops by one.
        If PlayState.FoulShotsLeft = 11 Then
            If PlayState.PlayResult = "FT Miss" Then
                PlayState.FoulShotsLeft = 0
            Else
                PlayState.FoulShotsLeft = 1
            End If
        Else
            PlayState.FoulShotsLeft = PlayState.FoulShotsLeft - 1
        End If
        'Rnd phrase generator
        Part2 = Int(3 * Rnd()) + 1
        If PlayState.PlayResult = "1 Point" Then 'buckets
            PickPhrase("make")
            If NBAGame.Possession = 0 Then
                PickPhrase("ftmake")
            End If
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " makes the free throw"
            DoEndPlayActivities()

            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & Team(NBAGame.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(Team(NBAGame.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " makes free throw"
        Else
            PickPhrase("miss")
            If NBAGame.Possession = 1 Then PickPhrase("ftmiss")
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " misses the free throw"
            DoEndPlayActivities()
            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & Team(NBAGame.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(Team(NBAGame.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " misses free throw"
        End If
        Dim z As Short, y As Short, Someguy As Boolean

        ' Plus/minus: each of the five on the floor moves by the point, for the scorers and
        ' against the defenders. Bench players, found by a PlayerID not among the five, get the
        ' same change through OffFloor, so each of the 12 is counted once.
        If IntOffScore > 0 Then ' the shooter scored a basket
            For z = 1 To 5
                Box(NBAGame.Possession, z).OnFloor = Box(NBAGame.Possession, z).OnFloor + IntOffScore
                Box(NBAGame.Defenders, z).OnFloor = Box(NBAGame.Defenders, z).OnFloor - IntOffScore
            Next z
            For z = 1 To 12
                Someguy = False
                For y = 1 To 5
                    If Sub1(NBAGame.Possession, z).PlayerID = Rating(NBAGame.Possession, y).PlayerID Then Someguy = True
                Next
                If Not Someguy Then BoxSub(NBAGame.Possession, z).OffFloor = BoxSub(NBAGame.Possession, z).OffFloor + IntOffScore
                Someguy = False
                For y = 1 To 5
                    If Sub1(NBAGame.Defenders, z).PlayerID = Rating(NBAGame.Defenders, y).PlayerID Then Someguy = True
                Next
                If Not Someguy Then BoxSub(NBAGame.Defenders, z).OffFloor = BoxSub(NBAGame.Defenders, z).OffFloor - IntOffScore
            Next
        End If
        ' PlayFlag is only set once no shots remain; while shots are left, the flag set before
        ' this call stands. A miss leaves a live ball for the rebound, and a make lets
        ' substitutions in before play resumes.
        If PlayState.FoulShotsLeft = 0 Then
            ShootingPlayer = 0
            ShootingTeam = 0
            If NBAGame.BasketScored = False Then 'shooter missed
                NBAGame.IsInbounds = True
                NBAGame.IsDeadball = False

                PlayState.PlayFlag = "ReboundBallFT"

            Else 'shooter scored
                CheckForSubs()
                NBAGame.IsInbounds = False
                GatherOnFloorPlayers()
                PlayState.PlayFlag = "ContinuePossession"

            End If
        End If
    End Sub

    Private Sub FreeThrows()
        Dim c As Short
        Dim t As Short
        Dim PlayerToShoot As Object
        Dim HoldPos As Short
        Dim StartPoss As Short = NBAGame.Possession
        'CALLED BY MAIN DECISIONMAKER FOR SHOT AFTER THE FOUL BUT BEFORE INBOUND

        NBAGame.IsDeadball = True 'dissallows subbing during a FT attempt 

        NBAGame.IsInbounds = False
        NBAGame.HomeTech = False
        NBAGame.VisitorTech = False
        PlayerToShoot = 1
        HoldPos = 0
        Dim BestFTS As Short
        BestFTS = 0
        ' Strict greater-than keeps the earlier slot on ties. NBAGame.PlayerWithBall is only moved
        ' when some rating is above zero.
        For t = 1 To 5
            If Rating(NBAGame.Possession, t).Rating_FT > BestFTS Then
                PlayerToShoot = t
                NBAGame.PlayerWithBall = PlayerToShoot
                BestFTS = Rating(NBAGame.Possession, t).Rating_FT
            End If
        Next t
        NBAGame.BallPosition = 14
        'center the ball below the goal
        Dim Part1 As Short, Part2 As Short, Part3 As Short, q As Short
        Dim TempFree As String
        Dim TempCpu As Short

        ' Here the roll is 1 to 100 and the penalty is half the energy deficit. Energy 80 gives
        ' 20*5/10 = 10, so Rating_FT 75 makes on rolls 1 to 65.
        Part1 = Int(100 * Rnd()) + 1 'calc RND      
        Part2 = Int(100 - Rating(NBAGame.Possession, PlayerToShoot).Rating_CurrentEnergy) * 5
        Part2 = Part2 / 10
        Part1 = Part1 + Part2
        Box(NBAGame.Possession, PlayerToShoot).FTA = Box(NBAGame.Possession, PlayerToShoot).FTA + 1
        Part2 = Int(3 * Rnd()) + 1 'calc RND
        If Part1 <= Rating(NBAGame.Possession, NBAGame.PlayerWithBall).Rating_FT Then
            Box(NBAGame.Possession, PlayerToShoot).FTM = Box(NBAGame.Possession, PlayerToShoot).FTM + 1
            Box(NBAGame.Possession, PlayerToShoot).Points = Box(NBAGame.Possession, PlayerToShoot).Points + 1
            If NBAGame.Possession = 0 Then
                NBAGame.ScoreHome = NBAGame.ScoreHome + 1
            ElseIf NBAGame.Possession = 1 Then
                NBAGame.ScoreAway = NBAGame.ScoreAway + 1
            End If
            UpdateShootPercents((1)) 'update shooter body recs
            HoldPos = 1

            frmGameCast.labPopUp1.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & Chr(32) & "(" & Team(NBAGame.Possession).TeamAbbrev & ")" & " - " & CStr(Box(NBAGame.Possession, NBAGame.PlayerWithBall).Points) & " PTS - " & CStr(Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTM) & "/" & CStr(Box(NBAGame.Possession, NBAGame.PlayerWithBall).FTA) & " FT"
            frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Team(NBAGame.Possession).LogoPath)

            PickPhrase("make")
            If NBAGame.Possession = 0 Then
                PickPhrase("ftmake")
            End If
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " hits the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " drops one in from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " sinks one from the charity stripe"
            End If
            frmTopBar.labPBP.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " makes the free throw"
            DoEndPlayActivities()

            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & Team(NBAGame.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(Team(NBAGame.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " makes free throw"
        Else
            PickPhrase("miss")
            If NBAGame.Possession = 1 Then
                PickPhrase("ftmiss")
            End If
            If Part2 = 1 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " misses the free throw"
            ElseIf Part2 = 2 Then
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " throws up a brick from the line"
            Else
                frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " bounces the free throw off the rim"
            End If
            frmTopBar.labPBP.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).LastName & " misses the free throw"
            DoEndPlayActivities()

            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & Team(NBAGame.Possession).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(CInt(Team(NBAGame.Possession).PrimeColor))
            frmGameCast.labGCPlay1.Text = Rating(NBAGame.Possession, NBAGame.PlayerWithBall).PlayerName & " misses free throw"
        End If
        ' Each call uses one HolddeFT shot. Only on the last one is possession handed to
        ' HoldPosPoss and Defenders set to the other side.
        HolddeFT = HolddeFT - 1
        If HolddeFT = 0 Then 'if last one
            NBAGame.Possession = HoldPosPoss
            If NBAGame.Possession = 0 Then
                NBAGame.Defenders = 1
            Else
                NBAGame.Defenders = 0
            End If
            HoldPosPoss = 0

            CheckForSubs()
            ' With shots still owed, play moves to ShootFreeThrow. Otherwise the ball restarts at
            ' location 1 as a new possession.
            If PlayState.FoulShotsLeft > 0 Then
                PlayState.PlayFlag = "ShootFreeThrow"
            Else 'no more freebies. kill clock (ONLY if the reason Free Throws is based on a team foul)
                NBAGame.IsInbounds = False
                NBAGame.BallPosition = 1
                NBAGame.IsNewPossession = True
                PlayState.PlayFlag = "ContinuePossession"
            End If
        End If
        t = NBAGame.Possession
        NBAGame.Possession = StartPoss
        NBAGame.Possession = t
    End Sub

End Class
