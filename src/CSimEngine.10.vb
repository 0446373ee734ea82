' Resolves the dead-ball and transition moments of a possession: ordinary free throws, technical
' free throws, the rebound after a final missed free throw, and the court layout for a fast break
' after a steal. The routines hand control to each other through CurrentPlay.PlayFlag rather than
' by direct calls. ShootFreeThrow sets "ReboundBallFT" after a last-shot miss, ShootTech sets
' "ShootFreeThrow" when foul shots are still owed, and PassStealFastBreak sets "FastBreakShot".
' All of them read and write the shared GameStatus, OnCourt, OnCourtStats and GameLog. Team index
' 0 is home and 1 is away, as the score updates show.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO


Partial Public Class CSimEngine


#Region "Rebound Ball"
    ''' <summary>
    ''' Decides who gets a missed free throw, moves the ball to that player's spot, credits the
    ''' rebound, and sets the next PlayFlag from whether the rebound was offensive or defensive.
    ''' </summary>
    Private Sub ReboundBallFT()
        Dim i As Short
        ' Indexes 1 to 5 are the on-court slots. Index 0 is never used, and each value is a weight
        ' in the rebound draw.
        Dim HomeReb(5) As Short
        Dim AwayReb(5) As Short
        Dim RebTeam As String
        Dim RebType As String
        Dim HomeTotal As Short
        Dim AwayTotal As Short
        Dim RebRoll As Short
        Dim TotalReb As Short
        Dim PlayerRoll As Short
        Dim X As Short

        RebTeam = ""
        RebType = ""
        HomeTotal = 0
        AwayTotal = 0
        For i = 1 To 5
            HomeReb(i) = 0
            AwayReb(i) = 0
        Next i
        TotalReb = 0
        RebRoll = 0
        GameStatus.BasketScored = False

        ' Possession 0 means home is on offense, so home gets offensive weights and away gets
        ' defensive weights. The Else branch mirrors this for away.
        If GameStatus.Possession = 0 Then
            'home offense
            If GameStatus.PlayerWithBall <= 3 Then
                HomeReb(1) = 0
                HomeReb(2) = 0
                HomeReb(3) = 0
                ' Int truncates the halved rating. For example, an OReb of 75 gives 37.5, which
                ' becomes a weight of 37.
                HomeReb(4) = VB.Int(OnCourt(GameStatus.Possession, 4).Rating_OReb / 2)
                HomeReb(5) = VB.Int(OnCourt(GameStatus.Possession, 5).Rating_OReb / 2)
            ElseIf GameStatus.PlayerWithBall = 4 Then
                HomeReb(1) = 0
                HomeReb(2) = 0
                HomeReb(3) = VB.Int(OnCourt(GameStatus.Possession, 3).Rating_OReb / 2)
                HomeReb(4) = 0
                HomeReb(5) = VB.Int(OnCourt(GameStatus.Possession, 5).Rating_OReb / 2)

            ElseIf GameStatus.PlayerWithBall = 5 Then
                HomeReb(1) = 0
                HomeReb(2) = 0
                HomeReb(3) = VB.Int(OnCourt(GameStatus.Possession, 3).Rating_OReb / 2)
                HomeReb(4) = VB.Int(OnCourt(GameStatus.Possession, 4).Rating_OReb / 2)
                HomeReb(5) = 0
            End If
            'away defense
            AwayReb(1) = 0
            ' Defensive slots 2 to 5 count their full DReb while slot 1 counts nothing, so four
            ' full weights face two halved ones.
            AwayReb(2) = VB.Int(OnCourt(GameStatus.Defenders, 2).Rating_DReb)
            AwayReb(3) = VB.Int(OnCourt(GameStatus.Defenders, 3).Rating_DReb)
            AwayReb(4) = VB.Int(OnCourt(GameStatus.Defenders, 4).Rating_DReb)
            AwayReb(5) = VB.Int(OnCourt(GameStatus.Defenders, 5).Rating_DReb)
        Else
            'away offense
            If GameStatus.PlayerWithBall <= 3 Then
                AwayReb(1) = 0
                AwayReb(2) = 0
                AwayReb(3) = 0
                AwayReb(4) = VB.Int(OnCourt(GameStatus.Possession, 4).Rating_OReb / 2)
                AwayReb(5) = VB.Int(OnCourt(GameStatus.Possession, 5).Rating_OReb / 2)
            ElseIf GameStatus.PlayerWithBall = 4 Then
                AwayReb(1) = 0
                AwayReb(2) = 0
                AwayReb(3) = VB.Int(OnCourt(GameStatus.Possession, 3).Rating_OReb / 2)
                AwayReb(4) = 0
                AwayReb(5) = VB.Int(OnCourt(GameStatus.Possession, 5).Rating_OReb / 2)

            ElseIf GameStatus.PlayerWithBall = 5 Then
                AwayReb(1) = 0
                AwayReb(2) = 0
                AwayReb(3) = VB.Int(OnCourt(GameStatus.Possession, 3).Rating_OReb / 2)
                AwayReb(4) = VB.Int(OnCourt(GameStatus.Possession, 4).Rating_OReb / 2)
                AwayReb(5) = 0
            End If
            'home defense
            HomeReb(1) = 0
            HomeReb(2) = VB.Int(OnCourt(GameStatus.Defenders, 2).Rating_DReb)
            HomeReb(3) = VB.Int(OnCourt(GameStatus.Defenders, 3).Rating_DReb)
            HomeReb(4) = VB.Int(OnCourt(GameStatus.Defenders, 4).Rating_DReb)
            HomeReb(5) = VB.Int(OnCourt(GameStatus.Defenders, 5).Rating_DReb)
        End If


        ' The sums of the weights are the team shares of the draw.
        For i = 1 To 5
            HomeTotal = HomeTotal + HomeReb(i)
            AwayTotal = AwayTotal + AwayReb(i)
        Next i
        TotalReb = HomeTotal + AwayTotal
        ' Gives a roll from 1 to TotalReb. With HomeTotal 77 and AwayTotal 260, rolls 1 to 77 go
        ' to home, a 77 in 337 chance. If both totals are 0, the roll is 1 and the ball goes to
        ' away.
        RebRoll = VB.Int(TotalReb * VB.Rnd) + 1
        If RebRoll <= HomeTotal Then
            RebTeam = "Home"
            If GameStatus.Possession = 0 Then
                RebType = "Offensive"
            Else : RebType = "Defensive"
            End If

        ElseIf RebRoll > HomeTotal Then
            RebTeam = "Away"
            If GameStatus.Possession = 1 Then
                RebType = "Offensive"
            Else : RebType = "Defensive"
            End If
        End If

        If RebTeam = "Home" Then
            ' Walks cumulative weights. With weights 0,0,0,37,40 and a roll from 1 to 77, rolls 1
            ' to 37 pick slot 4 and 38 to 77 pick slot 5. A roll past the first four sums falls to
            ' slot 5.
            PlayerRoll = VB.Int(HomeTotal * VB.Rnd) + 1
            If PlayerRoll <= HomeReb(1) Then
                GameStatus.PlayerWithBall = 1
            ElseIf PlayerRoll > HomeReb(1) And PlayerRoll <= (HomeReb(1) + HomeReb(2)) Then
                GameStatus.PlayerWithBall = 2
            ElseIf PlayerRoll > (HomeReb(1) + HomeReb(2)) And PlayerRoll <= (HomeReb(1) + HomeReb(2) + HomeReb(3)) Then
                GameStatus.PlayerWithBall = 3
            ElseIf PlayerRoll > (HomeReb(1) + HomeReb(2) + HomeReb(3)) And PlayerRoll <= (HomeReb(1) + HomeReb(2) + HomeReb(3) + HomeReb(4)) Then
                GameStatus.PlayerWithBall = 4
            Else : GameStatus.PlayerWithBall = 5
            End If
        ElseIf RebTeam = "Away" Then
            PlayerRoll = VB.Int(AwayTotal * VB.Rnd) + 1
            If PlayerRoll <= AwayReb(1) Then
                GameStatus.PlayerWithBall = 1
            ElseIf PlayerRoll > AwayReb(1) And PlayerRoll <= (AwayReb(1) + AwayReb(2)) Then
                GameStatus.PlayerWithBall = 2
            ElseIf PlayerRoll > (AwayReb(1) + AwayReb(2)) And PlayerRoll <= (AwayReb(1) + AwayReb(2) + AwayReb(3)) Then
                GameStatus.PlayerWithBall = 3
            ElseIf PlayerRoll > (AwayReb(1) + AwayReb(2) + AwayReb(3)) And PlayerRoll <= (AwayReb(1) + AwayReb(2) + AwayReb(3) + AwayReb(4)) Then
                GameStatus.PlayerWithBall = 4
            Else : GameStatus.PlayerWithBall = 5
            End If
        End If

        ' Finds the rebounder's court spot in the offense table for an offensive rebound, or in
        ' either defense table otherwise. The last matching spot wins. If there is no match,
        ' BallPosition keeps its value.
        For X = 1 To 16
            If RebType = "Offensive" Then
                If GameStatus.OffenseLocation(X) = GameStatus.PlayerWithBall Then GameStatus.BallPosition = X
            ElseIf GameStatus.DefenseLocation(X) = GameStatus.PlayerWithBall Or GameStatus.DefenseLocation2(X) = GameStatus.PlayerWithBall Then
                GameStatus.BallPosition = X
            End If
        Next X

        ' And binds tighter than Or. The rebound is credited when there was no block and no foul,
        ' or when a missed free throw is being rebounded with a foul still flagged.
        If CurrentPlay.PlayResult <> "Block" And CurrentPlay.PlayResult <> "Block2" And GameStatus.FoulOnPlay = False _
            Or (CurrentPlay.PlayResult = "FT Miss" And GameStatus.FoulOnPlay = True) Then
            If RebTeam = "Home" And RebType = "Defensive" Then
                OnCourtStats(0, GameStatus.PlayerWithBall).DRebs = OnCourtStats(0, GameStatus.PlayerWithBall).DRebs + 1
            ElseIf RebTeam = "Home" And RebType = "Offensive" Then
                OnCourtStats(0, GameStatus.PlayerWithBall).ORebs = OnCourtStats(0, GameStatus.PlayerWithBall).ORebs + 1
            ElseIf RebTeam = "Away" And RebType = "Defensive" Then
                OnCourtStats(1, GameStatus.PlayerWithBall).DRebs = OnCourtStats(1, GameStatus.PlayerWithBall).DRebs + 1
            ElseIf RebTeam = "Away" And RebType = "Offensive" Then
                OnCourtStats(1, GameStatus.PlayerWithBall).ORebs = OnCourtStats(1, GameStatus.PlayerWithBall).ORebs + 1
            End If
        End If

        Dim TimeOffClock As Short
        ' Runs the clock for the scramble, and SetShotClock is called only after the time is
        ' taken.
        TimeOffClock = GetTimeOffClock(2, 3)
        TakeTimeOff(TimeOffClock)
        SetShotClock()
        ' Clearing the foul flag here keeps the crediting test above from seeing it on the next
        ' play.
        GameStatus.FoulOnPlay = False


        ' A defensive rebound ends the possession before the log phrase is written. The log
        ' therefore follows EndPossession's changes.
        If RebType = "Defensive" Then
            EndPossession()
            CurrentPlay.PlayFlag = "ContinuePossession"
            WriteGameLogPhrase("DefRebound")
        Else
            ' A rebound that lands outside spots 10 and up is treated as starting a new
            ' possession.
            If GameStatus.BallPosition < 10 Then GameStatus.IsNewPossession = True
            ' Spots 12, 13, 15 and 16 allow a putback. Spot 14, the free throw line, is excluded.
            If GameStatus.BallPosition = 12 Or GameStatus.BallPosition = 13 Or GameStatus.BallPosition >= 15 Then
                Dim RandomNum As Short
                RandomNum = VB.Int(100 * VB.Rnd) + 1
                ' Values 10 to 100 are 91 of the 100 rolls, so 91% of putback-spot rebounds shoot
                ' at once and 9% reset the play.
                If RandomNum >= 10 Then
                    CurrentPlay.PlayerDecision = "Shot"
                    CurrentPlay.PlayFlag = "CarryOutAction"
                Else : CurrentPlay.PlayFlag = "ContinuePossession"
                End If
            Else : CurrentPlay.PlayFlag = "ContinuePossession"
            End If
            ' Marks the continuing play as a second chance and counts a touch for the rebounder on
            ' the offense.
            CurrentPlay.SecondChance = True
            OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1
            WriteGameLogPhrase("OffRebound")
        End If
    End Sub
#End Region
#Region "FreeThrow Subroutine"
    ''' <summary>
    ''' Shoots one free throw for PlayerWithBall on the team in possession. It updates the stats,
    ''' score and log, then either waits for more shots, ends the possession on a make, or hands off
    ''' to ReboundBallFT on a miss.
    ''' </summary>
    Private Sub ShootFreeThrow()
        Dim Slot As Short
        Dim Fatigue As Short
        Dim Roll As Short
        Dim X As Short
        Dim Found As Boolean
        Dim TextChoice As Short
        Dim HomeBasket As Short

        HomeBasket = 0
        GameStatus.BallPosition = 14     '14 = FT
        Roll = 0
        ' The base roll runs 1 to 93, not 1 to 100, so a rested shooter with a 93 rating never
        ' misses.
        Roll = VB.Int(93 * VB.Rnd) + 1
        ' Fatigue is the energy shortfall over 10, rounded when stored as Short. For example,
        ' energy 70 gives 30, then 3, and energy 75 gives 2.5, which rounds to 2.
        Fatigue = VB.Int(100 - OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_CurrentEnergy)
        Fatigue = Fatigue / 10
        Roll = Roll + Fatigue
        'free throws attempted
        OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FTA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FTA + 1

        ' For example, Rating_FT 80 with fatigue 3 makes the shot when the base roll is 77 or
        ' less, 77 chances in 93.
        If Roll <= OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_FT Then
            'free throws made
            OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FTM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FTM + 1
            OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points + 1
            If GameStatus.Possession = 0 Then
                GameStatus.ScoreHome = GameStatus.ScoreHome + 1
            ElseIf GameStatus.Possession = 1 Then
                GameStatus.ScoreAway = GameStatus.ScoreAway + 1
            End If
            RecordPointsScored(1)
            ' HomeBasket serves as the point amount added to the on/off tallies below. It stays 0
            ' on a miss.
            HomeBasket = 1
            GameStatus.BasketScored = True
            CurrentPlay.PlayResult = "1 Point"


        Else
            CurrentPlay.PlayResult = "FT Miss"
            GameStatus.BasketScored = False
        End If

        ' A count of 11 marks a shot where a make leaves exactly one more shot and a miss leaves
        ' none. Any other count just decrements.
        If CurrentPlay.FoulShotsLeft = 11 Then
            If CurrentPlay.PlayResult = "FT Miss" Then
                CurrentPlay.FoulShotsLeft = 0
            Else : CurrentPlay.FoulShotsLeft = 1
            End If
        Else : CurrentPlay.FoulShotsLeft = CurrentPlay.FoulShotsLeft - 1
        End If

        ' TextChoice is drawn from 1 to 3 to vary the log wording. It has no effect on the result.
        TextChoice = VB.Int(3 * VB.Rnd) + 1
        If CurrentPlay.PlayResult = "1 Point" Then
            If TextChoice = 1 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " hits the free throw")
            ElseIf TextChoice = 2 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).PlayerName & " drops one in from the line")
            Else : GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " sinks one from the charity stripe")
            End If
        Else
            If TextChoice = 1 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " misses the free throw")
            ElseIf TextChoice = 2 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).PlayerName & " throws up a brick from the line")
            Else : GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " bounces the free throw off the rim")
            End If
        End If

        ' On a make, each on-court scorer gains the point in OnFloor and each on-court defender
        ' loses it.
        If HomeBasket > 0 Then
            ' minutes on the floor - only if something happened
            For X = 1 To 5
                OnCourtStats(GameStatus.Possession, X).OnFloor = OnCourtStats(GameStatus.Possession, X).OnFloor + HomeBasket
                OnCourtStats(GameStatus.Defenders, X).OnFloor = OnCourtStats(GameStatus.Defenders, X).OnFloor - HomeBasket
            Next X
            ' minutes off the floor
            For X = 1 To 12
                ' Each of the 12 roster slots is matched by PlayerID against the five on-court
                ' slots. Only players not found there get the point added to or taken from
                ' OffFloor.
                Found = False
                Slot = 1
                Do Until Slot > 5
                    If GamePlayers(GameStatus.Possession, X).PlayerID = OnCourt(GameStatus.Possession, Slot).PlayerID Then Found = True
                    Slot = Slot + 1
                Loop
                If Found = False Then GamePlayerStats(GameStatus.Possession, X).OffFloor = GamePlayerStats(GameStatus.Possession, X).OffFloor + HomeBasket
                Found = False
                Slot = 1
                Do Until Slot > 5
                    If GamePlayers(GameStatus.Defenders, X).PlayerID = OnCourt(GameStatus.Defenders, Slot).PlayerID Then Found = True
                    Slot = Slot + 1
                Loop
                If Found = False Then GamePlayerStats(GameStatus.Defenders, X).OffFloor = GamePlayerStats(GameStatus.Defenders, X).OffFloor - HomeBasket
            Next X
        End If

        ' Only after the last shot is the shooter state cleared and play moved on. While shots
        ' remain, PlayFlag is left as it was.
        If CurrentPlay.FoulShotsLeft = 0 Then
            ShootingPlayer = 0
            ShootingTeam = 0
            If GameStatus.BasketScored Then
                CheckForSubs()
                GameStatus.IsInbounds = False
                EndPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"
            Else
                'let rebound ballfunction handle rebound
                GameStatus.IsInbounds = True
                GameStatus.IsDeadball = False
                CurrentPlay.PlayFlag = "ReboundBallFT"
            End If
        End If


    End Sub
#End Region

#Region "Shoot Free Throw"
    ''' <summary>
    ''' Shoots one technical free throw for the team now in Possession, using its best shooter.
    ''' After the last one, it restores possession and either resumes owed foul shots or starts a
    ''' fresh inbound possession.
    ''' </summary>
    Private Sub ShootTech()
        Dim Fatigue As Short
        Dim BestFT As Short
        Dim Shooter As Short
        Dim Roll As Short
        Dim X As Short
        Dim HomeBasket As Short
        Dim TextChoice As Short

        ' Both tech flags are cleared on every call, so each pending technical is consumed as soon
        ' as its shots begin.
        GameStatus.IsDeadball = True
        GameStatus.IsInbounds = False
        GameStatus.HomeTech = False
        GameStatus.VisitorTech = False

        HomeBasket = 0
        'identify best free thrower
        BestFT = 0
        ' Uses a strict greater-than, so a tie keeps the earlier slot. The shooter also becomes
        ' PlayerWithBall, which the roll and log lines use.
        For X = 1 To 5
            If OnCourt(GameStatus.Possession, X).Rating_FT > BestFT Then
                Shooter = X
                GameStatus.PlayerWithBall = Shooter
                BestFT = OnCourt(GameStatus.Possession, X).Rating_FT
            End If
        Next X
        GameStatus.BallPosition = 14     '14 = FT
        Roll = VB.Int(100 * VB.Rnd) + 1
        ' Fatigue here is half the energy shortfall. For example, energy 70 gives 30 times 5 over
        ' 10, which is 15, so the roll runs 16 to 115.
        Fatigue = VB.Int(100 - OnCourt(GameStatus.Possession, Shooter).Rating_CurrentEnergy) * 5
        Fatigue = Fatigue / 10
        Roll = Roll + Fatigue
        'free throws attempted
        OnCourtStats(GameStatus.Possession, Shooter).FTA = OnCourtStats(GameStatus.Possession, Shooter).FTA + 1
        TextChoice = VB.Int(3 * VB.Rnd) + 1
        If Roll <= OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_FT Then
            'free throws made
            OnCourtStats(GameStatus.Possession, Shooter).FTM = OnCourtStats(GameStatus.Possession, Shooter).FTM + 1
            OnCourtStats(GameStatus.Possession, Shooter).Points = OnCourtStats(GameStatus.Possession, Shooter).Points + 1
            If GameStatus.Possession = 0 Then
                GameStatus.ScoreHome = GameStatus.ScoreHome + 1
            ElseIf GameStatus.Possession = 1 Then
                GameStatus.ScoreAway = GameStatus.ScoreAway + 1
            End If
            RecordPointsScored(1)
            HomeBasket = 1
            If TextChoice = 1 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " hits the free throw")
            ElseIf TextChoice = 2 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).PlayerName & " drops one in from the line")
            Else : GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " sinks one from the charity stripe")
            End If
        Else
            If TextChoice = 1 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " misses the free throw")
            ElseIf TextChoice = 2 Then
                GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).PlayerName & " throws up a brick from the line")
            Else : GameLog.WriteLine(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).LastName & " bounces the free throw off the rim")
            End If
        End If

        ' TechShots counts the technical shots left. Possession only changes once it reaches 0.
        TechShots = TechShots - 1
        If TechShots = 0 Then
            ' SavedPossession holds the team that regains the ball after the technicals. Defenders
            ' is set as its opposite.
            GameStatus.Possession = SavedPossession  'changes possession
            If GameStatus.Possession = 0 Then
                GameStatus.Defenders = 1
            Else : GameStatus.Defenders = 0
            End If
            ' SavedPossession is reset so the next technical starts from 0.
            SavedPossession = 0
            CheckForSubs()
            ' Foul shots still owed from the same stoppage are taken after the technicals, by
            ' returning to ShootFreeThrow.
            If CurrentPlay.FoulShotsLeft > 0 Then
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            Else
                ' With nothing owed, play restarts as a new possession inbounded from spot 1.
                GameStatus.IsInbounds = False
                GameStatus.BallPosition = 1
                GameStatus.IsNewPossession = True
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Lays out the court for a fast break: the ball handler at the basket with one chasing
    ''' defender, and four players per side at fixed spots. Then it flags a fast break shot.
    ''' </summary>
    Private Sub PassStealFastBreak()
        'fast break basket
        Dim W As Short
        Dim Slot As Short
        Dim Team As Short
        Dim OffSpots(5) As Short
        Dim Count As Short
        Dim Spot As Short
        Dim DefSpots(5) As Short
        Dim Taken(5) As Boolean

        ' Clearing the potential assister means no earlier pass can be credited with an assist on
        ' the break.
        GameStatus.PotentialAssistBy = 0
        ' For sets 1 to 5, the chaser is the first nonzero player number found in OffenseLocation,
        ' scanning spots 1 to 16.
        If CurrentPlay.DefenseSet <= 5 Then
            FastBreakDefender = 0
            For W = 1 To 16
                If GameStatus.OffenseLocation(W) > 0 AndAlso FastBreakDefender = 0 Then FastBreakDefender = GameStatus.OffenseLocation(W)
            Next W
        ElseIf CurrentPlay.DefenseSet = 6 Then
            ' For set 6, the chaser is whichever defender's DefendedBy names the ball handler. The
            ' last match wins, and with no match FastBreakDefender keeps its earlier value.
            For W = 1 To 5
                If OnCourt(GameStatus.Defenders, W).DefendedBy = GameStatus.PlayerWithBall Then FastBreakDefender = W
            Next W
        ElseIf CurrentPlay.DefenseSet <= 9 Then
            'full court press
            FastBreakDefender = 3
        ElseIf CurrentPlay.DefenseSet = 10 Then 'triangle and two
            FastBreakDefender = 1
        End If
        ' A chaser of 0 would leave spot 16 empty, so slot 1 is used.
        If FastBreakDefender = 0 Then FastBreakDefender = 1
        ' Only indexes 1 to 4 are used, one for each non-basket spot filled below.
        For Slot = 1 To 4
            OffSpots(Slot) = 0
            DefSpots(Slot) = 0
        Next Slot

        For Slot = 1 To 5
            Taken(Slot) = False
        Next Slot

        'determine locations to fill
        If CurrentPlay.DefenseSet <= 6 Then
            ' Team numbers here are the team indexes 0 and 1. For the team equal to Defenders,
            ' chasers are taken from the old OffenseLocation table. For the other team, players
            ' are taken from the old DefenseLocation table. Count restarts for each team, and spot
            ' 16 is skipped.
            For Team = 0 To 1
                Count = 0
                For Spot = 1 To 15
                    If GameStatus.Defenders = Team Then
                        If GameStatus.OffenseLocation(Spot) > 0 And GameStatus.OffenseLocation(Spot) <> FastBreakDefender Then
                            Count = Count + 1
                            DefSpots(Count) = GameStatus.OffenseLocation(Spot)
                        End If
                    Else
                        If GameStatus.DefenseLocation(Spot) > 0 And GameStatus.DefenseLocation(Spot) <> GameStatus.PlayerWithBall Then
                            ' Taken keeps a player listed in more than one DefenseLocation spot
                            ' from filling two offensive spots.
                            If Taken(GameStatus.DefenseLocation(Spot)) = False Then
                                Taken(GameStatus.DefenseLocation(Spot)) = True
                                Count = Count + 1
                                OffSpots(Count) = GameStatus.DefenseLocation(Spot)
                            End If
                        End If
                    End If

                Next Spot
            Next Team
        ElseIf CurrentPlay.DefenseSet = 7 Then 'Rebound Positions
            ' Sets 7 to 10 use fixed slot orders keyed by the ball handler instead of reading the
            ' old tables.
            If GameStatus.PlayerWithBall = 1 Then
                OffSpots(1) = 4 : OffSpots(2) = 2 : OffSpots(3) = 3 : OffSpots(4) = 5
            ElseIf GameStatus.PlayerWithBall = 2 Then
                OffSpots(1) = 4 : OffSpots(2) = 1 : OffSpots(3) = 3 : OffSpots(4) = 5
            ElseIf GameStatus.PlayerWithBall = 3 Then
                OffSpots(1) = 4 : OffSpots(2) = 2 : OffSpots(3) = 1 : OffSpots(4) = 5
            End If
            ' Each fixed defensive order leaves slot 3 out and assigns the other four slots to the
            ' four spots.
            DefSpots(1) = 2 : DefSpots(2) = 1 : DefSpots(3) = 4 : DefSpots(4) = 5
        ElseIf CurrentPlay.DefenseSet <= 9 Then 'full court press
            If GameStatus.PlayerWithBall = 2 Then
                OffSpots(1) = 1 : OffSpots(2) = 3 : OffSpots(3) = 4 : OffSpots(4) = 5
            ElseIf GameStatus.PlayerWithBall = 3 Then
                OffSpots(1) = 1 : OffSpots(2) = 5 : OffSpots(3) = 2 : OffSpots(4) = 4
            ElseIf GameStatus.PlayerWithBall = 4 Then
                OffSpots(1) = 1 : OffSpots(2) = 3 : OffSpots(3) = 2 : OffSpots(4) = 5
            ElseIf GameStatus.PlayerWithBall = 5 Then
                OffSpots(1) = 1 : OffSpots(2) = 3 : OffSpots(3) = 2 : OffSpots(4) = 4
            End If
            DefSpots(1) = 2 : DefSpots(2) = 1 : DefSpots(3) = 4 : DefSpots(4) = 5
        ElseIf CurrentPlay.DefenseSet = 10 Then 'triangle and 2
            If GameStatus.PlayerWithBall = 1 Then
                OffSpots(1) = 2 : OffSpots(2) = 3 : OffSpots(3) = 4 : OffSpots(4) = 5
            ElseIf GameStatus.PlayerWithBall = 2 Then
                OffSpots(1) = 1 : OffSpots(2) = 4 : OffSpots(3) = 3 : OffSpots(4) = 5
            End If
            DefSpots(1) = 2 : DefSpots(2) = 4 : DefSpots(3) = 3 : DefSpots(4) = 5
        End If

        ' Every spot in all three tables is cleared before the new layout is written, so no stale
        ' player survives.
        For W = 1 To 16
            'wipe all old positions
            GameStatus.OffenseLocation(W) = 0
            GameStatus.DefenseLocation(W) = 0
            GameStatus.DefenseLocation2(W) = 0
        Next W

        ' Spot 16 is the basket, and the ball handler and chaser both start there.
        GameStatus.BallPosition = 16     '16 = basket
        GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
        GameStatus.DefenseLocation(16) = FastBreakDefender
        ' Entry 1 of each list goes to spot 15, entry 2 to spot 6, entry 3 to spot 11, and entry 4
        ' to spot 1.
        GameStatus.OffenseLocation(15) = OffSpots(1)
        GameStatus.OffenseLocation(6) = OffSpots(2)
        GameStatus.OffenseLocation(11) = OffSpots(3)
        GameStatus.OffenseLocation(1) = OffSpots(4)
        GameStatus.DefenseLocation(15) = DefSpots(1)
        GameStatus.DefenseLocation(6) = DefSpots(2)
        GameStatus.DefenseLocation(11) = DefSpots(3)
        GameStatus.DefenseLocation(1) = DefSpots(4)
        ' The next step of the play engine is the fast break shot.
        CurrentPlay.PlayFlag = "FastBreakShot"
    End Sub


End Class
