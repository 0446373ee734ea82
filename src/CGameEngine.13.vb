' Simulates a fast-break possession in steps that share the two fields below.
' ProcessFastBreakHalfcourt and SetupFastBreakShot choose a lone defender, clear the
' Game.OffenseLocation, DefenseLocation and DefenseLocation2 spot arrays, and place the ball
' handler and that defender at spot 16 with the other players at spots 15, 6, 11 and 1. Both then
' set PlayFlag to "FastBreakShot" and start frmGameScreen.MoveTimer. ProcessFastBreakShot resolves
' the attempt as an offensive foul, a drawn foul with a possible and-one, a make, a miss or a
' block. It updates stats, score, team fouls and plus-minus, then chooses the next PlayFlag and
' animation name.
Imports System.Math
Imports EVBEMEX.modGlobal

Partial Public Class CGameEngine
    ''' <summary>
    ''' Written only when a shot is blocked, and set to the blocking defender's slot.
    ''' </summary>
    Private FastBreakBallHandler As Short
    ''' <summary>
    ''' Slot of the lone defender on team Game.Defenders, used as an index into CourtPlayers and
    ''' CourtStats. The setup methods choose it and ProcessFastBreakShot reads it for foul, block
    ''' and stat credit.
    ''' </summary>
    Private FastBreakDefender As Short

#Region "Run Possession - FastBreak "
    ''' <summary>
    ''' Sets up an unpassed fast-break shot by picking the defender from PlayCall.DefenseSet and
    ''' building a formation with the ball handler alone at spot 16. The player lists come either
    ''' from the current spot arrays or from fixed per-scheme tables.
    ''' </summary>
    Private Sub SetupFastBreakShot()
        Dim NewOffense(5) As Short
        Dim NewDefense(5) As Short
        Dim Used(5) As Boolean
        Dim SpotCount, LoopNum, LoopSpot As Short

        ' No pass comes before this shot, so ProcessFastBreakShot credits no assist.
        Game.PotentialAssistBy = 0

        If PlayCall.DefenseSet <= 5 Then
            FastBreakDefender = 0
            ' Keeps the first nonzero occupant in spots 1 to 16, because the AndAlso guard stops
            ' later overwrites. For example, if spot 1 is empty and spot 3 holds 4, the defender
            ' is 4.
            For LoopNum = 1 To 16
                If Game.OffenseLocation(LoopNum) > 0 AndAlso FastBreakDefender = 0 Then
                    FastBreakDefender = Game.OffenseLocation(LoopNum)
                End If
            Next
        ElseIf PlayCall.DefenseSet = 6 Then
            For LoopNum = 1 To 5
                ' When several slots match, the last one found wins, because the loop has no exit.
                If CourtPlayers(Game.Defenders, LoopNum).DefendedBy = Game.PlayerWithBall Then
                    FastBreakDefender = LoopNum
                End If
            Next
        ElseIf PlayCall.DefenseSet <= 9 Then
            FastBreakDefender = 3
        ElseIf PlayCall.DefenseSet = 10 Then
            FastBreakDefender = 1
        End If
        ' Makes sure the defender slot is nonzero. For example, an all-empty OffenseLocation gives
        ' defender 1.
        If FastBreakDefender = 0 Then FastBreakDefender = 1

        For LoopNum = 1 To 4
            NewOffense(LoopNum) = 0
            NewDefense(LoopNum) = 0
        Next
        For LoopNum = 1 To 5
            Used(LoopNum) = False
        Next

        ' Swaps roles. In the pass where LoopNum equals Game.Defenders, the old OffenseLocation
        ' entries (minus the chosen defender) become the new trailing defenders. In the other
        ' pass, the old DefenseLocation entries (minus the ball handler) become the new trailing
        ' offense. SpotCount restarts at zero for each pass.
        If PlayCall.DefenseSet <= 6 Then
            For LoopNum = 0 To 1
                SpotCount = 0
                For LoopSpot = 1 To 15
                    If Game.Defenders = LoopNum Then
                        If Game.OffenseLocation(LoopSpot) > 0 And Not Game.OffenseLocation(LoopSpot) = FastBreakDefender Then
                            SpotCount += 1
                            NewDefense(SpotCount) = Game.OffenseLocation(LoopSpot)
                        End If
                    ElseIf Game.DefenseLocation(LoopSpot) > 0 And Not Game.DefenseLocation(LoopSpot) = Game.PlayerWithBall AndAlso Used(Game.DefenseLocation(LoopSpot)) = False Then
                        Used(Game.DefenseLocation(LoopSpot)) = True
                        SpotCount += 1
                        NewOffense(SpotCount) = Game.DefenseLocation(LoopSpot)
                    End If
                Next
            Next
        ElseIf PlayCall.DefenseSet = 7 Then
            ' Fixed trailer tables for DefenseSet 7 cover ball handlers 1 to 3. Any other handler
            ' leaves all four NewOffense entries at zero, so those spots stay empty.
            If Game.PlayerWithBall = 1 Then
                NewOffense(1) = 4
                NewOffense(2) = 2
                NewOffense(3) = 3
                NewOffense(4) = 5
            ElseIf Game.PlayerWithBall = 2 Then
                NewOffense(1) = 4
                NewOffense(2) = 1
                NewOffense(3) = 3
                NewOffense(4) = 5
            ElseIf Game.PlayerWithBall = 3 Then
                NewOffense(1) = 4
                NewOffense(2) = 2
                NewOffense(3) = 1
                NewOffense(4) = 5
            End If
            NewDefense(1) = 2
            NewDefense(2) = 1
            NewDefense(3) = 4
            NewDefense(4) = 5
        ElseIf PlayCall.DefenseSet <= 9 Then
            If Game.PlayerWithBall = 2 Then
                NewOffense(1) = 1
                NewOffense(2) = 3
                NewOffense(3) = 4
                NewOffense(4) = 5
            ElseIf Game.PlayerWithBall = 3 Then
                NewOffense(1) = 1
                NewOffense(2) = 5
                NewOffense(3) = 2
                NewOffense(4) = 4
            ElseIf Game.PlayerWithBall = 4 Then
                NewOffense(1) = 1
                NewOffense(2) = 3
                NewOffense(3) = 2
                NewOffense(4) = 5
            ElseIf Game.PlayerWithBall = 5 Then
                NewOffense(1) = 1
                NewOffense(2) = 3
                NewOffense(3) = 2
                NewOffense(4) = 4
            End If
            NewDefense(1) = 2
            NewDefense(2) = 1
            NewDefense(3) = 4
            NewDefense(4) = 5
        ElseIf PlayCall.DefenseSet = 10 Then
            If Game.PlayerWithBall = 1 Then
                NewOffense(1) = 2
                NewOffense(2) = 3
                NewOffense(3) = 4
                NewOffense(4) = 5
            ElseIf Game.PlayerWithBall = 2 Then
                NewOffense(1) = 1
                NewOffense(2) = 4
                NewOffense(3) = 3
                NewOffense(4) = 5
            End If
            NewDefense(1) = 2
            NewDefense(2) = 4
            NewDefense(3) = 3
            NewDefense(4) = 5
        End If

        ' All 16 spots of all three arrays are cleared, so nothing from the previous formation
        ' survives. DefenseLocation2 is left empty afterwards.
        For LoopNum = 1 To 16
            Game.OffenseLocation(LoopNum) = 0
            Game.DefenseLocation(LoopNum) = 0
            Game.DefenseLocation2(LoopNum) = 0
        Next

        ' Ball, handler and defender all go to spot 16. List entries 1 to 4 go to spots 15, 6, 11
        ' and 1 in that order, for both offense and defense.
        Game.BallPosition = 16
        Game.OffenseLocation(16) = Game.PlayerWithBall
        Game.DefenseLocation(16) = FastBreakDefender
        Game.OffenseLocation(15) = NewOffense(1)
        Game.OffenseLocation(6) = NewOffense(2)
        Game.OffenseLocation(11) = NewOffense(3)
        Game.OffenseLocation(1) = NewOffense(4)
        Game.DefenseLocation(15) = NewDefense(1)
        Game.DefenseLocation(6) = NewDefense(2)
        Game.DefenseLocation(11) = NewDefense(3)
        Game.DefenseLocation(1) = NewDefense(4)

        ' The next stage is driven by PlayFlag and the MoveTimer animation rather than by a direct
        ' call.
        PlayCall.PlayFlag = "FastBreakShot"
        MoveName = "HCFB"
        frmGameScreen.MoveTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Resolves the fast-break shot set up by the methods above. It charges game clock, then tests
    ''' for an offensive foul, a drawn defensive foul, or a plain make, miss or block. It records
    ''' stats and the play-by-play tag, adjusts plus-minus, and then routes to a rebound, free
    ''' throws or the next possession.
    ''' </summary>
    Private Sub ProcessFastBreakShot()
        Dim Found As Boolean
        Dim RndNum1, RndNum2, RndNum, LoopPlayer, AddOn As Short
        ' The clock is charged before any outcome is chosen, so even an offensive foul uses time.
        Dim TimeOff As Short = GetTimeOffClock(4, 7)
        Call TakeTimeOff(TimeOff)
        Dim LoopFloor As Short
        ' FoulCheck runs from 1 to 10. The offensive-foul check runs for values 5 to 10 (six in
        ' ten), or always when FastBreakDefender is above 1. With defender 1 it therefore runs 60%
        ' of the time.
        Dim FoulCheck As Short = Int(Rnd() * 10) + 1

        If FoulCheck >= 5 Or FastBreakDefender > 1 Then
            Game.FoulOnPlay = CheckForOffFoul()
        Else
            Game.FoulOnPlay = False
        End If

        AddOn = 0
        ' An offensive foul skips all shot stats and does not start MoveTimer in this method.
        If Game.FoulOnPlay = True Then
            Call HandleFoulOnPlay()
            Call StartNewPeriod()
            Call CheckForSubs()

            PlayCall.PlayFlag = "ContinuePossession"
        Else
            RndNum = Int(100 * Rnd()) + 1
            Dim fold As String

            ' Rating_DrawFoul is a percent chance, so a rating of 30 draws a foul when RndNum is 1
            ' to 30. A defender with 5 or more fouls in CourtStats is never charged here.
            If RndNum <= CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_DrawFoul And CourtStats(Game.Defenders, FastBreakDefender).Fouls < 5 Then
                'FOUL DRAWN
                Game.FoulOnPlay = True
                Call PlaceBallFTBDX()
                Game.IsDeadball = True
                Game.IsInbounds = False
                Game.IsTimeout = False
                Game.IsNewPossession = True
                PlayCall.NewPlayStarted = True
                ' The foul is charged to the fast-break defender, who was already checked to have
                ' under 5 fouls.
                CourtStats(Game.Defenders, FastBreakDefender).Fouls += 1
                If Game.Defenders = 0 Then
                    Game.TeamFoulsHome += 1
                    ' Team fouls are capped at 10. From the seventh foul the other team is in the
                    ' bonus. For example, the home team's seventh foul sets BonusAway and records
                    ' the shooter.
                    If Game.TeamFoulsHome > 10 Then Game.TeamFoulsHome = 10
                    If Game.TeamFoulsHome >= 7 Then
                        Game.BonusAway = True
                        ShootingPlayer = Game.PlayerWithBall
                        ShootingTeam = Game.Possession
                    End If
                Else
                    Game.TeamFoulsAway += 1
                    If Game.TeamFoulsAway > 10 Then Game.TeamFoulsAway = 10
                    If Game.TeamFoulsAway >= 7 Then
                        Game.BonusHome = True
                        ShootingPlayer = Game.PlayerWithBall
                        ShootingTeam = Game.Possession
                    End If
                End If

                'CALCULATE AND/OR FOUL BASED
                RndNum = Int(100 * Rnd()) + 1

                ' A drawn foul becomes an and-one when RndNum is 1 to 25 (25%). Otherwise it
                ' counts as a missed two-point attempt.
                If RndNum <= 25 Then
                    'And 1
                    Game.BasketScored = True
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGM += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIM += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).Points += 2

                    If Game.Possession = 0 Then
                        Game.ScoreHome += 2
                    Else
                        Game.ScoreAway += 2
                    End If

                    Teams(Game.Possession).FastBreakPoints += 2
                    Call UpdateStats(2)

                    fold = "FBMake"
                    AddOn = 2
                    frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Points & " PTS - " & CourtStats(Game.Possession, Game.PlayerWithBall).FGM & "/" & CourtStats(Game.Possession, Game.PlayerWithBall).FGA & " FG"
                    ' The popup logo path is the league logo folder joined directly with the
                    ' team's LogoPath.
                    frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Possession).LogoPath)
                    frmGameScreen.PopupTimer.Enabled = True

                Else
                    'SHOT MISSED
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIA += 1
                    Game.BasketScored = False
                    ' A foul on a missed shot leaves IsInbounds False, while a plain miss or block
                    ' sets it True.
                    Game.IsInbounds = False
                    fold = "FBMiss"

                End If

            Else
                'NO FOUL DRAWN

                Game.FoulOnPlay = False
                ' With no foul, RndNum picks make (1 to 95) or miss (96 to 100) unless the block
                ' roll replaces it.
                RndNum = Int(100 * Rnd()) + 1
                ' Block chance in percent is Int((Rating_Block - 30) * 0.3). For example, a rating
                ' of 80 gives Int(15) = 15, so a block happens when RndNum2 is 1 to 15. A rating
                ' of 30 or below gives 0 or less and never blocks.
                RndNum1 = Int((CourtPlayers(Game.Defenders, FastBreakDefender).Rating_Block - 30) * 0.3)
                RndNum2 = Int(Rnd() * 100) + 1
                ' 500 is outside both the make and miss ranges, which forces the Else (blocked)
                ' branch.
                If RndNum2 <= RndNum1 Then RndNum = 500
                If RndNum <= 95 Then
                    'SHOT GOOD
                    Game.BasketScored = True
                    Game.IsInbounds = False
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGM += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIM += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).Points += 2

                    If Game.Possession = 0 Then
                        Game.ScoreHome += 2
                    Else
                        Game.ScoreAway += 2
                    End If

                    Teams(Game.Possession).FastBreakPoints += 2
                    Call UpdateStats(2)

                    fold = "FBMake"
                    AddOn = 2
                    frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Points & " PTS - " & CourtStats(Game.Possession, Game.PlayerWithBall).FGM & "/" & CourtStats(Game.Possession, Game.PlayerWithBall).FGA & " FG"
                    frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Possession).LogoPath)
                    frmGameScreen.PopupTimer.Enabled = True


                ElseIf RndNum <= 100 Then
                    'SHOT MISSED
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIA += 1
                    Game.BasketScored = False
                    Game.IsInbounds = True

                    fold = "FBMiss"


                Else
                    'SHOT BLOCKED
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGA += 1
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIA += 1
                    CourtStats(Game.Defenders, FastBreakDefender).Blocks += 1
                    Game.BasketScored = False
                    Game.IsInbounds = True

                    ' Records the blocker as the fast-break ball handler.
                    FastBreakBallHandler = FastBreakDefender

                    fold = "Blocked"
                    frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Defenders, FastBreakDefender).PlayerName & " (" & Teams(Game.Defenders).TeamAbbrev & ") - " & CourtStats(Game.Defenders, FastBreakDefender).Blocks & " BLKS"
                    frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath & Teams(Game.Defenders).LogoPath)
                    frmGameScreen.PopupTimer.Enabled = True

                End If

            End If

            ' An assist is credited only on a make, and only when ProcessFastBreakHalfcourt
            ' recorded a pass. The "wPass" suffix is added to make and miss tags, but "Blocked"
            ' stays unchanged.
            If Game.PotentialAssistBy > 0 Then
                If Game.BasketScored = True Then CourtStats(Game.Possession, Game.PotentialAssistBy).Assists += 1
                If fold = "FBMiss" Then
                    fold = "FBMisswPass"
                ElseIf fold = "FBMake" Then
                    fold = "FBMakewPass"
                End If
            End If


            ' Play-by-play text is chosen from the fold tag built above.
            Call PBP_BallHandling(fold)

            ' AddOn is 2 only after a made basket. The scoring team's five court players gain 2
            ' OnFloor and the defenders' five lose 2.
            If AddOn > 0 Then
                For LoopPlayer = 1 To 5
                    CourtStats(Game.Possession, LoopPlayer).OnFloor += AddOn
                    CourtStats(Game.Defenders, LoopPlayer).OnFloor -= AddOn
                Next

                ' Bench players are found by matching roster PlayerIDs against the five court
                ' slots. Roster slots 1 to 12 that are not on the floor get the same change in
                ' BoxScores OffFloor.
                For LoopPlayer = 1 To 12
                    Found = False
                    For LoopFloor = 1 To 5
                        If TeamRosters(Game.Possession, LoopPlayer).PlayerID = CourtPlayers(Game.Possession, LoopFloor).PlayerID Then Found = True
                    Next
                    If Found = False Then
                        BoxScores(Game.Possession, LoopPlayer).OffFloor += AddOn
                    End If

                    Found = False
                    For LoopFloor = 1 To 5
                        If TeamRosters(Game.Defenders, LoopPlayer).PlayerID = CourtPlayers(Game.Defenders, LoopFloor).PlayerID Then Found = True
                    Next
                    If Found = False Then
                        BoxScores(Game.Defenders, LoopPlayer).OffFloor -= AddOn
                    End If
                Next
            End If


            ' Three routes follow. A miss with no foul goes to a rebound, any drawn foul goes to
            ' free throws, and a clean make continues the game.
            If Game.BasketScored = False And Game.FoulOnPlay = False Then

                PlayCall.PlayFlag = "ReboundBall"

                MoveName = "ShotMiss"
                frmGameScreen.MoveTimer.Enabled = True

            ElseIf Game.FoulOnPlay = True Then

                ' Recorded here as well as in the bonus branch, because the free throws need the
                ' shooter even when the team is not yet in the bonus.
                ShootingPlayer = Game.PlayerWithBall
                ShootingTeam = Game.Possession

                Call CheckForSubs()

                'FOUL and BASKET Scores OR FOUL and MISS
                If Game.BasketScored = True Then
                    ' An and-one gives one free throw after the made-basket animation.
                    PlayCall.IsShootingFoul = True
                    PlayCall.FoulShotsLeft = 1
                    PlayCall.PlayFlag = "ShootFreeThrow"

                    MoveName = "ShotMake2"
                    frmGameScreen.MoveTimer.Enabled = True
                Else
                    ' A missed shot after a foul gives two free throws.
                    PlayCall.IsShootingFoul = True
                    PlayCall.FoulShotsLeft = 2
                    PlayCall.PlayFlag = "ShootFreeThrow"

                    MoveName = "ShotMiss"
                    frmGameScreen.MoveTimer.Enabled = True
                End If


            Else
                'BASKET SCORED (AND NO FOUL)
                PlayCall.PlayResult = "2 Points"

                ' StartNewPeriod is called after a clean make, as it is in the offensive-foul
                ' branch above.
                Call StartNewPeriod()

                PlayCall.PlayFlag = "ContinuePossession"

                MoveName = "ShotMake"
                frmGameScreen.MoveTimer.Enabled = True
            End If
        End If

        Exit Sub
    End Sub

    ''' <summary>
    ''' Prepares the half-court stage of a fast break. It picks the defender from
    ''' PlayCall.DefenseSet and may pass the ball once, moving PotentialAssistBy and PlayerWithBall.
    ''' It then rebuilds the spot arrays around the new handler at spot 16, in the same layout as
    ''' SetupFastBreakShot, and leaves PlayFlag at "FastBreakShot" for ProcessFastBreakShot.
    ''' </summary>
    Private Sub ProcessFastBreakHalfcourt()
        Dim Found As Boolean
        Dim Used(5) As Boolean
        Dim SpotCount, RndNum, LoopNum, PassTo, LoopSpot As Short
        Dim NewOffense(4) As Short
        Dim NewDefense(4) As Short

        ' Assist and defender are cleared first, so earlier values never carry over.
        Game.PotentialAssistBy = 0
        FastBreakDefender = 0

        ' Uses the same first-occupied-spot rule as SetupFastBreakShot, with slot 1 as the
        ' fallback.
        If PlayCall.DefenseSet <= 6 Then
            For LoopNum = 1 To 16
                If Game.OffenseLocation(LoopNum) > 0 AndAlso FastBreakDefender = 0 Then
                    FastBreakDefender = Game.OffenseLocation(LoopNum)
                End If
            Next
            If FastBreakDefender = 0 Then FastBreakDefender = 1
        ElseIf PlayCall.DefenseSet = 7 Or PlayCall.DefenseSet = 9 Or PlayCall.DefenseSet = 10 Then
            FastBreakDefender = 5
        ElseIf PlayCall.DefenseSet = 8 Then
            ' For DefenseSet 8, handler 1 is met by slot 4 and any other handler by slot 5.
            If Game.PlayerWithBall = 1 Then
                FastBreakDefender = 4
            Else
                FastBreakDefender = 5
            End If
        End If

        ' Only ProcessFastBreakShot reads the result of this flag.
        Game.BallPosition = 16
        PlayCall.PlayFlag = "FastBreakShot"

        RndNum = Int(100 * Rnd()) + 1
        ' DefenseSet 10 forces RndNum to 1, so that scheme always passes.
        If PlayCall.DefenseSet = 10 Then RndNum = 1

        ' A pass happens when RndNum is 1 to 84 (84%). For 85 to 100 the handler keeps the ball.
        If RndNum < 85 Then
            Found = False
            If PlayCall.DefenseSet <= 6 Then
                ' Redraws from 1 to 5 until the target differs from the current handler. Each try
                ' succeeds four times in five.
                Do While Found = False
                    PassTo = Int(5 * Rnd()) + 1
                    If PassTo <> Game.PlayerWithBall Then Found = True
                Loop
            ElseIf PlayCall.DefenseSet <= 9 Then
                ' The target is slot 4 or 5 with equal chance.
                PassTo = Int(2 * Rnd()) + 4
            ElseIf PlayCall.DefenseSet = 10 Then
                ' The target is mapped to slot 3 or 5 with equal chance.
                PassTo = Int(2 * Rnd()) + 1
                If PassTo = 1 Then
                    PassTo = 3
                Else
                    PassTo = 5
                End If
            End If

            ' The passer becomes the potential assister, and ProcessFastBreakShot credits the
            ' assist only if the shot goes in.
            Game.PotentialAssistBy = Game.PlayerWithBall
            Game.PlayerWithBall = PassTo
            CourtStats(Game.Possession, Game.PlayerWithBall).Touches += 1
        End If

        For LoopNum = 1 To 4
            NewOffense(LoopNum) = 0
            NewDefense(LoopNum) = 0
        Next

        ' Uses the same role swap as SetupFastBreakShot. Here Used is reset at the start of each
        ' pass and also checked on the defense side, so a slot listed at two spots is entered only
        ' once on either side.
        If PlayCall.DefenseSet <= 6 Then
            For LoopNum = 0 To 1
                For LoopSpot = 1 To 5
                    Used(LoopSpot) = False
                Next
                SpotCount = 0
                For LoopSpot = 1 To 15
                    If Game.Defenders = LoopNum Then
                        If Game.OffenseLocation(LoopSpot) > 0 And Not Game.OffenseLocation(LoopSpot) = FastBreakDefender Then
                            If Used(Game.OffenseLocation(LoopSpot)) = False Then
                                Used(Game.OffenseLocation(LoopSpot)) = True
                                SpotCount += 1
                                NewDefense(SpotCount) = Game.OffenseLocation(LoopSpot)
                            End If
                        End If
                    ElseIf Game.DefenseLocation(LoopSpot) > 0 And Not Game.DefenseLocation(LoopSpot) = Game.PlayerWithBall AndAlso Used(Game.DefenseLocation(LoopSpot)) = False Then
                        Used(Game.DefenseLocation(LoopSpot)) = True
                        SpotCount += 1
                        NewOffense(SpotCount) = Game.DefenseLocation(LoopSpot)
                    End If
                Next
            Next
        ElseIf PlayCall.DefenseSet = 7 Then
            ' DefenseSet 7 tables cover handlers 1, 2, 4 and 5. Any other handler leaves the
            ' offense trailers at zero.
            If Game.PlayerWithBall = 1 Then
                NewOffense(1) = 5
                NewOffense(2) = 4
                NewOffense(3) = 2
                NewOffense(4) = 3
            ElseIf Game.PlayerWithBall = 2 Then
                NewOffense(1) = 5
                NewOffense(2) = 4
                NewOffense(3) = 1
                NewOffense(4) = 3
            ElseIf Game.PlayerWithBall = 4 Then
                NewOffense(1) = 5
                NewOffense(2) = 1
                NewOffense(3) = 2
                NewOffense(4) = 3
            ElseIf Game.PlayerWithBall = 5 Then
                NewOffense(1) = 4
                NewOffense(2) = 1
                NewOffense(3) = 2
                NewOffense(4) = 3
            End If
            NewDefense(1) = 1
            NewDefense(2) = 3
            NewDefense(3) = 2
            NewDefense(4) = 4
        ElseIf PlayCall.DefenseSet <= 9 Then
            If Game.PlayerWithBall = 1 Then
                NewOffense(1) = 5
                NewOffense(2) = 4
                NewOffense(3) = 2
                NewOffense(4) = 3
            ElseIf Game.PlayerWithBall = 2 Then
                NewOffense(1) = 5
                NewOffense(2) = 4
                NewOffense(3) = 1
                NewOffense(4) = 3
            ElseIf Game.PlayerWithBall = 4 Then
                NewOffense(1) = 5
                NewOffense(2) = 1
                NewOffense(3) = 2
                NewOffense(4) = 3
            ElseIf Game.PlayerWithBall = 5 Then
                NewOffense(1) = 4
                NewOffense(2) = 1
                NewOffense(3) = 2
                NewOffense(4) = 3
            End If
            ' NewDefense(1) avoids the chosen defender. DefenseSet 8 with handler 1 uses defender
            ' 4 and list 5, 2, 3, 1. DefenseSet 9 uses defender 5 and list 4, 2, 3, 1. In both
            ' cases slots 1 to 5 each appear once.
            If FastBreakDefender = 4 Then
                NewDefense(1) = 5
            Else
                NewDefense(1) = 4
            End If
            NewDefense(2) = 2
            NewDefense(3) = 3
            NewDefense(4) = 1
        ElseIf PlayCall.DefenseSet = 10 Then
            ' Only handlers 3 and 5 are listed, because DefenseSet 10 always passes to one of
            ' those two slots.
            If Game.PlayerWithBall = 3 Then
                NewOffense(1) = 5
                NewOffense(2) = 4
                NewOffense(3) = 2
                NewOffense(4) = 1
            ElseIf Game.PlayerWithBall = 5 Then
                NewOffense(1) = 3
                NewOffense(2) = 4
                NewOffense(3) = 2
                NewOffense(4) = 1
            End If
            If Game.PlayerWithBall = 3 Then
                NewDefense(1) = 3
                NewDefense(2) = 4
            Else
                NewDefense(1) = 4
                NewDefense(2) = 3
            End If
            NewDefense(3) = 2
            NewDefense(4) = 1
        End If

        ' Clears every spot before placing players, as in SetupFastBreakShot.
        For LoopNum = 1 To 16
            Game.OffenseLocation(LoopNum) = 0
            Game.DefenseLocation(LoopNum) = 0
            Game.DefenseLocation2(LoopNum) = 0
        Next

        ' Uses the same placement as SetupFastBreakShot: handler and defender at spot 16, then
        ' list entries 1 to 4 at spots 15, 6, 11 and 1.
        Game.OffenseLocation(16) = Game.PlayerWithBall
        Game.DefenseLocation(16) = FastBreakDefender
        Game.OffenseLocation(15) = NewOffense(1)
        Game.OffenseLocation(6) = NewOffense(2)
        Game.OffenseLocation(11) = NewOffense(3)
        Game.OffenseLocation(1) = NewOffense(4)
        Game.DefenseLocation(15) = NewDefense(1)
        Game.DefenseLocation(6) = NewDefense(2)
        Game.DefenseLocation(11) = NewDefense(3)
        Game.DefenseLocation(1) = NewDefense(4)

        ' "HCFB" plays when the ball was kept and "HC" when a pass was made. The test uses the
        ' same 85 cutoff as the pass decision.
        If RndNum >= 85 Then
            MoveName = "HCFB"
        Else
            MoveName = "HC"
        End If
        frmGameScreen.MoveTimer.Enabled = True
    End Sub
#End Region


End Class
