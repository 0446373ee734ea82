' Part of CGameCastEngine that settles single moments of a possession by random contests of player
' ratings: dribble steals, pass completion, drives, offensive mistakes, ten-second violations and
' double-team placement. Each check reads the shared GameClock (possession side, defending side,
' ball holder, ball position, defensive slots) and CurrentPlay (offense set, defense set,
' pressure, decision), and draws fresh numbers from VB.Rnd. Results flow back through return
' values and through shared state: courtPlayerStats counters, GameClock flags, ShotBlocker1 and
' narration via doPlayText. With Option Strict Off, the Double results of Int and division are
' narrowed into Short variables without casts.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class CGameCastEngine
	
    ''' <summary>
    ''' Returns True when the defender takes the ball off the dribble. The result is False whenever
    ''' a foul is called, and a steal is credited to the defender in ShotBlocker1.
    ''' </summary>
    Private Function CheckForDribbleSteal() As Boolean
        Dim bStealSuccess As Boolean
        Dim sAdvantage, sChance As Short
        
        ' At ball position 0 the ball handler's assigned defender supplies the steal rating.
        ' Elsewhere the defender stored in DefenseLocation for the ball's position supplies it.
        If GameClock.BallPosition = 0 Then
            'DBs are guarding the passing lanes
            sAdvantage = courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Steal
            ' ShotBlocker1 records which defender made the attempt, so the Steals counter below
            ' goes to the right player.
            ShotBlocker1 = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
        Else
            If GameClock.DefenseLocation(GameClock.BallPosition) > 0 Then
                sAdvantage = courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(GameClock.BallPosition)).Rating_Steal
                ShotBlocker1 = GameClock.DefenseLocation(GameClock.BallPosition)
            Else
                ' With no defender in the slot, -1000 halves to -500 and can reach at most -435
                ' after the pressure and random bonuses. That cannot beat a chance built from a
                ' rating plus at least 1.
                sAdvantage = -1000
                ShotBlocker1 = 0
            End If
        End If
        
        sChance = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Handling
        
        ' Only half the steal rating counts. Pressure 1-2 costs 5 and pressure 4-5 adds 5, so a 70
        ' steal rating becomes 35, then 40 at pressure 4.
        sAdvantage = Int(0.5 * sAdvantage)
        If CurrentPlay.DefensePressure <= 2 Then
            sAdvantage = sAdvantage - 5
        ElseIf CurrentPlay.DefensePressure >= 4 Then
            sAdvantage = sAdvantage + 5
        End If
        ' The fatigue penalty always uses the energy of the handler's assigned defender, even when
        ' a location defender supplied the rating. At 80 energy, Int(20/10) = 2 is taken off.
        sAdvantage = sAdvantage - Int((100 - courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_CurrentEnergy) / 10)
        sChance = sChance - Int((100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy) / 10)
        
        'Randomize advantage/ chance
        Dim CRandom As Short
        ' The defense adds 1-60 but the handler adds 1-180, which favours the ball handler. For
        ' example, 38 plus 1-60 (39-98) is set against handling 59 plus 1-180 (60-239), and that
        ' steal can never succeed.
        CRandom = Int(60 * VB.Rnd()) + 1
        sAdvantage = sAdvantage + CRandom
        
        CRandom = Int(180 * VB.Rnd()) + 1
        sChance = sChance + CRandom
        
        ' Only defense sets 1 and 6 allow a real steal. Any other set zeroes the advantage, so
        ' success would need sChance to fall below zero.
        If CurrentPlay.DefenseSet <> 1 And CurrentPlay.DefenseSet <> 6 Then
            'If not a FG block all or shell defense, then make steal automatically fail
            sAdvantage = 0
        End If
        
        ' A tie goes to the ball handler.
        If sAdvantage > sChance Then
            bStealSuccess = True
        Else
            bStealSuccess = False
        End If
        
        'Check for foul on play
        If CurrentPlay.DefenseSet <> 1 And CurrentPlay.DefenseSet <> 6 Then
            'If not a FG block all or shell defense, then no foul on play
            GameClock.FoulOnPlay = False
        Else
            ' CheckForFoul runs only for sets 1 and 6. Its result is stored in
            ' GameClock.FoulOnPlay for later foul handling.
            GameClock.FoulOnPlay = CheckForFoul()
        End If
        
        If GameClock.FoulOnPlay = True Then
            bStealSuccess = False
            
        Else
            If bStealSuccess = True And GameClock.FoulOnPlay = False Then
                
                ' The stat and narration are written only for a clean steal. BasketScored is
                ' cleared so the possession does not count as a score.
                courtPlayerStats(GameClock.Defenders, ShotBlocker1).Steals = courtPlayerStats(GameClock.Defenders, ShotBlocker1).Steals + 1
                GameClock.BasketScored = False
                
                'RECORD THE PLAY
                doPlayText("DribbleStolen")
            End If
        End If
        
        CheckForDribbleSteal = bStealSuccess
    End Function
    
    ''' <summary>
    ''' Returns True only when the pass is first judged on target and then beats the interception
    ''' roll. Any defense set outside 1-5 leaves bOnTargetSuccess False, so the function returns
    ''' False.
    ''' </summary>
    Private Function CheckPassSuccess() As Boolean
        Dim bOnTargetSuccess As Boolean
        Dim sTotal As Short
        Dim sRandom As Short, sIndex As Short
        Dim bContinue As Boolean = False
        
        ' Against set 1, offense sets above 7 are never on target and sets 1-7 always are.
        If CurrentPlay.DefenseSet = 1 Then
            'FG Block All
            If CurrentPlay.OffenseSet > 7 Then
                'Long pass or handoff
                bOnTargetSuccess = False
            Else
                bOnTargetSuccess = True
            End If
        ElseIf CurrentPlay.DefenseSet = 2 Then
            'FG Contain
            If CurrentPlay.OffenseSet < 8 Then
                'Short/medium pass
                sTotal = 0
                ' Defensive awareness is read per defense set, so the same five defenders can
                ' average differently in each scheme.
                For sIndex = 1 To 5
                    sTotal = sTotal + courtPlayers(GameClock.Defenders, sIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next sIndex
                ' An average of 50 or more shuts down short and medium passes outright. For
                ' example, a total of 250 gives 50, which fails, and 249 gives 49, which is on
                ' target.
                If Int(sTotal / 5) >= 50 Then
                    bOnTargetSuccess = False
                Else
                    bOnTargetSuccess = True
                End If
            ElseIf CurrentPlay.OffenseSet = 8 Or CurrentPlay.OffenseSet = 10 Then
                ' In set 2 only offense sets 8 and 10 are the contested long passes, with a 25%
                ' chance (1-25 out of 1-100). Set 9 and anything above 10 fall to the Else branch
                ' and count as on target.
                sRandom = Int(100 * VB.Rnd()) + 1
                If sRandom <= 25 Then
                    'Long pass on target
                    bOnTargetSuccess = True
                Else
                    'Long pass missed target
                    bOnTargetSuccess = False
                End If
            Else
                bOnTargetSuccess = True
            End If
        ElseIf CurrentPlay.DefenseSet = 3 Then
            'FG Prevent
            If CurrentPlay.OffenseSet < 8 Then
                'Short/medium pass
                sTotal = 0
                For sIndex = 1 To 5
                    sTotal = sTotal + courtPlayers(GameClock.Defenders, sIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next sIndex
                If Int(sTotal / 5) >= 50 Then
                    bOnTargetSuccess = False
                Else
                    bOnTargetSuccess = True
                End If
            ElseIf CurrentPlay.OffenseSet = 9 Or CurrentPlay.OffenseSet = 10 Then
                sRandom = Int(100 * VB.Rnd()) + 1
                If sRandom <= 25 Then
                    'Long pass on target
                    bOnTargetSuccess = True
                Else
                    'Long pass missed target
                    bOnTargetSuccess = False
                End If
            Else
                bOnTargetSuccess = True
            End If
        ElseIf CurrentPlay.DefenseSet = 4 Or CurrentPlay.DefenseSet = 5 Then
            'Normal/Run Thru
            If CurrentPlay.OffenseSet < 8 Then
                'Short/medium pass
                sTotal = 0
                For sIndex = 1 To 5
                    sTotal = sTotal + courtPlayers(GameClock.Defenders, sIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next sIndex
                If Int(sTotal / 5) >= 50 Then
                    bOnTargetSuccess = False
                Else
                    bOnTargetSuccess = True
                End If
            ElseIf CurrentPlay.OffenseSet = 8 Or CurrentPlay.OffenseSet = 9 Then
                sRandom = Int(100 * VB.Rnd()) + 1
                If sRandom <= 25 Then
                    'Long pass on target
                    bOnTargetSuccess = True
                Else
                    'Long pass missed target
                    bOnTargetSuccess = False
                End If
            Else
                bOnTargetSuccess = True
            End If
        End If
        
        'Check for interception
        If bOnTargetSuccess = True And CurrentPlay.OffenseSet <= 10 Then
            'No interception on RB, TE, or Long Bomb 1 passes
            
            Dim iTempOffense As Short
            Dim iTempDefense As Short
            ' Offense and defense awareness are summed over slots 1-5, each indexed by its own
            ' team's current set.
            For iCount As Short = 1 To 5
                'Get average for O and D
                iTempOffense = iTempOffense + courtPlayers(GameClock.Possession, iCount).Rating_OffenseAware(CurrentPlay.OffenseSet)
                iTempDefense = iTempDefense + courtPlayers(GameClock.Defenders, iCount).Rating_DefenseAware(CurrentPlay.DefenseSet)
            Next iCount
            iTempOffense = Int(iTempOffense / 5)
            ' The defensive average is scaled by 0.95 before use. For example, a sum of 350 gives
            ' 70 × 0.95 = 66.5, which truncates to 66.
            iTempDefense = Int(iTempDefense / 5 * 0.95)
            
            ' The offensive average is reduced by the defense's share. An offense average of 80
            ' against 66 gives Int(80 × 0.34) = 27, so the pass completes on a roll of 1-27.
            iTempOffense = Int(iTempOffense * (1 - iTempDefense / 100))
            Dim CRandom As Short
            CRandom = Int(100 * VB.Rnd()) + 1
            
            If CRandom <= iTempOffense Then
                bContinue = True
            Else
                bContinue = False
            End If
        End If
        
        CheckPassSuccess = bContinue
    End Function
    
    ''' <summary>
    ''' Returns "Offense" if the ball handler beats the assigned defender on a drive and "Defense"
    ''' otherwise, and updates that defender's drive counters.
    ''' </summary>
    Private Function CheckDriveResult() As String
        Dim sTempPass As Short, sTempTackle As Short, sRandom As Short
        
        ' Past position 0, handling and scoring are averaged. A handler with 70 handling and 50
        ' scoring gets 60 plus 1-10. At position 0, handling alone plus 1-10 is used.
        If GameClock.BallPosition > 0 Then
            'NOTE: OL are included and classified as WR
            'Ok vs WR or final third zone
            sRandom = Int(10 * VB.Rnd()) + 1
            sTempPass = Int((courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Handling / 2) + (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring / 2)) + sRandom
        Else
            'Poor vs DB
            sRandom = Int(10 * VB.Rnd()) + 1
            sTempPass = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Handling + sRandom
        End If
        
        sRandom = Int(45 * VB.Rnd()) + 1
        ' The defender's score is half the steal rating plus half the defender rating plus 1-45.
        ' For example, 60 and 80 give 70 plus 1-45.
        sTempTackle = Int(courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Steal / 2) + Int(courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender / 2) + sRandom
        ' Sets above 5 add 15 at pressure 4 or more and 10 otherwise. Sets 1-5 adjust by pressure:
        ' 5 adds 15, 4 adds 5, 2 takes 5, 1 takes 15 and 3 makes no change.
        If CurrentPlay.DefenseSet > 5 Then
            'NOT FG Shell or Normal
            'NOTE: Im using defense set here because d-line is not waiting in zone for ball to get handed off
            If CurrentPlay.DefensePressure >= 4 Then
                'Blitz
                sTempTackle = sTempTackle + 15
            Else
                '2-Deep Zone
                sTempTackle = sTempTackle + 10
            End If
        Else
            'Defensive is in close proximity to deal with handoff
            
            If CurrentPlay.DefensePressure = 5 Then
                'Prevent | RunThru Contain
                sTempTackle = sTempTackle + 15
            ElseIf CurrentPlay.DefensePressure = 4 Then
                sTempTackle = sTempTackle + 5
            ElseIf CurrentPlay.DefensePressure = 2 Then
                'Pass Contain
                sTempTackle = sTempTackle - 5
            ElseIf CurrentPlay.DefensePressure = 1 Then
                'Pass Shell | FG Blitz all
                sTempTackle = sTempTackle - 15
                
                'Note: FG Block All is applied later on
            End If
        End If
        
        ' A defender who outweighs the handler by more than 40 loses 60 points. For example, 250
        ' against 205 is a 45 difference, which triggers the penalty, while 245 against 205 does
        ' not.
        If (courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Weight - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Weight) > 40 Then sTempTackle = sTempTackle - 60
        ' DrivesFaced rises on every call, before the contest is decided. DrivesStopped rises only
        ' on a defensive win, and ties go to the offense.
        courtPlayerStats(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).DrivesFaced = courtPlayerStats(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).DrivesFaced + 1
        If sTempPass >= sTempTackle Then
            CheckDriveResult = "Offense"
        Else
            CheckDriveResult = "Defense"
            courtPlayerStats(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).DrivesStopped = courtPlayerStats(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).DrivesStopped + 1
        End If
        
    End Function
    
    ''' <summary>
    ''' Rolls a 1-800 die against a handling-based chance, and on failure ends the possession as a
    ''' dead ball. Returns True when the mistake happens.
    ''' </summary>
    Public Function CheckForOffenseMistake() As Boolean
        Dim LRandom, LChance As Short
        LChance = 0
        LRandom = Int(800 * VB.Rnd()) + 1
        
        ' Shots weight the missing handling by 0.5, passes by 0.55 and anything else, treated as a
        ' dribble, by 0.45. A shooter with 60 handling gets Int(40 × 0.5) = 20.
        If CurrentPlay.PlayerDecision = "Shot" Then
            LChance = Int((100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Handling) * 0.5)
        ElseIf CurrentPlay.PlayerDecision = "Pass" Then
            ' For a pass, the handling that counts belongs to GameClock.PotentialAssistBy, not to
            ' the player with the ball.
            LChance = Int((100 - courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).Rating_Handling) * 0.55)
        Else
            'Dribble
            LChance = Int((100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Handling) * 0.45)
        End If
        
        ' Defense sets 6 and above add a flat 2.
        If CurrentPlay.DefenseSet >= 6 Then LChance = LChance + 2
        
        ' The ratio of TeamOffense values scales the chance. At 1.25 or more it becomes Int(chance
        ' × 0.9), so 22 becomes 19. Below 0.55 it becomes Int(chance × 1.15), so 22 becomes 25.
        If teams(GameClock.Possession).TeamOffense / teams(GameClock.Defenders).TeamOffense >= 1.25 Then
            'Offense much better then defense, take 10% off chance
            LChance = Int(LChance * 0.9)
        ElseIf teams(GameClock.Possession).TeamOffense / teams(GameClock.Defenders).TeamOffense < 0.55 Then
            'Offense much worse then defense, add 15% to chance
            LChance = Int(LChance * 1.15)
        End If
        
        ' The energy penalty always comes from the player with the ball, even on passes. At 90
        ' energy it adds 1, so 20 + 2 + 1 = 23 gives 23 chances in 800.
        Dim sEnergyPenalty As Short = Int((100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy) / 10)
        LChance = LChance + sEnergyPenalty
        
        If LChance >= LRandom Then
            'Ballcarrier is tackled
            CheckForOffenseMistake = True
            
            'Determine result and terminate the sequence
            GameClock.IsDeadball = True
            ' The dead-ball, out-of-bounds and no-timeout flags are set before CalculateDriveStats
            ' and the play text run.
            GameClock.IsInbounds = False
            GameClock.IsTimeout = False
            
            CalculateDriveStats() 'ADDED 9/17/10
            
            If CurrentPlay.PlayerDecision = "Shot" Then
                ' The narration key follows the same three-way decision split used for the chance.
                doPlayText("BadShotDribble")
            ElseIf CurrentPlay.PlayerDecision = "Pass" Then
                doPlayText("BadPass")
            Else
                doPlayText("BadDribble")
            End If
            
            'Set defender
            ShotBlocker1 = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
            
        Else
            CheckForOffenseMistake = False
        End If
        
    End Function
    
    ''' <summary>
    ''' Returns True roughly once per hundred calls, or about 11 times per hundred when the
    ''' handler's assigned defender rates 90 or higher. When it fires, the call adds the
    ''' "TenSeconds" play text.
    ''' </summary>
    Public Function CheckForTenSeconds() As Boolean
        Dim lChance As Short = 0
        lChance = Int(100 * VB.Rnd()) + 1
        ' With the +10 bonus, rolls of 90-100 exceed 99, which is 11 of the 100 outcomes. Without
        ' it, only a roll of 100 does.
        If courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Defender >= 90 Then lChance = lChance + 10
        If lChance > 99 Then
            'Handle situation
            CheckForTenSeconds = True
            doPlayText("TenSeconds")
        Else
            CheckForTenSeconds = False
        End If
    End Function
    
    '-------------------------------------------------
    Private Sub ApplyDoubleTeam()
        ' The empty first branch makes the routine do nothing unless the handler is doubled
        ' (Doubled = 1) and the ball sits at positions 2-15. Otherwise it moves one defender from
        ' a nearby DefenseLocation slot into DefenseLocation2 at the ball's position and clears
        ' the source slot, so that defender is not counted twice.
        If courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Doubled <> 1 Or GameClock.BallPosition <= 1 Or GameClock.BallPosition >= 16 Then
        ElseIf GameClock.BallPosition = 2 Then
            If GameClock.DefenseLocation(1) > 0 Then
                ' At positions 2 and 3 the only source is slot 1. If that slot is empty, nothing
                ' moves.
                GameClock.DefenseLocation2(2) = GameClock.DefenseLocation(1)
                GameClock.DefenseLocation(1) = 0
            End If
        ElseIf GameClock.BallPosition = 3 Then
            If GameClock.DefenseLocation(1) > 0 Then
                GameClock.DefenseLocation2(3) = GameClock.DefenseLocation(1)
                GameClock.DefenseLocation(1) = 0
            End If
        ElseIf GameClock.BallPosition = 4 Then
            If GameClock.DefenseLocation(2) > 0 Then
                GameClock.DefenseLocation2(4) = GameClock.DefenseLocation(2)
                GameClock.DefenseLocation(2) = 0
            End If
        ElseIf GameClock.BallPosition = 5 Then
            If GameClock.DefenseLocation(3) > 0 Then
                GameClock.DefenseLocation2(5) = GameClock.DefenseLocation(3)
                GameClock.DefenseLocation(3) = 0
            End If
            
        ElseIf GameClock.BallPosition = 6 Then
            ' Where several sources are listed, the first occupied slot wins. At position 6, slot
            ' 10 is preferred to slot 2, and at most one defender is moved per call.
            If GameClock.DefenseLocation(10) > 0 Then
                GameClock.DefenseLocation2(6) = GameClock.DefenseLocation(10)
                GameClock.DefenseLocation(10) = 0
            ElseIf GameClock.DefenseLocation(2) > 0 Then
                GameClock.DefenseLocation2(6) = GameClock.DefenseLocation(2)
                GameClock.DefenseLocation(2) = 0
            End If
        ElseIf GameClock.BallPosition = 7 Then
            If GameClock.DefenseLocation(11) > 0 Then
                GameClock.DefenseLocation2(7) = GameClock.DefenseLocation(11)
                GameClock.DefenseLocation(11) = 0
            ElseIf GameClock.DefenseLocation(3) > 0 Then
                GameClock.DefenseLocation2(7) = GameClock.DefenseLocation(3)
                GameClock.DefenseLocation(3) = 0
            End If
        ElseIf GameClock.BallPosition = 8 Then
            If GameClock.DefenseLocation(4) > 0 Then
                GameClock.DefenseLocation2(8) = GameClock.DefenseLocation(4)
                GameClock.DefenseLocation(4) = 0
            ElseIf GameClock.DefenseLocation(6) > 0 Then
                GameClock.DefenseLocation2(8) = GameClock.DefenseLocation(6)
                GameClock.DefenseLocation(6) = 0
            End If
            
        ElseIf GameClock.BallPosition = 9 Then
            If GameClock.DefenseLocation(5) > 0 Then
                GameClock.DefenseLocation2(9) = GameClock.DefenseLocation(5)
                GameClock.DefenseLocation(5) = 0
            ElseIf GameClock.DefenseLocation(7) > 0 Then
                GameClock.DefenseLocation2(9) = GameClock.DefenseLocation(7)
                GameClock.DefenseLocation(7) = 0
            End If
            
        ElseIf GameClock.BallPosition = 10 Then
            If GameClock.DefenseLocation(14) > 0 Then
                GameClock.DefenseLocation2(10) = GameClock.DefenseLocation(14)
                GameClock.DefenseLocation(14) = 0
            ElseIf GameClock.DefenseLocation(6) > 0 Then
                GameClock.DefenseLocation2(10) = GameClock.DefenseLocation(6)
                GameClock.DefenseLocation(6) = 0
            End If
        ElseIf GameClock.BallPosition = 11 Then
            If GameClock.DefenseLocation(14) > 0 Then
                GameClock.DefenseLocation2(11) = GameClock.DefenseLocation(14)
                GameClock.DefenseLocation(14) = 0
            ElseIf GameClock.DefenseLocation(7) > 0 Then
                GameClock.DefenseLocation2(11) = GameClock.DefenseLocation(7)
                GameClock.DefenseLocation(7) = 0
            End If
        ElseIf GameClock.BallPosition = 12 Then
            ' Position 12 tries slots 6, 8 and 15 in that order, and position 13 tries slots 7, 9
            ' and 15.
            If GameClock.DefenseLocation(6) > 0 Then
                GameClock.DefenseLocation2(12) = GameClock.DefenseLocation(6)
                GameClock.DefenseLocation(6) = 0
            ElseIf GameClock.DefenseLocation(8) > 0 Then
                GameClock.DefenseLocation2(12) = GameClock.DefenseLocation(8)
                GameClock.DefenseLocation(8) = 0
            ElseIf GameClock.DefenseLocation(15) > 0 Then
                GameClock.DefenseLocation2(12) = GameClock.DefenseLocation(15)
                GameClock.DefenseLocation(15) = 0
            End If
        ElseIf GameClock.BallPosition = 13 Then
            If GameClock.DefenseLocation(7) > 0 Then
                GameClock.DefenseLocation2(13) = GameClock.DefenseLocation(7)
                GameClock.DefenseLocation(7) = 0
            ElseIf GameClock.DefenseLocation(9) > 0 Then
                GameClock.DefenseLocation2(13) = GameClock.DefenseLocation(9)
                GameClock.DefenseLocation(9) = 0
            ElseIf GameClock.DefenseLocation(15) > 0 Then
                GameClock.DefenseLocation2(13) = GameClock.DefenseLocation(15)
                GameClock.DefenseLocation(15) = 0
            End If
        ElseIf GameClock.BallPosition = 14 Then
            ' Positions 14 and 15 both try slot 11 and then slot 10. Position 14 falls back to
            ' slot 1 and position 15 to slot 14.
            If GameClock.DefenseLocation(11) > 0 Then
                GameClock.DefenseLocation2(14) = GameClock.DefenseLocation(11)
                GameClock.DefenseLocation(11) = 0
            ElseIf GameClock.DefenseLocation(10) > 0 Then
                GameClock.DefenseLocation2(14) = GameClock.DefenseLocation(10)
                GameClock.DefenseLocation(10) = 0
            ElseIf GameClock.DefenseLocation(1) > 0 Then
                GameClock.DefenseLocation2(14) = GameClock.DefenseLocation(1)
                GameClock.DefenseLocation(1) = 0
            End If
        ElseIf GameClock.BallPosition = 15 Then
            If GameClock.DefenseLocation(11) > 0 Then
                GameClock.DefenseLocation2(15) = GameClock.DefenseLocation(11)
                GameClock.DefenseLocation(11) = 0
            ElseIf GameClock.DefenseLocation(10) > 0 Then
                GameClock.DefenseLocation2(15) = GameClock.DefenseLocation(10)
                GameClock.DefenseLocation(10) = 0
            ElseIf GameClock.DefenseLocation(14) > 0 Then
                GameClock.DefenseLocation2(15) = GameClock.DefenseLocation(14)
                GameClock.DefenseLocation(14) = 0
            End If
        End If
        
    End Sub
    
End Class
