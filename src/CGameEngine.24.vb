' Picks substitutions and resolves steal attempts for a two-team basketball simulation.
' CheckForSubs copies on-court player records back into the rosters, chooses a column of each
' team's SubMatrix from the half, minutes left and score margin, then fills the five-slot
' SubLineup through a series of fallback passes before announcing changes and copying the chosen
' players onto the court. PossibleSteal nudges the shared Game.Momentum value, scaled by the home
' team's Facilities. PassStolen and CheckForSteal pit a defender's steal score against the ball
' handler's play-making score; on success they credit the steal, give the ball to the defender's
' slot and write the play-by-play. All of these read and write the shared CourtPlayers, CourtStats
' and Game state.
Option Strict Off
Option Explicit On

Partial Public Class CGameEngine

    ''' <summary>
    ''' Runs only for teams that are computer-controlled (HomeControl or VisitorControl equal to 0)
    ''' or for every team when the auto-sub box is checked. A player chosen for a slot by an earlier
    ''' pass is never replaced by a later pass. Ends by refreshing the scoreboard (except at game
    ''' start) and calling CheckForTimeOut.
    ''' </summary>
    Public Sub CheckForSubs()
        ' DepthChart(team, 1..5) holds the five position starters and DepthChart(team, 6..15)
        ' holds the ten bench entries in order; index 0 in either dimension is never filled.
        Dim DepthChart(1, 15), CurrentDepth As Short
        Dim PlayerBestPos As Boolean, CantPlay As Boolean
        Dim PlayerTired As Boolean
        Dim PlayerInTrouble As Boolean, CanSub As Boolean
        Dim SubTeam, SubSpot, Position, TimeoutTeam, FoulLevel, SwapPlayer As Short
        Dim PlayerFound As Boolean, BufferPlayer As Short
        Dim Timeout As Boolean, PlayerSpot, PlayerIndex As Short
        Dim DidSub, NeedToSub As Boolean

        '---set up current depth chart and bench
        Timeout = False
        ' 100 matches neither team index 0 nor 1, so the tests "TimeoutTeam = SubTeam" below fail
        ' unless a blowout margin sets it.
        TimeoutTeam = 100
        For SubTeam = 0 To 1
            DepthChart(SubTeam, 1) = Teams(SubTeam).Depth_PG1
            DepthChart(SubTeam, 2) = Teams(SubTeam).Depth_SG1
            DepthChart(SubTeam, 3) = Teams(SubTeam).Depth_SF1
            DepthChart(SubTeam, 4) = Teams(SubTeam).Depth_PF1
            DepthChart(SubTeam, 5) = Teams(SubTeam).Depth_C1
            ' Bench entry n lands in slot n + 5, so bench entry 1 becomes slot 6 and bench entry
            ' 10 becomes slot 15.
            For Position = 1 To 10
                DepthChart(SubTeam, Position + 5) = Teams(SubTeam).Depth_Bench(Position)
            Next Position
        Next SubTeam

        ' A 0 in SubLineup marks an unfilled slot. Every later pass fills only zero slots, so
        ' earlier passes take priority.
        For SubTeam = 0 To 1
            For Position = 1 To 5
                SubLineup(SubTeam, Position) = 0
            Next Position
        Next SubTeam

        'copy the players on the floor back into the roster
        For SubTeam = 0 To 1
            ' Each roster entry whose PlayerID matches a court player receives that player's court
            ' record and stats, so the foul, fatigue and box score checks in the later passes see
            ' play since the last substitution.
            For Position = 1 To 15
                For PlayerSpot = 1 To 5
                    If TeamRosters(SubTeam, Position).PlayerID = CourtPlayers(SubTeam, PlayerSpot).PlayerID Then
                        TeamRosters(SubTeam, Position) = CourtPlayers(SubTeam, PlayerSpot)
                        BoxScores(SubTeam, Position) = CourtStats(SubTeam, PlayerSpot)
                    End If
                Next PlayerSpot
            Next Position
        Next SubTeam

        'check depth to determine which subpattern matrix to look at
        If Game.Minutes >= 18 Then
            ' SubSpot splits the minutes left in the half into ten two-minute bands, from 1 for 18
            ' or more down to 10 for under 2. For example, 13 minutes left fails the 14 test and
            ' passes the 12 test, giving 4.
            SubSpot = 1
        ElseIf Game.Minutes >= 16 Then
            SubSpot = 2
        ElseIf Game.Minutes >= 14 Then
            SubSpot = 3
        ElseIf Game.Minutes >= 12 Then
            SubSpot = 4
        ElseIf Game.Minutes >= 10 Then
            SubSpot = 5
        ElseIf Game.Minutes >= 8 Then
            SubSpot = 6
        ElseIf Game.Minutes >= 6 Then
            SubSpot = 7
        ElseIf Game.Minutes >= 4 Then
            SubSpot = 8
        ElseIf Game.Minutes >= 2 Then
            SubSpot = 9
        Else
            SubSpot = 10
        End If

        CurrentDepth = 0
        ' First-half columns are 1 to 10 and second-half columns are 11 to 20. For example, half 2
        ' with 13 minutes left gives (2 - 1) * 10 + 4 = 14.
        CurrentDepth = ((Game.Half - 1) * 10) + SubSpot

        ' Overtime (Half above 2) uses column 21. Late in the second half, a margin of 30 or more
        ' switches both teams to column 22. Otherwise a margin of 40 (second half) or 55 (first
        ' half) only flags the leading team, which switches to 22 inside the per-team passes.
        If Game.Half > 2 Then
            CurrentDepth = 21
        ElseIf Game.Half = 2 And Game.Minutes <= 4 Then
            If Game.ScoreHome - Game.ScoreAway >= 30 Or Game.ScoreAway - Game.ScoreHome >= 30 Then
                CurrentDepth = 22
                Timeout = False
            End If
        ElseIf Game.Half = 2 And Game.Minutes > 4 Then
            If Game.ScoreHome - Game.ScoreAway >= 40 Or Game.ScoreAway - Game.ScoreHome >= 40 Then
                Timeout = True
                If Game.ScoreHome > Game.ScoreAway Then
                    ' Team 0 is the home side, matching ScoreHome, so the flag names whichever
                    ' side leads by the margin.
                    TimeoutTeam = 0
                Else
                    TimeoutTeam = 1
                End If
            End If
        ElseIf Game.Half = 1 Then
            If Game.ScoreHome - Game.ScoreAway >= 55 Or Game.ScoreAway - Game.ScoreHome >= 55 Then
                Timeout = True
                If Game.ScoreHome > Game.ScoreAway Then
                    TimeoutTeam = 0
                Else
                    TimeoutTeam = 1
                End If
            End If
        End If

        ' Keeps a positive ShootingPlayer on the floor for a substituting team. If the shooter
        ' appears in the chosen column, he takes that column's slot. Otherwise he keeps his
        ' current court slot, and the matrix player for that slot is then skipped because the slot
        ' is no longer 0.
        If ShootingPlayer > 0 And ((ShootingTeam = 0 And HomeControl = 0) Or (ShootingTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked) Then
            CantPlay = False
            ' The shooting team gets the same blowout override as the per-team passes, so its
            ' lookup uses the column that team will use.
            If Timeout = True And TimeoutTeam = ShootingTeam Then
                CurrentDepth = 22
            ElseIf Timeout = True And TimeoutTeam <> ShootingTeam Then
                CurrentDepth = ((Game.Half - 1) * 10) + SubSpot
            End If
            For Position = 1 To 5
                ' CantPlay is set True here when the shooter is found in the column, which stops
                ' the fallback at the end of this block.
                If Teams(ShootingTeam).SubMatrix(Position, CurrentDepth) = CourtPlayers(ShootingTeam, ShootingPlayer).PlayerID Then
                    CantPlay = True
                    SubLineup(ShootingTeam, Position) = CourtPlayers(ShootingTeam, ShootingPlayer).PlayerID
                    ' The final move loop puts SubLineup slot n into court slot n. Remapping
                    ' ShootingPlayer and PlayerWithBall to this slot keeps the ball with the same
                    ' player after the move.
                    ShootingPlayer = Position
                    Game.PlayerWithBall = ShootingPlayer
                    Exit For
                End If
            Next Position
            If CantPlay = False Then
                SubLineup(ShootingTeam, ShootingPlayer) = CourtPlayers(ShootingTeam, ShootingPlayer).PlayerID
            End If
        End If

        '   figure out player choices
        For SubTeam = 0 To 1
            ' The same control test opens every pass below. A human-controlled team without
            ' auto-sub keeps all-zero SubLineup entries and is left untouched through the final
            ' move.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                ' CurrentDepth is one variable shared by both teams. When Timeout is set it is
                ' recomputed per team, so the leader's column 22 does not carry over to the
                ' trailing team. When Timeout is False, the value chosen before the loop holds for
                ' both teams.
                If Timeout = True And TimeoutTeam = SubTeam Then
                    CurrentDepth = 22
                ElseIf Timeout = True And TimeoutTeam <> SubTeam Then
                    CurrentDepth = ((Game.Half - 1) * 10) + SubSpot
                End If
                'determine if a player is a fouled out or in foul trouble or too fatigued to play
                For Position = 1 To 5
                    If SubLineup(SubTeam, Position) = 0 Then
                        ' Pass 1 takes the matrix player for each open slot unless IsInFoulTrouble
                        ' or IsPlayerTired rejects him. A rejected slot stays 0 for the fallbacks.
                        PlayerInTrouble = IsInFoulTrouble(SubTeam, Teams(SubTeam).SubMatrix(Position, CurrentDepth))
                        If PlayerInTrouble = False Then
                            PlayerTired = IsPlayerTired(SubTeam, Teams(SubTeam).SubMatrix(Position, CurrentDepth))
                            If PlayerTired = False Then    'player is not fouled out or too tired - go with the checklist
                                SubLineup(SubTeam, Position) = Teams(SubTeam).SubMatrix(Position, CurrentDepth)
                            End If
                        End If
                    End If
                Next Position
            End If
        Next SubTeam

        'first try to bring a player in from the bench by matching positions
        For SubTeam = 0 To 1
            ' Pass 2 searches the bench, in depth order, for someone able to play the open slot's
            ' position.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                If Timeout = True And TimeoutTeam = SubTeam Then
                    CurrentDepth = 22
                ElseIf Timeout = True And TimeoutTeam <> SubTeam Then
                    CurrentDepth = ((Game.Half - 1) * 10) + SubSpot
                End If
                For Position = 1 To 5
                    If SubLineup(SubTeam, Position) = 0 Then
                        ' Entries 6 and up in DepthChart are the bench, tried in depth order.
                        ' The first eligible player wins, and setting PlayerSpot to 15
                        ' ends the loop.
                        For PlayerSpot = 6 To 15
                            ' A bench candidate needs CanPlayPosition to return True, and
                            ' IsInGameAlready, IsInFoulTrouble and IsPlayerTired to return False.
                            CanSub = CanPlayPosition(SubTeam, DepthChart(SubTeam, PlayerSpot), Position)
                            If CanSub = True Then
                                PlayerBestPos = IsInGameAlready(SubTeam, DepthChart(SubTeam, PlayerSpot))
                                If PlayerBestPos = False Then
                                    PlayerInTrouble = IsInFoulTrouble(SubTeam, DepthChart(SubTeam, PlayerSpot))
                                    If PlayerInTrouble = False Then
                                        PlayerTired = IsPlayerTired(SubTeam, DepthChart(SubTeam, PlayerSpot))
                                        If PlayerTired = False Then 'player can bring back from bench
                                            SubLineup(SubTeam, Position) = DepthChart(SubTeam, PlayerSpot)
                                            ' Setting PlayerSpot to the loop bound makes Next step
                                            ' past 15, so the first accepted bench player fills
                                            ' the slot.
                                            PlayerSpot = 15
                                        End If
                                    End If
                                End If
                            End If
                        Next PlayerSpot
                    End If
                Next Position
            End If
        Next SubTeam

        'if nothing happens, subs are made from the starters based on position
        For SubTeam = 0 To 1
            ' Pass 3 tries the five depth-chart starters for the position. It drops the fatigue
            ' check, so a tired starter may return as long as he is not in foul trouble.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                If Timeout = True And TimeoutTeam = SubTeam Then
                    CurrentDepth = 22
                ElseIf Timeout = True And TimeoutTeam <> SubTeam Then
                    CurrentDepth = ((Game.Half - 1) * 10) + SubSpot
                End If
                For Position = 1 To 5
                    If SubLineup(SubTeam, Position) = 0 Then
                        For PlayerSpot = 1 To 5
                            CanSub = CanPlayPosition(SubTeam, DepthChart(SubTeam, PlayerSpot), Position)
                            If CanSub = True Then
                                PlayerBestPos = IsInGameAlready(SubTeam, DepthChart(SubTeam, PlayerSpot))
                                If PlayerBestPos = False Then
                                    PlayerInTrouble = IsInFoulTrouble(SubTeam, DepthChart(SubTeam, PlayerSpot))
                                    If PlayerInTrouble = False Then 'player is not in foul trouble
                                        SubLineup(SubTeam, Position) = DepthChart(SubTeam, PlayerSpot)
                                        ' Setting PlayerSpot to 5 ends the search after the first
                                        ' accepted starter, in the same way as in the bench pass.
                                        PlayerSpot = 5
                                    End If
                                End If
                            End If
                        Next PlayerSpot
                    End If
                Next Position
            End If
        Next SubTeam

        'if nothing happens, bring in any bench player at the position who has not fouled out
        For SubTeam = 0 To 1
            ' Pass 4 tries bench players for the position again. It drops both the foul-trouble
            ' and fatigue checks and only requires fewer than five fouls with IsOutOfGame False.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                If Timeout = True And TimeoutTeam = SubTeam Then
                    CurrentDepth = 22
                ElseIf Timeout = True And TimeoutTeam <> SubTeam Then
                    CurrentDepth = ((Game.Half - 1) * 10) + SubSpot
                End If
                For Position = 1 To 5
                    If SubLineup(SubTeam, Position) = 0 Then
                        For PlayerSpot = 6 To 15
                            CanSub = CanPlayPosition(SubTeam, DepthChart(SubTeam, PlayerSpot), Position)
                            If CanSub = True Then
                                PlayerBestPos = IsInGameAlready(SubTeam, DepthChart(SubTeam, PlayerSpot))
                                If PlayerBestPos = False Then
                                    ' Finds the candidate's roster entry to read his foul count.
                                    ' IsOutOfGame forces the level to 5, so such a player is
                                    ' treated like one who has fouled out.
                                    For PlayerIndex = 1 To Teams(SubTeam).NumPlayers
                                        If TeamRosters(SubTeam, PlayerIndex).PlayerID = DepthChart(SubTeam, PlayerSpot) Then
                                            FoulLevel = BoxScores(SubTeam, PlayerIndex).Fouls
                                            If TeamRosters(SubTeam, PlayerIndex).IsOutOfGame = True Then
                                                FoulLevel = 5
                                            End If
                                        End If
                                    Next PlayerIndex
                                    ' Five fouls is the limit: a player with 4 fouls is accepted
                                    ' and one with 5 is skipped.
                                    If FoulLevel < 5 Then 'player has not fouled out
                                        SubLineup(SubTeam, Position) = DepthChart(SubTeam, PlayerSpot)
                                        PlayerSpot = 15
                                    End If
                                End If
                            End If
                        Next PlayerSpot
                    End If
                Next Position
            End If
        Next SubTeam

        'if still empty, bring in anyone who has not fouled out and sort the lineup by position
        For SubTeam = 0 To 1
            ' Pass 5 fills any still-empty slot with the first of all fifteen depth-chart players
            ' who is not already in and has fewer than five fouls, ignoring position.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                DidSub = False
                For Position = 1 To 5
                    If SubLineup(SubTeam, Position) = 0 Then
                        For PlayerSpot = 1 To 15
                            PlayerBestPos = IsInGameAlready(SubTeam, DepthChart(SubTeam, PlayerSpot))
                            If PlayerBestPos = False Then
                                For PlayerIndex = 1 To Teams(SubTeam).NumPlayers
                                    If TeamRosters(SubTeam, PlayerIndex).PlayerID = DepthChart(SubTeam, PlayerSpot) Then
                                        FoulLevel = BoxScores(SubTeam, PlayerIndex).Fouls
                                        If TeamRosters(SubTeam, PlayerIndex).IsOutOfGame = True Then
                                            FoulLevel = 5
                                        End If
                                    End If
                                Next PlayerIndex
                                If FoulLevel < 5 Then
                                    SubLineup(SubTeam, Position) = DepthChart(SubTeam, PlayerSpot)
                                    PlayerSpot = 15
                                    DidSub = True
                                End If
                            End If
                        Next PlayerSpot
                    End If
                Next Position
                ' Because pass 5 ignores position, a bubble sort reorders the five slots by
                ' ascending PlayerList Position. Five sweeps of four adjacent comparisons are
                ' enough to order five entries. The sort runs only when pass 5 filled a slot.
                If DidSub = True Then
                    SwapPlayer = 0
                    For Position = 1 To 5
                        For PlayerSpot = 1 To 4
                            If PlayerList.Item(SubLineup(SubTeam, PlayerSpot)).Position > PlayerList.Item(SubLineup(SubTeam, PlayerSpot + 1)).Position Then
                                SwapPlayer = SubLineup(SubTeam, PlayerSpot)
                                SubLineup(SubTeam, PlayerSpot) = SubLineup(SubTeam, PlayerSpot + 1)
                                SubLineup(SubTeam, PlayerSpot + 1) = SwapPlayer
                            End If
                        Next PlayerSpot
                    Next Position
                End If
            End If
        Next SubTeam

        'announce the substitutions
        For SubTeam = 0 To 1
            ' A slot is announced as a substitution only when its PlayerID is nonzero and matches
            ' none of the five current court players. The team heading is written once, before
            ' that team's first new player, and the buzzer sounds for each new player.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                NeedToSub = False
                For Position = 1 To 5
                    PlayerFound = True
                    For PlayerSpot = 1 To 5
                        ' PlayerFound starts True for each slot and turns False on any court match
                        ' or an empty slot.
                        If SubLineup(SubTeam, Position) = CourtPlayers(SubTeam, PlayerSpot).PlayerID Or SubLineup(SubTeam, Position) = 0 Then
                            PlayerFound = False
                        End If
                    Next PlayerSpot
                    If PlayerFound = True Then
                        playSound("buzzer")
                        If NeedToSub = False Then
                            frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text + vbNewLine + vbNewLine + Teams(SubTeam).SchoolName + " Substitutions"
                            ' Moving the caret to the end and scrolling keeps the newest
                            ' play-by-play line visible.
                            frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                            frmGameScreen.txtPBP.ScrollToCaret()
                            NeedToSub = True
                        End If
                        frmGameScreen.txtPBP.Text = frmGameScreen.txtPBP.Text + vbNewLine + "#" & PlayerList.Item(SubLineup(SubTeam, Position)).JerseyNum & " " & PlayerList.Item(SubLineup(SubTeam, Position)).GetFirstName & " " & PlayerList.Item(SubLineup(SubTeam, Position)).GetLastName
                        frmGameScreen.txtPBP.Select(frmGameScreen.txtPBP.Text.Length, 0)
                        frmGameScreen.txtPBP.ScrollToCaret()
                    End If
                Next Position
            End If
        Next SubTeam

        'move all of the substitutions to their respective spots
        For SubTeam = 0 To 1
            ' Copies each chosen player's roster record and box score into the matching court slot
            ' while keeping that slot's DefendedBy value, so defensive matchups stay tied to the
            ' slot rather than the player. The form's lineup display for the team is updated as
            ' well.
            If (SubTeam = 0 And HomeControl = 0) Or (SubTeam = 1 And VisitorControl = 0) Or frmGameScreen.chkAutoSub.CheckState = CheckState.Checked Then
                For Position = 1 To 5
                    For PlayerSpot = 1 To Teams(SubTeam).NumPlayers
                        If TeamRosters(SubTeam, PlayerSpot).PlayerID = SubLineup(SubTeam, Position) Then
                            BufferPlayer = CourtPlayers(SubTeam, Position).DefendedBy
                            CourtPlayers(SubTeam, Position) = TeamRosters(SubTeam, PlayerSpot)
                            CourtStats(SubTeam, Position) = BoxScores(SubTeam, PlayerSpot)
                            CourtPlayers(SubTeam, Position).DefendedBy = BufferPlayer
                            If SubTeam = 0 Then
                                frmGameScreen.SetHomeLineup(SubLineup(SubTeam, Position), Position)
                            ElseIf SubTeam = 1 Then
                                frmGameScreen.SetAwayLineup(SubLineup(SubTeam, Position), Position)
                            End If
                            ' Setting PlayerSpot to NumPlayers ends the roster search once the
                            ' slot's player is found.
                            PlayerSpot = Teams(SubTeam).NumPlayers
                        End If
                    Next PlayerSpot
                Next Position
            End If
        Next SubTeam
        ' The scoreboard refresh is skipped at the start of the game, but CheckForTimeOut runs
        ' after every substitution check.
        If Game.IsStartOfGame = False Then
            UpdateScoreboard()
        End If
        Call CheckForTimeOut()

    End Sub
    ''' <summary>
    ''' Positive Game.Momentum favors the home side: a home defense (DefTeam 0) adds rndNum and an
    ''' away defense subtracts it. Every branch sizes the step from PlayerSpot and the home team's
    ''' Facilities tier (10 or more, 7 to 9, 4 to 6, 1 to 3, below 1). If DefTeam is neither 0 nor
    ''' 1, rndNum stays 0.
    ''' </summary>
    Private Sub PossibleSteal(DefTeam As Short, PlayerSpot As Short)
        Dim rndNum As Short, rndNum2 As Short
        If DefTeam = 0 And Game.Momentum >= 0 Then
            If Teams(0).Facilities >= 10 Then
                rndNum = PlayerSpot
            ElseIf Teams(0).Facilities >= 7 Then
                ' When momentum is not negative, home gains shrink as Facilities drops. For
                ' example, PlayerSpot 3 gives a step of 3 at Facilities 10 and 2 at Facilities 8.
                If PlayerSpot > 1 Then rndNum = PlayerSpot - 1 Else rndNum = 1
            ElseIf Teams(0).Facilities >= 4 Then
                If PlayerSpot > 1 Then
                    rndNum = PlayerSpot - 1
                Else
                    ' Int(Rnd() * 10) + 1 is uniform over 1 to 10, so the test for 6 or less gives
                    ' a 60% chance of a step of 1.
                    rndNum2 = Int(Rnd() * 10) + 1
                    If rndNum2 <= 6 Then
                        rndNum = 1
                    Else
                        rndNum = 0
                    End If
                End If
            ElseIf Teams(0).Facilities >= 1 Then
                If PlayerSpot > 2 Then
                    rndNum = PlayerSpot - 2
                Else
                    rndNum2 = Int(Rnd() * 10) + 1
                    If rndNum2 <= 4 Then
                        rndNum = 1
                    Else
                        rndNum = 0
                    End If
                End If
            Else
                rndNum2 = Int(Rnd() * 10) + 1
                If rndNum2 <= 2 Then
                    rndNum = 1
                Else
                    rndNum = 0
                End If
            End If
        ElseIf DefTeam = 0 And Game.Momentum < 0 Then 'reduce steals for over-lead offense
            ' When momentum favors the away side, a home steal pulls it back toward zero by a step
            ' that grows with Facilities. For example, PlayerSpot 3 at Facilities 7 gives Int(4.5)
            ' + 1 = 5.
            If Teams(0).Facilities >= 10 Then
                rndNum = PlayerSpot * 2
            ElseIf Teams(0).Facilities >= 7 Then
                rndNum = Int(PlayerSpot * 1.5) + 1
            ElseIf Teams(0).Facilities >= 4 Then
                rndNum = PlayerSpot + 1
            ElseIf Teams(0).Facilities >= 1 Then
                rndNum = PlayerSpot
            Else
                rndNum = Int(PlayerSpot * 0.5) + 1
            End If
            ' Caps the step so momentum stops at zero. For example, momentum -3 with a step of 5
            ' would reach 2, so the step becomes 3 and momentum ends at 0.
            If Game.Momentum + rndNum > 0 Then
                rndNum = Int(Game.Momentum * -1)
            End If
        ElseIf DefTeam = 1 And Game.Momentum <= 0 Then
            ' For an away defense with momentum at or below zero, PlayerSpot above 1 always gives
            ' a step of 1. At PlayerSpot 1, a higher home Facilities tier lowers the chance of a
            ' step: 20% at 10 or more up to 80% at 1 to 3.
            If PlayerSpot > 1 Then
                rndNum = 1
            ElseIf Teams(0).Facilities >= 10 Then
                rndNum2 = Int(Rnd() * 10) + 1
                If rndNum2 <= 2 Then
                    rndNum = 1
                Else
                    rndNum = 0
                End If
            ElseIf Teams(0).Facilities >= 7 Then
                rndNum2 = Int(Rnd() * 10) + 1
                If rndNum2 <= 4 Then
                    rndNum = 1
                Else
                    rndNum = 0
                End If
            ElseIf Teams(0).Facilities >= 4 Then
                rndNum2 = Int(Rnd() * 10) + 1
                If rndNum2 <= 6 Then
                    rndNum = 1
                Else
                    rndNum = 0
                End If
            ElseIf Teams(0).Facilities >= 1 Then
                rndNum2 = Int(Rnd() * 10) + 1
                If rndNum2 <= 8 Then
                    rndNum = 1
                Else
                    rndNum = 0
                End If
            Else
                rndNum = 1
            End If

        ElseIf DefTeam = 1 And Game.Momentum > 0 Then  'reduce steals for over-lead offense
            ' When momentum favors home, an away steal pulls it back by more as home Facilities
            ' drops. For example, PlayerSpot 3 gives 3 at Facilities 10 and 6 below 1.
            If Teams(0).Facilities >= 10 Then
                rndNum = PlayerSpot
            ElseIf Teams(0).Facilities >= 7 Then
                rndNum = PlayerSpot + 1
            ElseIf Teams(0).Facilities >= 4 Then
                rndNum = Int(PlayerSpot * 1.5) + 1
            ElseIf Teams(0).Facilities >= 1 Then
                rndNum = Int(PlayerSpot * 1.75) + 1
            Else
                rndNum = PlayerSpot * 2
            End If
            ' Caps the step at the current momentum. For example, momentum 2 with a step of 5
            ' becomes 2, so momentum ends at 0.
            If Game.Momentum - rndNum < 0 Then
                rndNum = Game.Momentum
            End If
        End If
        ' The change applies only when the defending side leads by less than 25, which includes
        ' any time it is tied or trailing.
        If DefTeam = 0 Then
            If Game.ScoreHome - Game.ScoreAway < 25 Then
                Game.Momentum = Game.Momentum + rndNum
            End If
        Else
            If Game.ScoreAway - Game.ScoreHome < 25 Then
                Game.Momentum = Game.Momentum - rndNum
            End If
        End If
    End Sub

    ''' <summary>
    ''' Decides whether the current pass is intercepted by comparing AttemptRoll (the defense's
    ''' steal score) with PlayMaker (the passer's score). The steal score depends on the defense
    ''' set, the ball's floor position, team strength, score margin and fatigue. A defender slot of
    ''' 0 rules out a steal.
    ''' </summary>
    Private Function PassStolen() As Boolean
        Dim AttemptRoll, PlayerRoll As Short, WasStolen As Boolean
        Dim DefBy, PlayMaker As Short, EnergyToSteal As Short, EnergyToPass As Short
        Dim TeamAware, DefSpot As Short
        'Open Players Only See if Steal Option is Available
        If PlayCall.DefenseSet = 1 Or PlayCall.DefenseSet = 6 Then
            ' With defense set 1 or 6, the ball handler's DefendedBy defender makes the try, and
            ' the ball-position factors here are smaller. For example, Rating_Steal 80 gives
            ' CShort(67.6) = 68, and a BallPosition of 5 or less gives Int(44.2) = 44.
            AttemptRoll = CShort(CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_Steal * 0.22 + 50)
            DefSpot = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
            If Game.BallPosition <= 5 Then
                AttemptRoll = Int(AttemptRoll * 0.65)
            ElseIf Game.BallPosition <= 9 Then
                AttemptRoll = Int(AttemptRoll * 0.67)
            Else
                AttemptRoll = Int(AttemptRoll * 0.69)
            End If
        ElseIf PlayCall.DefenseSet <= 5 Then
            ' Sets up to 5 use the defender whose zone covers the ball's position, and 0 there
            ' means no defender. Team awareness, the average of all five defenders'
            ' Rating_DefenseAware for this set plus 35 and capped at 100, scales the try. For
            ' example, an average of 60 gives 95, or 95% of the score.
            DefSpot = Game.DefenseLocation(Game.BallPosition)
            If DefSpot > 0 Then
                AttemptRoll = CShort((CourtPlayers(Game.Defenders, DefSpot).Rating_Steal * 0.65) + 55)
                TeamAware = 0
                For AwareSpot As Short = 1 To 5
                    TeamAware = TeamAware + CourtPlayers(Game.Defenders, AwareSpot).Rating_DefenseAware(PlayCall.DefenseSet)
                Next AwareSpot
                TeamAware = Int(TeamAware / 5) + 35
                If TeamAware > 100 Then TeamAware = 100
                AttemptRoll = Int(AttemptRoll * (TeamAware / 100))
            Else
                ' A set above 5 other than 6 skips both branches, leaving DefSpot at 0, so the
                ' check further down rules out a steal.
                AttemptRoll = -100
                DefSpot = 0
            End If
            ' Zone defenses grow the score for passes at higher ball-position values: 1.1 for
            ' positions 6 to 9, 1.15 for 10, 11 or 14, and 1.2 for the rest.
            If Game.BallPosition <= 5 Then
                AttemptRoll = Int(AttemptRoll * 1)
            ElseIf Game.BallPosition <= 9 Then
                AttemptRoll = Int(AttemptRoll * 1.1)
            ElseIf Game.BallPosition <= 11 Or Game.BallPosition = 14 Then
                AttemptRoll = Int(AttemptRoll * 1.15)
            Else
                AttemptRoll = Int(AttemptRoll * 1.2)
            End If
        End If

        'See Who can Make the Pass in the First Place
        PlayMaker = 40 + Int(25 * 0.01 * CourtPlayers(Game.Possession, Game.PotentialAssistBy).Rating_Handling)
        ' PlayMaker, set above as 40 plus a quarter of the passer's Rating_Handling (80 gives 60),
        ' faces a steal score cut by 20% when the offense's TeamOffense is at least 1.25 times the
        ' defense's, and raised by 10% when it is below 0.75 times.
        If Teams(Game.Possession).TeamOffense / Teams(Game.Defenders).TeamOffense >= 1.25 Then
            AttemptRoll = Int(AttemptRoll * 0.8)
        ElseIf Teams(Game.Possession).TeamOffense / Teams(Game.Defenders).TeamOffense < 0.75 Then
            AttemptRoll = Int(AttemptRoll * 1.1)
        End If
        'ease steals when the defense already has a big lead
        If Game.Defenders = 0 And Game.ScoreHome - Game.ScoreAway >= 20 Then
            AttemptRoll = Int(AttemptRoll * 0.5)
        ElseIf Game.Defenders = 1 And Game.ScoreAway - Game.ScoreHome >= 20 Then
            AttemptRoll = Int(AttemptRoll * 0.5)
        End If

        ' Each 10 points of lost energy costs one point. For example, energy 75 gives Int(2.5) =
        ' 2. The defender's penalty always comes from the ball handler's DefendedBy defender, even
        ' in zone sets.
        EnergyToSteal = Int((100 - CourtPlayers(Game.Defenders, CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy).Rating_CurrentEnergy) / 10)
        AttemptRoll = AttemptRoll - EnergyToSteal
        EnergyToPass = Int((100 - CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_CurrentEnergy) / 10)
        PlayMaker = PlayMaker - EnergyToPass

        If DefSpot > 0 Then
            ' The defense adds a random 1 to 60, while the passer adds 15 to 194. For example, a
            ' defense score of 72 against a passer score of 159 is no steal.
            PlayerRoll = Int(60 * Rnd()) + 1
            AttemptRoll = AttemptRoll + PlayerRoll
        Else
            AttemptRoll = -100
        End If

        PlayerRoll = Int(180 * Rnd()) + 15
        PlayMaker = PlayMaker + PlayerRoll
        If AttemptRoll > PlayMaker Then
            WasStolen = True
        Else
            WasStolen = False
        End If

        If WasStolen Then
            ' The steal is credited to the defender at DefSpot, and PlayerWithBall becomes that
            ' defender's slot before the play-by-play entry is written.
            CourtStats(Game.Defenders, DefSpot).Steals = CourtStats(Game.Defenders, DefSpot).Steals + 1
            Game.BasketScored = False
            DefBy = Game.PlayerWithBall
            Game.PlayerWithBall = DefSpot
            ' The play-by-play names the defender held in the class's DefSpot.
            Me.DefSpot = DefSpot
            PBP_BallHandling("PassStolen")
        End If
        PassStolen = WasStolen

    End Function
    ''' <summary>
    ''' Resolves a steal try by defender DefPlayer against offensive slot DefType. It stores
    ''' DefPlayer in the class DefSpot first, so the play-by-play can name the defender. It uses
    ''' narrower random ranges than PassStolen.
    ''' </summary>
    Private Function CheckForSteal(DefType As Short, DefPlayer As Short) As Boolean
        DefSpot = DefPlayer
        Dim DefBy, PlayMaker As Short, rndNum, AttemptRoll, PlayerRoll As Short
        Dim WasStolen As Boolean
        ' For example, Rating_Steal 80 gives 20 + 35 = 55, and Rating_Athletic 85 scales that to
        ' Int(71.5) = 71.
        AttemptRoll = CShort(CourtPlayers(Game.Defenders, DefPlayer).Rating_Steal * 0.25 + 35)
        If CourtPlayers(Game.Defenders, DefPlayer).Rating_Athletic >= 90 Then
            AttemptRoll = Int(AttemptRoll * 1.5)
        ElseIf CourtPlayers(Game.Defenders, DefPlayer).Rating_Athletic >= 80 Then
            AttemptRoll = Int(AttemptRoll * 1.3)
        ElseIf CourtPlayers(Game.Defenders, DefPlayer).Rating_Athletic >= 70 Then
            AttemptRoll = Int(AttemptRoll * 1.1)
        ElseIf CourtPlayers(Game.Defenders, DefPlayer).Rating_Athletic >= 50 Then
            AttemptRoll = Int(AttemptRoll * 1)
        Else 'slow players have tougher time getting to ball
            AttemptRoll = Int(AttemptRoll * 0.9)
        End If

        ' The offensive player's score is 40 plus a quarter of his Rating_Handling, so 80 gives
        ' 60.
        PlayMaker = 40 + Int(25 * 0.01 * CourtPlayers(Game.Possession, DefType).Rating_Handling)

        ' The defender loses a point per 5 points of missing energy, twice the ball handler's
        ' rate. For example, energy 90 costs the defender 2 points but would cost the ball handler
        ' 1.
        rndNum = Int((100 - CourtPlayers(Game.Defenders, DefPlayer).Rating_CurrentEnergy) / 5)
        AttemptRoll = AttemptRoll - rndNum
        rndNum = Int((100 - CourtPlayers(Game.Possession, DefType).Rating_CurrentEnergy) / 10)
        PlayMaker = PlayMaker - rndNum
        ' The defense adds 1 to 10 and the offense 1 to 15. Continuing the example, 69 + 5 = 74
        ' beats 60 + 8 = 68, so the ball is stolen.
        PlayerRoll = Int(10 * Rnd()) + 1
        AttemptRoll = AttemptRoll + PlayerRoll
        PlayerRoll = Int(15 * Rnd()) + 1
        PlayMaker = PlayMaker + PlayerRoll
        If AttemptRoll > PlayMaker Then
            WasStolen = True
        Else
            WasStolen = False
        End If

        If WasStolen Then
            ' PlayerDecision is set to "Pass" before the play-by-play entry, so the logged
            ' turnover reads as a pass.
            PlayCall.PlayerDecision = "Pass"
            CourtStats(Game.Defenders, DefPlayer).Steals = CourtStats(Game.Defenders, DefPlayer).Steals + 1
            Game.BasketScored = False
            DefBy = DefType
            Game.PlayerWithBall = DefPlayer
            PBP_BallHandling("PassStolen")
        End If
        CheckForSteal = WasStolen

    End Function
End Class
