' Resolves a missed shot into a rebound for the game-cast simulation. CalcRebounder weights each
' on-court player of both teams by rebound rating and court location. It then draws a team and a
' player from those weights and moves the ball position to that player, or instead awards a team
' rebound. Afterwards it credits the stat, takes time off the clock, refreshes the scoreboard and
' popup, and sets CurrentPlay.PlayFlag so the play loop either starts a new possession or
' continues the offense. It shares GameClock, CurrentPlay, courtPlayers and courtPlayerStats with
' the rest of the class, and reads numeric settings from the two TextBox arrays.
Option Strict Off
Option Explicit On

Partial Public Class CGameCastEngine
    
    ''' <summary>
    ''' Compared against "Block" and "Block2" to decide whether the scoreboard refresh and the
    ''' rebound popup run after the rebound; any other value lets both run.
    ''' </summary>
    Private pstrTOChange As String
    ''' <summary>
    ''' Together with mhomeFoulOutReplace, read through Val as numbers indexed 0 or 1. Here they
    ''' scale the team rebound totals and set the one-in-ten chances of players shifting locations
    ''' after an offensive rebound.
    ''' </summary>
    Private mawayFoulOutReplace() As TextBox
    Private mhomeFoulOutReplace() As TextBox
    
    ''' <summary>
    ''' Picks the rebounder by a weighted random draw over ten player weights, then applies the
    ''' outcome to GameClock, CurrentPlay and the stats. It must run with GameClock.Possession,
    ''' Defenders and the location arrays describing the court as the shot left it.
    ''' </summary>
    Private Sub CalcRebounder()
        ' Slots 1 to 5 hold one weight per on-court player and slot 0 is unused. HomeReb always
        ' belongs to team 0 and AwayReb to team 1, whichever side has the ball.
        Dim HomeReb(5) As Short
        Dim AwayReb(5) As Short
        Dim I As Short
        Dim blnFound As Boolean
        Dim bytWhoGotRebound As Short
        Dim r As Short
        Dim bytPllr As Short
        Dim j As Short
        ' Despite the names, these end up as the sums of HomeReb and AwayReb, not offensive and
        ' defensive totals; which of them is offensive depends on GameClock.Possession.
        Dim lngBaseOREBTot As Short
        Dim lngBaseDREBTot As Short
        Dim str1 As String = ""
        Dim strLoc As String = ""
        Dim strBallHandler As String = ""
        
        lngBaseOREBTot = 0
        lngBaseDREBTot = 0
        
        For I = 1 To 5
            HomeReb(I) = 0
            AwayReb(I) = 0
        Next
        
        bytWhoGotRebound = 0
        r = 0
        ' Cleared before the rebound is resolved, so both are reset on every path below.
        GameClock.BasketScored = False
        GameClock.PotentialAssistBy = 0
        
        
        ' For each player slot I, a scan finds the first of the 16 locations holding that player
        ' and sets the weight; setting bytPllr to 16 ends the scan at that match, and a player
        ' found nowhere keeps weight 0. Offensive weight is Rating_OReb halved and floored,
        ' defensive weight is the full Rating_DReb, so with both ratings at 60 a defender weighs
        ' 60 against 30.
        For I = 1 To 5
            If GameClock.Possession = 0 Then
                ' The ball's location decides which locations count. At 12, 13 or above 14, only
                ' players there get weight; at 10, 11 or 14, the next rule applies; at 6 to 9, a
                ' location above 5 is needed; at 5 or below, every found defender gets full
                ' weight.
                If GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr = 12 Or bytPllr = 13 Or bytPllr > 14 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            If bytPllr = 12 Or bytPllr = 13 Or bytPllr > 14 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                ElseIf GameClock.BallPosition >= 10 Then
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr >= 12 And bytPllr <> 14 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            If bytPllr >= 12 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                ElseIf GameClock.BallPosition > 5 Then
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr > 5 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            If bytPllr > 5 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                Else
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr > 5 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            AwayReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            bytPllr = 16
                        End If
                    Next bytPllr
                End If
            ElseIf GameClock.Possession = 1 Then
                ' Mirror of the branch above with team 1 on offense, so offensive weights land in
                ' AwayReb and defensive weights in HomeReb.
                If GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr = 12 Or bytPllr = 13 Or bytPllr > 14 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            If bytPllr = 12 Or bytPllr = 13 Or bytPllr > 14 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                ElseIf GameClock.BallPosition >= 10 Then
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr >= 12 And bytPllr <> 14 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            If bytPllr >= 12 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                ElseIf GameClock.BallPosition > 5 Then
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr > 5 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            If bytPllr > 5 Then
                                HomeReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            Else
                                HomeReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                Else
                    For bytPllr = 1 To 16
                        If GameClock.OffenseLocation(bytPllr) = I Then
                            If bytPllr > 5 Then
                                AwayReb(I) = Int(courtPlayers(GameClock.Possession, I).Rating_OReb / 2)
                            Else
                                AwayReb(I) = 0
                            End If
                            bytPllr = 16
                        End If
                    Next bytPllr
                    For bytPllr = 1 To 16
                        If GameClock.DefenseLocation(bytPllr) = I Or GameClock.DefenseLocation2(bytPllr) = I Then
                            HomeReb(I) = Int(courtPlayers(GameClock.Defenders, I).Rating_DReb)
                            bytPllr = 16
                        End If
                    Next bytPllr
                End If
                
            End If
        Next I
        
        For I = 1 To 5
            lngBaseOREBTot = lngBaseOREBTot + HomeReb(I)
            lngBaseDREBTot = lngBaseDREBTot + AwayReb(I)
        Next I
        
        ' The gap between the two team settings raises one side's total only, not its per-player
        ' weights. With Possession 0, AwayReb summing to 50 and values 8 and 3, the total becomes
        ' 50 + Int(50 * 5 / 100) = 52. A gap favouring the other side is divided by 60 instead of
        ' 100, so it weighs more.
        If GameClock.Possession = 0 Then
            If Val(mhomeFoulOutReplace(1).Text) > Val(mawayFoulOutReplace(0).Text) Then
                lngBaseDREBTot = lngBaseDREBTot + Int(lngBaseDREBTot * ((Val(mhomeFoulOutReplace(1).Text) - Val(mawayFoulOutReplace(0).Text)) / 100))
            ElseIf Val(mawayFoulOutReplace(0).Text) > Val(mhomeFoulOutReplace(1).Text) Then
                lngBaseOREBTot = lngBaseOREBTot + Int(lngBaseOREBTot * ((Val(mawayFoulOutReplace(0).Text) - Val(mhomeFoulOutReplace(1).Text)) / 60))
            End If
        Else
            If Val(mhomeFoulOutReplace(0).Text) > Val(mawayFoulOutReplace(1).Text) Then
                lngBaseOREBTot = lngBaseOREBTot + Int(lngBaseOREBTot * ((Val(mhomeFoulOutReplace(0).Text) - Val(mawayFoulOutReplace(1).Text)) / 100))
            ElseIf Val(mawayFoulOutReplace(1).Text) > Val(mhomeFoulOutReplace(0).Text) Then
                lngBaseDREBTot = lngBaseDREBTot + Int(lngBaseDREBTot * ((Val(mawayFoulOutReplace(1).Text) - Val(mhomeFoulOutReplace(0).Text)) / 60))
            End If
        End If
        r = lngBaseOREBTot + lngBaseDREBTot
        ' Draws from 1 to r: a roll up to the home total gives team 0 the rebound, and anything
        ' higher gives it to team 1. If both totals are 0 the roll is 1, so team 1 gets it.
        bytWhoGotRebound = Int(r * Rnd()) + 1
        If bytWhoGotRebound <= lngBaseOREBTot Then
            
            strLoc = "Home"
            
            ' str1 records whether the rebounding team is the one that had the ball, which drives
            ' every later branch.
            If GameClock.Possession = 0 Then
                str1 = "Offensive"
            Else
                str1 = "Defensive"
            End If
        ElseIf bytWhoGotRebound > lngBaseOREBTot Then
            
            strLoc = "Away"
            
            If GameClock.Possession = 1 Then
                str1 = "Offensive"
            Else
                str1 = "Defensive"
            End If
        End If
        
        If strLoc = "Home" Then
            ' A second draw within the chosen team's total walks the cumulative weights of players
            ' 1 to 4. Any roll past their sum, including range added by the scaling above, falls
            ' to player 5. With weights 30, 20, 0, 10, 5, a roll of 45 lands on player 2.
            bytWhoGotRebound = Int(lngBaseOREBTot * Rnd()) + 1
            If bytWhoGotRebound <= HomeReb(1) Then
                GameClock.PlayerWithBall = 1
            ElseIf bytWhoGotRebound > (HomeReb(1)) And bytWhoGotRebound <= (HomeReb(1) + HomeReb(2)) Then
                GameClock.PlayerWithBall = 2
            ElseIf bytWhoGotRebound > (HomeReb(1) + HomeReb(2)) And bytWhoGotRebound <= (HomeReb(1) + HomeReb(2) + HomeReb(3)) Then
                GameClock.PlayerWithBall = 3
            ElseIf bytWhoGotRebound > (HomeReb(1) + HomeReb(2) + HomeReb(3)) And bytWhoGotRebound <= (HomeReb(1) + HomeReb(2) + HomeReb(3) + HomeReb(4)) Then
                GameClock.PlayerWithBall = 4
            Else
                GameClock.PlayerWithBall = 5
            End If
        ElseIf strLoc = "Away" Then
            bytWhoGotRebound = Int(lngBaseDREBTot * Rnd()) + 1
            If bytWhoGotRebound <= AwayReb(1) Then
                GameClock.PlayerWithBall = 1
            ElseIf bytWhoGotRebound > (AwayReb(1)) And bytWhoGotRebound <= (AwayReb(1) + AwayReb(2)) Then
                GameClock.PlayerWithBall = 2
            ElseIf bytWhoGotRebound > (AwayReb(1) + AwayReb(2)) And bytWhoGotRebound <= (AwayReb(1) + AwayReb(2) + AwayReb(3)) Then
                GameClock.PlayerWithBall = 3
            ElseIf bytWhoGotRebound > (AwayReb(1) + AwayReb(2) + AwayReb(3)) And bytWhoGotRebound <= (AwayReb(1) + AwayReb(2) + AwayReb(3) + AwayReb(4)) Then
                GameClock.PlayerWithBall = 4
            Else
                GameClock.PlayerWithBall = 5
            End If
        End If
        
        ' Moves the ball to the rebounder's location, searching OffenseLocation for an offensive
        ' rebound and both defensive arrays otherwise. If the player appears at several locations
        ' the highest index wins; if at none, BallPosition keeps its old value.
        For I = 1 To 16
            If str1 = "Offensive" Then
                If GameClock.OffenseLocation(I) = GameClock.PlayerWithBall Then
                    GameClock.BallPosition = I
                End If
            Else
                If GameClock.DefenseLocation(I) = GameClock.PlayerWithBall Or GameClock.DefenseLocation2(I) = GameClock.PlayerWithBall Then
                    GameClock.BallPosition = I
                End If
            End If
        Next I
        
        ' Team rebounds override the player. The chance is 15 in 100 for either kind when the ball
        ' is at 12, 13 or above 14, and 2 in 100 for a defensive rebound anywhere else; offensive
        ' rebounds elsewhere never become team rebounds.
        blnFound = False
        If str1 = "Defensive" And GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
            r = Int(Rnd() * 100) + 1
            If r <= 15 Then
                blnFound = True
                strBallHandler = "TeamReb1"
            End If
        ElseIf str1 = "Defensive" Then
            r = Int(Rnd() * 100) + 1
            If r <= 2 Then
                blnFound = True
                strBallHandler = "TeamReb2"
            End If
        ElseIf str1 = "Offensive" And GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
            r = Int(Rnd() * 100) + 1
            If r <= 15 Then
                blnFound = True
                strBallHandler = "TeamReb3"
            End If
        End If
        
        ' Time comes off the clock before any outcome is applied, so team rebounds use it as well.
        j = GetTimeOffClock(2, 3)
        TakeTimeOff(j)
        
        If Not blnFound Then
            ' The player is credited unless a foul was on the play; with a foul, only a missed
            ' free throw still credits the rebound. Team rebounds never reach this credit.
            If GameClock.FoulOnPlay = False Or (CurrentPlay.PlayResult = "FT Miss" And GameClock.FoulOnPlay = True) Then
                If strLoc = "Home" And str1 = "Defensive" Then
                    courtPlayerStats(0, GameClock.PlayerWithBall).DRebs = courtPlayerStats(0, GameClock.PlayerWithBall).DRebs + 1
                ElseIf strLoc = "Home" And str1 = "Offensive" Then
                    courtPlayerStats(0, GameClock.PlayerWithBall).ORebs = courtPlayerStats(0, GameClock.PlayerWithBall).ORebs + 1
                ElseIf strLoc = "Away" And str1 = "Defensive" Then
                    courtPlayerStats(1, GameClock.PlayerWithBall).DRebs = courtPlayerStats(1, GameClock.PlayerWithBall).DRebs + 1
                ElseIf strLoc = "Away" And str1 = "Offensive" Then
                    courtPlayerStats(1, GameClock.PlayerWithBall).ORebs = courtPlayerStats(1, GameClock.PlayerWithBall).ORebs + 1
                End If
            End If
            
            ' After a block, the scoreboard is refreshed only for a defensive rebound; otherwise
            ' it runs for either kind.
            If pstrTOChange = "Block" Or pstrTOChange = "Block2" Then
                If str1 = "Defensive" Then
                    UpdateScoreboard()
                End If
            Else
                UpdateScoreboard()
            End If
            ' The foul flag is cleared on every path so it does not carry into the next play.
            GameClock.FoulOnPlay = False
            If str1 = "Defensive" Then
                ' The popup below reads GameClock.Possession only after NewPossession has run, so
                ' its lines must stay after this call.
                NewPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"
                doPlayText("DefRebound")
                If pstrTOChange <> "Block" Then
                    ' The REB count sums DRebs and ORebs after the credit above. The popup is
                    ' skipped only for "Block", while "Block2" still shows it.
                    frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & teams(GameClock.Possession).TeamAbbrev & ") - " & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).DRebs + courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).ORebs & " REB"
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
                    frmGameCast.PopupTimer.Enabled = True
                End If
            Else
                ' With defense set 1, each defender is placed at the location of the offensive
                ' player they guard, through DefendedBy, and DefenseLocation2 is emptied.
                If CurrentPlay.DefenseSet = 1 Then
                    Dim k As Short
                    For k = 1 To 16
                        If GameClock.OffenseLocation(k) > 0 Then
                            GameClock.DefenseLocation(k) = courtPlayers(GameClock.Possession, GameClock.OffenseLocation(k)).DefendedBy
                        End If
                    Next k
                    For k = 1 To 16
                        GameClock.DefenseLocation2(k) = 0
                    Next k
                    ' Scanning from 9 down to 2, each occupied location may shift its player four
                    ' spots up, else to 15, else to 14, on a roll from 1 to 10 at or below the
                    ' team's setting. For example, a setting of 3 gives 30 in 100. Targets are
                    ' always above k and k only falls, so no player moves twice.
                    If GameClock.BallPosition >= 10 Then
                        For k = 9 To 2 Step -1
                            If GameClock.OffenseLocation(k) > 0 Then
                                If GameClock.OffenseLocation(k + 4) = 0 Then
                                    r = Int(Rnd() * 10) + 1
                                    If r <= Val(mawayFoulOutReplace(GameClock.Possession).Text) Then
                                        GameClock.OffenseLocation(k + 4) = GameClock.OffenseLocation(k)
                                        GameClock.OffenseLocation(k) = 0
                                    End If
                                ElseIf GameClock.OffenseLocation(15) = 0 Then
                                    r = Int(Rnd() * 10) + 1
                                    If r <= Val(mawayFoulOutReplace(GameClock.Possession).Text) Then
                                        GameClock.OffenseLocation(15) = GameClock.OffenseLocation(k)
                                        GameClock.OffenseLocation(k) = 0
                                    End If
                                ElseIf GameClock.OffenseLocation(14) = 0 Then
                                    r = Int(Rnd() * 10) + 1
                                    If r <= Val(mawayFoulOutReplace(GameClock.Possession).Text) Then
                                        GameClock.OffenseLocation(14) = GameClock.OffenseLocation(k)
                                        GameClock.OffenseLocation(k) = 0
                                    End If
                                End If
                            End If
                            ' Defenders follow the same rule independently of the offense, with
                            ' odds taken from mhomeFoulOutReplace for the defending team.
                            If GameClock.DefenseLocation(k) > 0 Then
                                If GameClock.DefenseLocation(k + 4) = 0 Then
                                    r = Int(Rnd() * 10) + 1
                                    If r <= Val(mhomeFoulOutReplace(GameClock.Defenders).Text) Then
                                        GameClock.DefenseLocation(k + 4) = GameClock.DefenseLocation(k)
                                        GameClock.DefenseLocation(k) = 0
                                    End If
                                ElseIf GameClock.DefenseLocation(15) = 0 Then
                                    r = Int(Rnd() * 10) + 1
                                    If r <= Val(mhomeFoulOutReplace(GameClock.Defenders).Text) Then
                                        GameClock.DefenseLocation(15) = GameClock.DefenseLocation(k)
                                        GameClock.DefenseLocation(k) = 0
                                    End If
                                ElseIf GameClock.DefenseLocation(14) = 0 Then
                                    r = Int(Rnd() * 10) + 1
                                    If r <= Val(mhomeFoulOutReplace(GameClock.Defenders).Text) Then
                                        GameClock.DefenseLocation(14) = GameClock.DefenseLocation(k)
                                        GameClock.DefenseLocation(k) = 0
                                    End If
                                End If
                            End If
                        Next k
                    End If
                End If
                
                ' From these locations the offense shoots at once on a roll of 10 to 100, which is
                ' 91 in 100. Otherwise, and from any other location, it runs a normal possession.
                If GameClock.BallPosition = 12 Or GameClock.BallPosition = 13 Or GameClock.BallPosition >= 15 Then
                    bytPllr = Int(100 * Rnd()) + 1
                    If bytPllr >= 10 Then
                        CurrentPlay.PlayerDecision = "Shot"
                        CurrentPlay.PlayFlag = "CarryOutAction"
                    Else
                        CurrentPlay.PlayFlag = "ContinuePossession"
                    End If
                Else
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
                ' SecondChance is set and the rebounder gets a touch on every offensive rebound,
                ' whether it leads to an immediate shot or not.
                CurrentPlay.SecondChance = True
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Touches + 1
                doPlayText("OffRebound")
                ' Same popup as for a defensive rebound, here showing the offensive rebounder's
                ' running total.
                If pstrTOChange <> "Block" Then
                    frmGameCast.labPopUp1.Text = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & teams(GameClock.Possession).TeamAbbrev & ") - " & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).DRebs + courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).ORebs & " REB"
                    frmGameCast.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
                    frmGameCast.PopupTimer.Enabled = True
                End If
            End If
        ElseIf strBallHandler = "TeamReb3" Then
            ' An offensive team rebound keeps the same side on offense: a dead ball placed at
            ' location 1, out of bounds, with a check for substitutions. Unlike the other paths,
            ' it does not refresh the scoreboard.
            GameClock.FoulOnPlay = False
            GameClock.IsDeadball = True
            GameClock.BallPosition = 1
            doPlayText(strBallHandler)
            GameClock.IsInbounds = False
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        Else
            ' A defensive team rebound (TeamReb1 or TeamReb2) starts a new possession through
            ' NewPossession as a dead ball at location 0, with a check for substitutions.
            UpdateScoreboard()
            
            GameClock.FoulOnPlay = False
            GameClock.IsDeadball = True
            NewPossession()
            GameClock.BallPosition = 0
            doPlayText(strBallHandler)
            GameClock.IsInbounds = False
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        End If
        
    End Sub
    
End Class
