' Simulates a rebound for the game engine. DoRebound weights each of the ten players by rebounding
' rating and by court spot relative to the ball, then draws the rebounding team and the player. It
' hands control back through CurrentPlay.PlayFlag. It reads and writes the shared GameStatus
' (possession, ball position, location arrays, foul flag), reads OnCourt ratings and GameCoaches
' crash settings, and updates OnCourtStats. Index 0 is the home side and 1 the away side, while
' player slots and court spots start at 1.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CSimEngine

    'Variables used for simulating gameplay
    '======================================

    Private Sub DoRebound()
        Dim TeamRebound As Boolean
        ' HomeReb and AwayReb hold each slot's rebound weight in indexes 1 to 5, and index 0 is
        ' unused. A player found on no counted spot keeps weight 0 and is never picked, unless
        ' every weight on the chosen side is zero.
        Dim HomeReb(5) As Short
        Dim AwayReb(5) As Short
        Dim RandomNum As Short
        Dim n, Chance, Pick, Roll, TimeOff, AwayTotal, HomeTotal, Total, Loc, k As Short
        Dim ReboundTeam As String = ""
        Dim ReboundType As String = ""
        Dim TeamRebType As String = ""

        HomeTotal = 0
        AwayTotal = 0
        For n = 1 To 5
            HomeReb(n) = 0
            AwayReb(n) = 0
        Next
        Total = 0
        Roll = 0
        ' Reset at the start so a rebound never carries over a scored basket or a pending assist
        ' from the previous action.
        GameStatus.BasketScored = False
        GameStatus.PotentialAssistBy = 0

        'Rebounding strength of every player, by court position
        For n = 1 To 5
            ' Possession 0 means home is on offense, so home weights come from the offensive
            ' players' OReb and away weights from the defenders' DReb; the Possession 1 branch
            ' mirrors this. Offensive ratings are halved, so an equally rated defender weighs
            ' twice as much. The ball-position bands choose which spots count as in range: 12, 13
            ' or 15 and up; then 10, 11 or 14; then 6 to 9; then 5 or below.
            If GameStatus.Possession = 0 Then
                ' Ball on 12, 13, 15 or 16: only players standing on those same spots get a
                ' weight.
                If GameStatus.BallPosition >= 12 And Not (GameStatus.BallPosition = 14) Then
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc > 14 Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            ' Setting the loop variable to its end value makes Next step past 16,
                            ' so the search stops at the first spot holding this player.
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        ' A defender is counted if listed in either DefenseLocation or
                        ' DefenseLocation2.
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc > 14 Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameStatus.BallPosition >= 10 Then
                    ' Ball on 10, 11 or 14 (14 falls here because the first band excludes it):
                    ' offense counts from 12 up except 14, defense from 12 up including 14.
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc >= 12 And Not (Loc = 14) Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            If Loc >= 12 Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameStatus.BallPosition > 5 Then
                    ' Ball on 6 to 9: both sides count from spot 6 up.
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            If Loc > 5 Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                Else
                    ' Ball on 5 or below: offense still needs spot 6 or higher, but every located
                    ' defender gets a weight regardless of spot.
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            AwayReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Loc = 16
                        End If
                    Next
                End If
            ElseIf GameStatus.Possession = 1 Then
                ' Same bands as above with sides swapped: the away team is on offense and the home
                ' team defends.
                If GameStatus.BallPosition >= 12 And Not (GameStatus.BallPosition = 14) Then
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc > 14 Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc > 14 Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameStatus.BallPosition >= 10 Then
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc >= 12 And Not (Loc = 14) Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            If Loc >= 12 Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameStatus.BallPosition > 5 Then
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            If Loc > 5 Then
                                HomeReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                Else
                    For Loc = 1 To 16
                        If GameStatus.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                AwayReb(n) = Int(OnCourt(GameStatus.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameStatus.DefenseLocation(Loc) = n Or GameStatus.DefenseLocation2(Loc) = n Then
                            HomeReb(n) = Int(OnCourt(GameStatus.Defenders, n).Rating_DReb)
                            Loc = 16
                        End If
                    Next
                End If
            End If
        Next

        For n = 1 To 5
            HomeTotal = HomeTotal + HomeReb(n)
            AwayTotal = AwayTotal + AwayReb(n)
        Next

        'Team settings for crashing the boards
        If GameStatus.Possession = 0 Then
            ' The side whose crash setting is higher gets a percentage boost on its total. A
            ' defensive edge is divided by 100 and an offensive edge by 60, so an equal gap helps
            ' the offense more. Example: HomeTotal 100, home CrashOffReb 8, away CrashDefReb 2
            ' gives 100 + Int(100 * 6 / 60) = 110. Equal settings change nothing.
            If GameCoaches(1).CrashDefReb > GameCoaches(0).CrashOffReb Then
                AwayTotal = AwayTotal + Int(AwayTotal * ((GameCoaches(1).CrashDefReb - GameCoaches(0).CrashOffReb) / 100))
            ElseIf GameCoaches(0).CrashOffReb > GameCoaches(1).CrashDefReb Then
                HomeTotal = HomeTotal + Int(HomeTotal * ((GameCoaches(0).CrashOffReb - GameCoaches(1).CrashDefReb) / 60))
            End If
        ElseIf GameCoaches(0).CrashDefReb > GameCoaches(1).CrashOffReb Then
            ' Any Possession other than 0 is handled here as away on offense with home defending.
            HomeTotal = HomeTotal + Int(HomeTotal * ((GameCoaches(0).CrashDefReb - GameCoaches(1).CrashOffReb) / 100))
        ElseIf GameCoaches(1).CrashOffReb > GameCoaches(0).CrashDefReb Then
            AwayTotal = AwayTotal + Int(AwayTotal * ((GameCoaches(1).CrashOffReb - GameCoaches(0).CrashDefReb) / 60))
        End If

        Total = HomeTotal + AwayTotal
        ' Roll runs from 1 to Total, and home wins when Roll is at most HomeTotal. Example:
        ' HomeTotal 110 and AwayTotal 90 give home a 110 in 200 chance. If both totals are 0, Roll
        ' is 1 and the away side is chosen.
        Roll = Int(Total * Rnd()) + 1
        If Roll <= HomeTotal Then
            ReboundTeam = "Home"
            ' Whether the rebound is offensive or defensive follows from which side had
            ' possession.
            If GameStatus.Possession = 0 Then
                ReboundType = "Offensive"
            Else
                ReboundType = "Defensive"
            End If
        ElseIf Roll > HomeTotal Then
            ReboundTeam = "Away"
            If GameStatus.Possession = 1 Then
                ReboundType = "Offensive"
            Else
                ReboundType = "Defensive"
            End If
        End If

        'Pick the rebounder
        If ReboundTeam = "Home" Then
            ' Walks the cumulative weights. With HomeReb 10, 0, 20, 5, 15 (total 50), Pick 25
            ' passes slot 1 (up to 10) and slot 2 (still 10), then lands on slot 3 (up to 30). A
            ' zero-weight slot has an empty range and is skipped, and anything past slot 4's range
            ' goes to slot 5.
            Pick = Int(HomeTotal * Rnd()) + 1
            If Pick <= HomeReb(1) Then
                GameStatus.PlayerWithBall = 1
            ElseIf Pick > HomeReb(1) And Pick <= HomeReb(1) + HomeReb(2) Then
                GameStatus.PlayerWithBall = 2
            ElseIf Pick > HomeReb(1) + HomeReb(2) And Pick <= HomeReb(1) + HomeReb(2) + HomeReb(3) Then
                GameStatus.PlayerWithBall = 3
            ElseIf Pick > HomeReb(1) + HomeReb(2) + HomeReb(3) And Pick <= HomeReb(1) + HomeReb(2) + HomeReb(3) + HomeReb(4) Then
                GameStatus.PlayerWithBall = 4
            Else
                GameStatus.PlayerWithBall = 5
            End If
        ElseIf ReboundTeam = "Away" Then
            Pick = Int(AwayTotal * Rnd()) + 1
            If Pick <= AwayReb(1) Then
                GameStatus.PlayerWithBall = 1
            ElseIf Pick > AwayReb(1) And Pick <= AwayReb(1) + AwayReb(2) Then
                GameStatus.PlayerWithBall = 2
            ElseIf Pick > AwayReb(1) + AwayReb(2) And Pick <= AwayReb(1) + AwayReb(2) + AwayReb(3) Then
                GameStatus.PlayerWithBall = 3
            ElseIf Pick > AwayReb(1) + AwayReb(2) + AwayReb(3) And Pick <= AwayReb(1) + AwayReb(2) + AwayReb(3) + AwayReb(4) Then
                GameStatus.PlayerWithBall = 4
            Else
                GameStatus.PlayerWithBall = 5
            End If
        End If

        ' Moves the ball to the rebounder's spot. It searches the offensive array for an offensive
        ' rebound and both defensive arrays otherwise. The loop does not stop early, so the
        ' highest matching spot wins. If the player is on no spot, BallPosition keeps its previous
        ' value.
        For n = 1 To 16
            If ReboundType = "Offensive" Then
                If GameStatus.OffenseLocation(n) = GameStatus.PlayerWithBall Then
                    GameStatus.BallPosition = n
                End If
            ElseIf GameStatus.DefenseLocation(n) = GameStatus.PlayerWithBall Or GameStatus.DefenseLocation2(n) = GameStatus.PlayerWithBall Then
                GameStatus.BallPosition = n
            End If
        Next

        'Team rebounds
        TeamRebound = False
        ' Uses the rebounder's new spot. A defensive rebound on 12, 13, 15 or 16 becomes a team
        ' rebound 15% of the time, and a defensive rebound elsewhere 2%. An offensive rebound on
        ' those spots becomes one 15% of the time, and an offensive rebound anywhere else never
        ' does.
        If ReboundType = "Defensive" And GameStatus.BallPosition >= 12 And Not (GameStatus.BallPosition = 14) Then
            RandomNum = Int(Rnd() * 100) + 1
            If RandomNum <= 15 Then
                TeamRebound = True
                TeamRebType = "TeamReb1"
            End If
        ElseIf ReboundType = "Defensive" Then
            RandomNum = Int(Rnd() * 100) + 1
            If RandomNum <= 2 Then
                TeamRebound = True
                TeamRebType = "TeamReb2"
            End If
        ElseIf ReboundType = "Offensive" And GameStatus.BallPosition >= 12 And Not (GameStatus.BallPosition = 14) Then
            RandomNum = Int(Rnd() * 100) + 1
            If RandomNum <= 15 Then
                TeamRebound = True
                TeamRebType = "TeamReb3"
            End If
        End If

        ' Runoff is taken before the outcome branches, so team rebounds use up clock time as well.
        TimeOff = GetTimeOffClock(2, 3)
        TakeTimeOff(TimeOff)

        If Not TeamRebound Then
            ' And binds tighter than Or, so this reads Not FoulOnPlay Or (FT Miss And FoulOnPlay).
            ' Individual rebounds are credited when no foul was called and on missed free throws,
            ' but not on other plays with a foul.
            If Not GameStatus.FoulOnPlay Or CurrentPlay.PlayResult = "FT Miss" And GameStatus.FoulOnPlay Then
                If ReboundTeam = "Home" And ReboundType = "Defensive" Then
                    OnCourtStats(0, GameStatus.PlayerWithBall).DRebs = OnCourtStats(0, GameStatus.PlayerWithBall).DRebs + 1
                ElseIf ReboundTeam = "Home" And ReboundType = "Offensive" Then
                    OnCourtStats(0, GameStatus.PlayerWithBall).ORebs = OnCourtStats(0, GameStatus.PlayerWithBall).ORebs + 1
                ElseIf ReboundTeam = "Away" And ReboundType = "Defensive" Then
                    OnCourtStats(1, GameStatus.PlayerWithBall).DRebs = OnCourtStats(1, GameStatus.PlayerWithBall).DRebs + 1
                ElseIf ReboundTeam = "Away" And ReboundType = "Offensive" Then
                    OnCourtStats(1, GameStatus.PlayerWithBall).ORebs = OnCourtStats(1, GameStatus.PlayerWithBall).ORebs + 1
                End If
            End If

            ' After a play whose LeadPassStealAttempt is Block or Block2, the shot clock is set
            ' only when the defense secures the ball. Otherwise both rebound types set it.
            If LeadPassStealAttempt = "Block" Or LeadPassStealAttempt = "Block2" Then
                If ReboundType = "Defensive" Then
                    SetShotClock()
                End If
            Else
                SetShotClock()
            End If

            GameStatus.FoulOnPlay = False
            ' Defensive rebound: possession passes through EndPossession first, and the log phrase
            ' is written after that.
            If ReboundType = "Defensive" Then
                EndPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"
                WriteGameLogPhrase("DefRebound")
            Else
                ' With DefenseSet 1, each defender is placed on the spot of the offensive player
                ' whose DefendedBy names them, and the secondary array is emptied. Spots with no
                ' offensive player keep whatever DefenseLocation already held.
                If CurrentPlay.DefenseSet = 1 Then
                    For k = 1 To 16
                        If GameStatus.OffenseLocation(k) > 0 Then
                            GameStatus.DefenseLocation(k) = OnCourt(GameStatus.Possession, GameStatus.OffenseLocation(k)).DefendedBy
                        End If
                    Next
                    For k = 1 To 16
                        GameStatus.DefenseLocation2(k) = 0
                    Next
                    If GameStatus.BallPosition >= 10 Then
                        ' With the ball at 10 or above, each player on spots 2 to 9 may crash
                        ' inward: to the spot four higher if free, else to 15, else to 14. The
                        ' chance is CrashOffReb in 10, so a setting of 6 gives 60%. Walking k
                        ' downward means every target spot was already visited or lies above 9, so
                        ' no player moves twice in one pass.
                        For k = 9 To 2 Step -1
                            If GameStatus.OffenseLocation(k) > 0 Then
                                If GameStatus.OffenseLocation(k + 4) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= GameCoaches(GameStatus.Possession).CrashOffReb Then
                                        GameStatus.OffenseLocation(k + 4) = GameStatus.OffenseLocation(k)
                                        GameStatus.OffenseLocation(k) = 0
                                    End If
                                ElseIf GameStatus.OffenseLocation(15) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= GameCoaches(GameStatus.Possession).CrashOffReb Then
                                        GameStatus.OffenseLocation(15) = GameStatus.OffenseLocation(k)
                                        GameStatus.OffenseLocation(k) = 0
                                    End If
                                ElseIf GameStatus.OffenseLocation(14) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= GameCoaches(GameStatus.Possession).CrashOffReb Then
                                        GameStatus.OffenseLocation(14) = GameStatus.OffenseLocation(k)
                                        GameStatus.OffenseLocation(k) = 0
                                    End If
                                End If
                            End If
                            ' Defenders crash the same way using the defending coach's
                            ' CrashDefReb. Each defensive spot is rolled independently of the
                            ' offensive move from that spot.
                            If GameStatus.DefenseLocation(k) > 0 Then
                                If GameStatus.DefenseLocation(k + 4) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= GameCoaches(GameStatus.Defenders).CrashDefReb Then
                                        GameStatus.DefenseLocation(k + 4) = GameStatus.DefenseLocation(k)
                                        GameStatus.DefenseLocation(k) = 0
                                    End If
                                ElseIf GameStatus.DefenseLocation(15) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= GameCoaches(GameStatus.Defenders).CrashDefReb Then
                                        GameStatus.DefenseLocation(15) = GameStatus.DefenseLocation(k)
                                        GameStatus.DefenseLocation(k) = 0
                                    End If
                                ElseIf GameStatus.DefenseLocation(14) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= GameCoaches(GameStatus.Defenders).CrashDefReb Then
                                        GameStatus.DefenseLocation(14) = GameStatus.DefenseLocation(k)
                                        GameStatus.DefenseLocation(k) = 0
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If

                ' An offensive rebound on 12, 13, 15 or 16 becomes an immediate shot attempt when
                ' Chance is 10 to 100, which is 91 in 100. Otherwise, and on any other spot, the
                ' possession simply continues.
                If GameStatus.BallPosition = 12 Or GameStatus.BallPosition = 13 Or GameStatus.BallPosition >= 15 Then
                    Chance = Int(100 * Rnd()) + 1
                    If Chance >= 10 Then
                        CurrentPlay.PlayerDecision = "Shot"
                        CurrentPlay.PlayFlag = "CarryOutAction"
                    Else
                        CurrentPlay.PlayFlag = "ContinuePossession"
                    End If
                Else
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
                ' Marks the following play as a second chance and credits the rebounder with a
                ' touch before the log line is written.
                CurrentPlay.SecondChance = True
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Touches + 1
                WriteGameLogPhrase("OffRebound")
            End If
        ElseIf TeamRebType = "TeamReb3" Then
            ' Offensive team rebound: the ball goes dead and is reset to spot 1 with IsInbounds
            ' cleared. No EndPossession or SetShotClock is called, so the offense keeps the ball,
            ' and CheckForSubs runs during the stoppage.
            GameStatus.FoulOnPlay = False
            GameStatus.IsDeadball = True
            GameStatus.BallPosition = 1
            WriteGameLogPhrase(TeamRebType)
            GameStatus.IsInbounds = False
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        Else
            ' Defensive team rebound (TeamReb1 or TeamReb2): the shot clock is set whatever
            ' LeadPassStealAttempt holds. Possession then ends, the ball goes to spot 0 with
            ' IsInbounds cleared, and substitutions are checked.
            SetShotClock()
            GameStatus.FoulOnPlay = False
            GameStatus.IsDeadball = True
            EndPossession()
            GameStatus.BallPosition = 0
            WriteGameLogPhrase(TeamRebType)
            GameStatus.IsInbounds = False
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        End If
    End Sub

End Class
