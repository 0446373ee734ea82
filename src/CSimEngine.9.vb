Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CSimEngine

    'Variables used for simulating gameplay
    '======================================
    Dim LeadPassStealAttempt As String
    Dim Players(,) As CPlayers
    Dim TeamSettings() As CTeamSettings
    Dim GameData As CGameData
    Dim PlayData As CPlayData

    ''' <summary>
    ''' Decides who gets a missed shot's rebound. Each on-court player gets a weight from his
    ''' ratings and spot, the team is drawn by total weight, then the player within it. It then
    ''' credits the stat, runs the clock and sets the next play. HomeReb and AwayReb use slots 1 to
    ''' 5; slot 0 is never read.
    ''' </summary>
    Private Sub DoRebound()
        Dim TeamRebound As Boolean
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
        ' A miss means no basket, so any pending assist credit is dropped here.
        GameData.BasketScored = False
        GameData.PotentialAssistBy = 0

        'Rebounding strength of every player, by court position
        For n = 1 To 5
            ' Possession 0 is the home team on offense. An offensive player weighs half his OReb
            ' rating and a defender his full DReb, so OReb 60 gives 30 while DReb 60 gives 60.
            If GameData.Possession = 0 Then
                ' On a shot from spot 12 or deeper, except spot 14, only players standing at 12,
                ' 13 or above 14 can compete.
                If GameData.BallPosition >= 12 And Not (GameData.BallPosition = 14) Then
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc > 14 Then
                                HomeReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            ' Setting the counter to 16 ends the For loop at Next, so only the
                            ' first spot holding player n is read.
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        ' A defender counts if he is listed in either defense location array.
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc > 14 Then
                                AwayReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameData.BallPosition >= 10 Then
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc >= 12 And Not (Loc = 14) Then
                                HomeReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            If Loc >= 12 Then
                                AwayReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameData.BallPosition > 5 Then
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                HomeReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            If Loc > 5 Then
                                AwayReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                Else
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                HomeReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    ' On a shot from spot 5 or lower every defender competes wherever he stands,
                    ' while attackers still need to be beyond spot 5.
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            AwayReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Loc = 16
                        End If
                    Next
                End If
            ElseIf GameData.Possession = 1 Then
                ' Mirror of the block above with the away team on offense. Players is indexed by
                ' Possession and Defenders, so only the target arrays swap.
                If GameData.BallPosition >= 12 And Not (GameData.BallPosition = 14) Then
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc >= 14 Then
                                AwayReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            If Loc = 12 Or Loc = 13 Or Loc >= 14 Then
                                HomeReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameData.BallPosition >= 10 Then
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc >= 12 And Not (Loc = 14) Then
                                AwayReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            If Loc >= 12 Then
                                HomeReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                ElseIf GameData.BallPosition > 5 Then
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                AwayReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            If Loc > 5 Then
                                HomeReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
                            Else
                                HomeReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                Else
                    For Loc = 1 To 16
                        If GameData.OffenseLocation(Loc) = n Then
                            If Loc > 5 Then
                                AwayReb(n) = Int(Players(GameData.Possession, n).Rating_OReb / 2)
                            Else
                                AwayReb(n) = 0
                            End If
                            Loc = 16
                        End If
                    Next
                    For Loc = 1 To 16
                        If GameData.DefenseLocation(Loc) = n Or GameData.DefenseLocation2(Loc) = n Then
                            HomeReb(n) = Int(Players(GameData.Defenders, n).Rating_DReb)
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
        If GameData.Possession = 0 Then
            ' Only the side whose crash setting is higher gets a boost. A defensive edge is
            ' divided by 100 and an offensive edge by 60, so each point of offensive edge is worth
            ' more. Away total 200 with DReb crash 7 against OReb crash 3 gives 200 + Int(200 * 4
            ' / 100) = 208.
            If TeamSettings(1).CrashDefReb > TeamSettings(0).CrashOffReb Then
                AwayTotal = AwayTotal + Int(AwayTotal * ((TeamSettings(1).CrashDefReb - TeamSettings(0).CrashOffReb) / 100))
            ElseIf TeamSettings(0).CrashOffReb > TeamSettings(1).CrashDefReb Then
                HomeTotal = HomeTotal + Int(HomeTotal * ((TeamSettings(0).CrashOffReb - TeamSettings(1).CrashDefReb) / 60))
            End If
        ElseIf TeamSettings(0).CrashDefReb > TeamSettings(1).CrashOffReb Then
            ' Away team on offense. Home total 150 with DReb crash 6 against 2 gives 150 + Int(150
            ' * 4 / 100) = 156.
            HomeTotal = HomeTotal + Int(HomeTotal * ((TeamSettings(0).CrashDefReb - TeamSettings(1).CrashOffReb) / 100))
        ElseIf TeamSettings(1).CrashOffReb > TeamSettings(0).CrashDefReb Then
            ' Away total 100 with OReb crash 7 against DReb crash 3 gives 100 + Int(100 * 4 / 60)
            ' = 106.
            AwayTotal = AwayTotal + Int(AwayTotal * ((TeamSettings(1).CrashOffReb - TeamSettings(0).CrashDefReb) / 60))
        End If

        Total = HomeTotal + AwayTotal
        ' Roll runs from 1 to Total, so each team's chance is its share of Total. If every weight
        ' is zero, Roll is 1, the ball goes Away, and player 5 is picked below.
        Roll = Int(Total * Rnd()) + 1
        If Roll <= HomeTotal Then
            ReboundTeam = "Home"
            If GameData.Possession = 0 Then
                ReboundType = "Offensive"
            Else
                ReboundType = "Defensive"
            End If
        ElseIf Roll > HomeTotal Then
            ReboundTeam = "Away"
            If GameData.Possession = 1 Then
                ReboundType = "Offensive"
            Else
                ReboundType = "Defensive"
            End If
        End If

        'Pick the rebounder
        If ReboundTeam = "Home" Then
            ' Pick walks the running sum of weights. Any value past the first four weights goes to
            ' player 5, so a zero-weight player is never picked unless every weight is zero.
            Pick = Int(HomeTotal * Rnd()) + 1
            If Pick <= HomeReb(1) Then
                GameData.PlayerWithBall = 1
            ElseIf Pick > HomeReb(1) And Pick <= HomeReb(1) + HomeReb(2) Then
                GameData.PlayerWithBall = 2
            ElseIf Pick > HomeReb(1) + HomeReb(2) And Pick <= HomeReb(1) + HomeReb(2) + HomeReb(3) Then
                GameData.PlayerWithBall = 3
            ElseIf Pick > HomeReb(1) + HomeReb(2) + HomeReb(3) And Pick <= HomeReb(1) + HomeReb(2) + HomeReb(3) + HomeReb(4) Then
                GameData.PlayerWithBall = 4
            Else
                GameData.PlayerWithBall = 5
            End If
        ElseIf ReboundTeam = "Away" Then
            Pick = Int(AwayTotal * Rnd()) + 1
            If Pick <= AwayReb(1) Then
                GameData.PlayerWithBall = 1
            ElseIf Pick > AwayReb(1) And Pick <= AwayReb(1) + AwayReb(2) Then
                GameData.PlayerWithBall = 2
            ElseIf Pick > AwayReb(1) + AwayReb(2) And Pick <= AwayReb(1) + AwayReb(2) + AwayReb(3) Then
                GameData.PlayerWithBall = 3
            ElseIf Pick > AwayReb(1) + AwayReb(2) + AwayReb(3) And Pick <= AwayReb(1) + AwayReb(2) + AwayReb(3) + AwayReb(4) Then
                GameData.PlayerWithBall = 4
            Else
                GameData.PlayerWithBall = 5
            End If
        End If

        ' The loop does not stop at a match, so the highest-numbered spot holding the rebounder
        ' wins. If he is on no spot, BallPosition keeps the shot location.
        For n = 1 To 16
            If ReboundType = "Offensive" Then
                If GameData.OffenseLocation(n) = GameData.PlayerWithBall Then
                    GameData.BallPosition = n
                End If
            ElseIf GameData.DefenseLocation(n) = GameData.PlayerWithBall Or GameData.DefenseLocation2(n) = GameData.PlayerWithBall Then
                GameData.BallPosition = n
            End If
        Next

        'Team rebounds
        TeamRebound = False
        ' Team rebound odds are 15 in 100 near the basket and 2 in 100 elsewhere for the defense.
        ' An offensive rebound away from the basket is never a team rebound.
        If ReboundType = "Defensive" And GameData.BallPosition >= 12 And Not (GameData.BallPosition = 14) Then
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
        ElseIf ReboundType = "Offensive" And GameData.BallPosition >= 12 And Not (GameData.BallPosition = 14) Then
            RandomNum = Int(Rnd() * 100) + 1
            If RandomNum <= 15 Then
                TeamRebound = True
                TeamRebType = "TeamReb3"
            End If
        End If

        ' The clock runs before the branches, so team rebounds use time too.
        TimeOff = GetTimeOffClock(2, 3)
        TakeTimeOff(TimeOff)

        If Not TeamRebound Then
            ' Not binds tighter than And, and And tighter than Or. A stat is credited when there
            ' was no foul, or when the play was a missed free throw with a foul.
            If Not GameData.FoulOnPlay Or PlayData.PlayResult = "FT Miss" And GameData.FoulOnPlay Then
                If ReboundTeam = "Home" And ReboundType = "Defensive" Then
                    playerStats(0, GameData.PlayerWithBall).DRebs = playerStats(0, GameData.PlayerWithBall).DRebs + 1
                ElseIf ReboundTeam = "Home" And ReboundType = "Offensive" Then
                    playerStats(0, GameData.PlayerWithBall).ORebs = playerStats(0, GameData.PlayerWithBall).ORebs + 1
                ElseIf ReboundTeam = "Away" And ReboundType = "Defensive" Then
                    playerStats(1, GameData.PlayerWithBall).DRebs = playerStats(1, GameData.PlayerWithBall).DRebs + 1
                ElseIf ReboundTeam = "Away" And ReboundType = "Offensive" Then
                    playerStats(1, GameData.PlayerWithBall).ORebs = playerStats(1, GameData.PlayerWithBall).ORebs + 1
                End If
            End If

            ' After a Block or Block2 attempt, only a defensive rebound resets the shot clock. Any
            ' other rebound resets it either way.
            If LeadPassStealAttempt = "Block" Or LeadPassStealAttempt = "Block2" Then
                If ReboundType = "Defensive" Then
                    ResetShotClock()
                End If
            Else
                ResetShotClock()
            End If

            ' Cleared only after the credit check above, which reads it.
            GameData.FoulOnPlay = False
            If ReboundType = "Defensive" Then
                ' Possession flips before the play-by-play line is written.
                ChangePossession()
                PlayData.PlayFlag = "ContinuePossession"
                UpdatePlayByPlay("DefRebound")
            Else
                ' On an offensive rebound against a set defense, each defender moves to the spot
                ' of the attacker he guards, and the second defense array is emptied.
                If PlayData.DefenseSet = 1 Then
                    For k = 1 To 16
                        If GameData.OffenseLocation(k) > 0 Then
                            GameData.DefenseLocation(k) = Players(GameData.Possession, GameData.OffenseLocation(k)).DefendedBy
                        End If
                    Next
                    For k = 1 To 16
                        GameData.DefenseLocation2(k) = 0
                    Next
                    If GameData.BallPosition >= 10 Then
                        ' Walking spots 9 down to 2 moves each player at most once. A player moved
                        ' to k + 4 sits on a spot already passed, so he is not moved again.
                        For k = 9 To 2 Step -1
                            If GameData.OffenseLocation(k) > 0 Then
                                If GameData.OffenseLocation(k + 4) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    ' A crash setting of 6 moves the player 6 times in 10. He
                                    ' moves four spots inward, else to 15, else to 14, if that
                                    ' spot is empty.
                                    If RandomNum <= TeamSettings(GameData.Possession).CrashOffReb Then
                                        GameData.OffenseLocation(k + 4) = GameData.OffenseLocation(k)
                                        GameData.OffenseLocation(k) = 0
                                    End If
                                ElseIf GameData.OffenseLocation(15) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= TeamSettings(GameData.Possession).CrashOffReb Then
                                        GameData.OffenseLocation(15) = GameData.OffenseLocation(k)
                                        GameData.OffenseLocation(k) = 0
                                    End If
                                ElseIf GameData.OffenseLocation(14) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= TeamSettings(GameData.Possession).CrashOffReb Then
                                        GameData.OffenseLocation(14) = GameData.OffenseLocation(k)
                                        GameData.OffenseLocation(k) = 0
                                    End If
                                End If
                            End If
                            If GameData.DefenseLocation(k) > 0 Then
                                If GameData.DefenseLocation(k + 4) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    ' Defenders use their own team's defensive crash setting, with
                                    ' the same 1 to 10 roll.
                                    If RandomNum <= TeamSettings(GameData.Defenders).CrashDefReb Then
                                        GameData.DefenseLocation(k + 4) = GameData.DefenseLocation(k)
                                        GameData.DefenseLocation(k) = 0
                                    End If
                                ElseIf GameData.DefenseLocation(15) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= TeamSettings(GameData.Defenders).CrashDefReb Then
                                        GameData.DefenseLocation(15) = GameData.DefenseLocation(k)
                                        GameData.DefenseLocation(k) = 0
                                    End If
                                ElseIf GameData.DefenseLocation(14) = 0 Then
                                    RandomNum = Int(Rnd() * 10) + 1
                                    If RandomNum <= TeamSettings(GameData.Defenders).CrashDefReb Then
                                        GameData.DefenseLocation(14) = GameData.DefenseLocation(k)
                                        GameData.DefenseLocation(k) = 0
                                    End If
                                End If
                            End If
                        Next
                    End If
                End If

                If GameData.BallPosition = 12 Or GameData.BallPosition = 13 Or GameData.BallPosition >= 15 Then
                    Chance = Int(100 * Rnd()) + 1
                    ' Chance runs 1 to 100, so a putback from spots 12, 13 or 15 and up is tried
                    ' 91 times in 100.
                    If Chance >= 10 Then
                        PlayData.PlayerDecision = "Shot"
                        PlayData.PlayFlag = "CarryOutAction"
                    Else
                        PlayData.PlayFlag = "ContinuePossession"
                    End If
                Else
                    PlayData.PlayFlag = "ContinuePossession"
                End If
                PlayData.SecondChance = True
                ' Possession has not changed on an offensive rebound, so the touch goes to the
                ' rebounding team.
                playerStats(GameData.Possession, GameData.PlayerWithBall).Touches = playerStats(GameData.Possession, GameData.PlayerWithBall).Touches + 1
                UpdatePlayByPlay("OffRebound")
            End If
        ElseIf TeamRebType = "TeamReb3" Then
            ' The offense keeps the ball out of bounds at spot 1. Possession and the shot clock
            ' are left as they are here.
            GameData.FoulOnPlay = False
            GameData.IsDeadball = True
            GameData.BallPosition = 1
            UpdatePlayByPlay(TeamRebType)
            GameData.IsInbounds = False
            CheckForSubs()
            PlayData.PlayFlag = "ContinuePossession"
        Else
            ' Defensive team rebound. The shot clock resets and possession flips, with the ball
            ' put at spot 0 for the inbound.
            ResetShotClock()
            GameData.FoulOnPlay = False
            GameData.IsDeadball = True
            ChangePossession()
            GameData.BallPosition = 0
            UpdatePlayByPlay(TeamRebType)
            GameData.IsInbounds = False
            CheckForSubs()
            PlayData.PlayFlag = "ContinuePossession"
        End If
    End Sub

End Class
