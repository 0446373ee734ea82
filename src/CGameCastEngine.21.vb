' Runs in-game substitutions, momentum changes and two steal checks for the play-by-play
' simulation. CheckForSubs rebuilds each eligible team's five court slots in SubLineup through a
' chain of fallback passes. It then announces new entrants in the play-by-play box and copies the
' chosen roster records into courtPlayers, matching rosterPlayers and courtPlayers by PlayerID.
' AdjustHomeMomentum moves the shared GameClock.Momentum value, which team 0 pushes up and team 1
' pushes down, scaled by the home team's Facilities rating. StealAttempt and StealAttemptDrive
' compare a randomized steal score against a randomized handling score. On success they hand the
' ball to the defender in ShotBlocker1 and record the steal.
Partial Public Class CGameCastEngine
    ''' <summary>
    ''' Player IDs chosen for each team's court slots, indexed by team 0 or 1 and slot 1 to 5;
    ''' CheckForSubs zeroes it on every call and treats 0 as an open slot.
    ''' </summary>
    Private SubLineup(,) As Short 'Sub Matrix

    ''' <summary>
    ''' Fills open slots in priority order: the shooter, the planned SubMatrix column, rested bench
    ''' players who fit the slot, fitting starters even if tired, fitting bench players ignoring
    ''' fatigue and foul trouble, and finally anyone with under five fouls. Only teams whose control
    ''' flag is 0 are filled, or both teams when the auto-sub box is checked.
    ''' </summary>
    Public Sub CheckForSubs()
        ' Depth order per team: entries 1 to 5 hold the listed starter for each position in order,
        ' and 6 to 15 hold the ten bench entries in order.
        Dim depthChart(1, 15) As Short
        Dim team As Short
        Dim isBlowout As Boolean = False
        Dim inFoulTrouble As Boolean
        Dim leadingTeam As Short = 100
        Dim shooterFound As Boolean
        Dim isTired As Boolean
        Dim subColumn As Short
        Dim slot As Short
        Dim canPlay As Boolean
        Dim inGame As Boolean
        Dim playerIndex As Short
        Dim fouls As Short
        Dim announced As Boolean
        Dim depthIndex As Short
        Dim timeBlock As Short
        Dim swapID As Short
        Dim defendedBy As Short
        Dim foundSub As Boolean
        For team = 0 To 1 'Always Starts At Zero
            depthChart(team, 1) = teams(team).Depth_PG1
            depthChart(team, 2) = teams(team).Depth_SG1
            depthChart(team, 3) = teams(team).Depth_SF1
            depthChart(team, 4) = teams(team).Depth_PF1
            depthChart(team, 5) = teams(team).Depth_C1
            For depthIndex = 1 To 10
                depthChart(team, depthIndex + 5) = teams(team).Depth_Bench(depthIndex)
            Next depthIndex
        Next team
        For team = 0 To 1
            For slot = 1 To 5
                'Reset The Sub Matrix
                SubLineup(team, slot) = 0
            Next slot
        Next team
        ' Copies each on-court record back into the roster row with the same PlayerID. The foul
        ' counts read in later passes and the records copied onto the court at the end then
        ' reflect play so far.
        For team = 0 To 1
            For depthIndex = 1 To 15
                For slot = 1 To 5
                    If rosterPlayers(team, depthIndex).PlayerID = courtPlayers(team, slot).PlayerID Then
                        rosterPlayers(team, depthIndex) = courtPlayers(team, slot)
                        rosterPlayerStats(team, depthIndex) = courtPlayerStats(team, slot)
                    End If
                Next slot
            Next depthIndex
        Next team
        ' Higher Minutes values map to earlier blocks of two minutes each, so 19 gives block 1, 7
        ' gives block 7 and 1 gives block 10.
        If GameClock.Minutes >= 18 Then
            timeBlock = 1
        ElseIf GameClock.Minutes >= 16 Then
            timeBlock = 2
        ElseIf GameClock.Minutes >= 14 Then
            timeBlock = 3
        ElseIf GameClock.Minutes >= 12 Then
            timeBlock = 4
        ElseIf GameClock.Minutes >= 10 Then
            timeBlock = 5
        ElseIf GameClock.Minutes >= 8 Then
            timeBlock = 6
        ElseIf GameClock.Minutes >= 6 Then
            timeBlock = 7
        ElseIf GameClock.Minutes >= 4 Then
            timeBlock = 8
        ElseIf GameClock.Minutes >= 2 Then
            timeBlock = 9
        Else
            timeBlock = 10
        End If
        ' The first half uses SubMatrix columns 1 to 10 and the second half 11 to 20, so Half 2
        ' with Minutes 7 gives 10 + 7 = 17. Any period past the second uses column 21, and 22 is
        ' the blowout column.
        subColumn = (GameClock.Half - 1) * 10 + timeBlock
        If GameClock.Half > 2 Then
            subColumn = 21
        ElseIf GameClock.Half = 2 And GameClock.Minutes <= 4 Then
            If GameClock.ScoreHome - GameClock.ScoreAway >= 30 Or GameClock.ScoreAway - GameClock.ScoreHome >= 30 Then
                subColumn = 22
                isBlowout = False
            End If
        ElseIf GameClock.Half = 2 And GameClock.Minutes > 4 Then
            If GameClock.ScoreHome - GameClock.ScoreAway >= 40 Or GameClock.ScoreAway - GameClock.ScoreHome >= 40 Then
                isBlowout = True
                If GameClock.ScoreHome > GameClock.ScoreAway Then
                    leadingTeam = 0
                Else
                    leadingTeam = 1
                End If
            End If
        ElseIf GameClock.Half = 1 Then
            If GameClock.ScoreHome - GameClock.ScoreAway >= 55 Or GameClock.ScoreAway - GameClock.ScoreHome >= 55 Then
                isBlowout = True
                If GameClock.ScoreHome > GameClock.ScoreAway Then
                    leadingTeam = 0
                Else
                    leadingTeam = 1
                End If
            End If
        End If
        ' The shooter's team is handled first so the shooter stays on court. If the shooter's ID
        ' appears in the planned column, they take that slot, and ShootingPlayer and
        ' PlayerWithBall are renumbered to it; otherwise they keep their current slot.
        If ShootingPlayer > 0 And ((ShootingTeam = 0 And HomeControl = 0) Or (ShootingTeam = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked)) Then
            shooterFound = False
            ' subColumn is shared by both teams, so every pass re-chooses it per team: column 22
            ' for a blowout leader, the normal time column for the trailer.
            If isBlowout = True And leadingTeam = ShootingTeam Then
                subColumn = 22
            ElseIf isBlowout = True And leadingTeam <> ShootingTeam Then
                subColumn = (GameClock.Half - 1) * 10 + timeBlock
            End If

            For slot = 1 To 5
                If teams(ShootingTeam).SubMatrix(slot, subColumn) = courtPlayers(ShootingTeam, ShootingPlayer).PlayerID Then
                    shooterFound = True
                    SubLineup(ShootingTeam, slot) = courtPlayers(ShootingTeam, ShootingPlayer).PlayerID
                    ShootingPlayer = slot
                    GameClock.PlayerWithBall = ShootingPlayer
                    Exit For
                End If
            Next slot
            If shooterFound = False Then
                SubLineup(ShootingTeam, ShootingPlayer) = courtPlayers(ShootingTeam, ShootingPlayer).PlayerID
            End If
        End If
        ' First pass: each open slot takes the planned column entry as a player ID, unless
        ' IsInFoulTrouble or IsPlayerTired reports that player unfit.
        For team = 0 To 1
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                If isBlowout = True And leadingTeam = team Then
                    subColumn = 22
                ElseIf isBlowout = True And leadingTeam <> team Then
                    subColumn = (GameClock.Half - 1) * 10 + timeBlock
                End If

                For slot = 1 To 5 'Always Starts At 1
                    If SubLineup(team, slot) = 0 Then '0 = Open Spot
                        inFoulTrouble = IsInFoulTrouble(team, teams(team).SubMatrix(slot, subColumn))
                        If inFoulTrouble = False Then
                            isTired = IsPlayerTired(team, teams(team).SubMatrix(slot, subColumn))
                            If isTired = False Then
                                SubLineup(team, slot) = teams(team).SubMatrix(slot, subColumn)
                            End If
                        End If
                    End If
                Next slot
            End If
        Next team
        ' Second pass: walks the bench, depth 6 to 15, for a player who CanPlayPosition for the
        ' slot, is not reported in the game already, and is neither in foul trouble nor tired.
        For team = 0 To 1
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                If isBlowout = True And leadingTeam = team Then
                    subColumn = 22
                ElseIf isBlowout = True And leadingTeam <> team Then
                    subColumn = (GameClock.Half - 1) * 10 + timeBlock
                End If

                For slot = 1 To 5 'Always Starts At 1
                    If SubLineup(team, slot) = 0 Then '0 = Open Spot
                        For depthIndex = 6 To 15
                            canPlay = CanPlayPosition(team, depthChart(team, depthIndex), slot)
                            If canPlay = True Then
                                inGame = IsInGameAlready(team, depthChart(team, depthIndex))
                                If inGame = False Then
                                    inFoulTrouble = IsInFoulTrouble(team, depthChart(team, depthIndex))
                                    If inFoulTrouble = False Then 'Player isn't in foul trouble
                                        isTired = IsPlayerTired(team, depthChart(team, depthIndex))
                                        If isTired = False Then 'Player isn't tired
                                            SubLineup(team, slot) = depthChart(team, depthIndex)
                                            ' Setting the index to the loop's upper bound makes
                                            ' Next step past it, so the search ends at the first
                                            ' match.
                                            depthIndex = 15 'Stop Looping
                                        End If
                                    End If
                                End If
                            End If
                        Next depthIndex
                    End If
                Next slot
            End If
        Next team
        ' Third pass: falls back to the five starters, still requiring position fit and no foul
        ' trouble, but accepting a tired player.
        For team = 0 To 1
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                If isBlowout = True And leadingTeam = team Then
                    subColumn = 22
                ElseIf isBlowout = True And leadingTeam <> team Then
                    subColumn = (GameClock.Half - 1) * 10 + timeBlock
                End If

                For slot = 1 To 5 'Always Starts At 1
                    If SubLineup(team, slot) = 0 Then '0 = Open Spot
                        For depthIndex = 1 To 5
                            canPlay = CanPlayPosition(team, depthChart(team, depthIndex), slot)
                            If canPlay = True Then
                                inGame = IsInGameAlready(team, depthChart(team, depthIndex))
                                If inGame = False Then
                                    inFoulTrouble = IsInFoulTrouble(team, depthChart(team, depthIndex))
                                    If inFoulTrouble = False Then 'Player isn't in foul trouble
                                        SubLineup(team, slot) = depthChart(team, depthIndex)
                                        ' Same early exit as above, using this loop's bound of 5.
                                        depthIndex = 5 'Stop Looping
                                    End If
                                End If
                            End If
                        Next depthIndex
                    End If
                Next slot
            End If
        Next team
        ' Fourth pass: takes bench players who fit the position, excluding only those with five or
        ' more fouls or flagged IsOutOfGame; foul trouble and fatigue are ignored.
        For team = 0 To 1
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                If isBlowout = True And leadingTeam = team Then
                    subColumn = 22
                ElseIf isBlowout = True And leadingTeam <> team Then
                    subColumn = (GameClock.Half - 1) * 10 + timeBlock
                End If

                For slot = 1 To 5 'Always Starts At 1
                    If SubLineup(team, slot) = 0 Then '0 = Open Spot
                        For depthIndex = 6 To 15
                            canPlay = CanPlayPosition(team, depthChart(team, depthIndex), slot)
                            If canPlay = True Then
                                inGame = IsInGameAlready(team, depthChart(team, depthIndex))
                                If inGame = False Then
                                    ' Looks up the candidate's roster row for their foul count;
                                    ' IsOutOfGame counts as five fouls so the player fails the
                                    ' check below.
                                    For playerIndex = 1 To teams(team).NumPlayers
                                        If rosterPlayers(team, playerIndex).PlayerID = depthChart(team, depthIndex) Then
                                            fouls = rosterPlayerStats(team, playerIndex).Fouls
                                            If rosterPlayers(team, playerIndex).IsOutOfGame = True Then
                                                fouls = 5
                                            End If
                                        End If
                                    Next playerIndex
                                    If fouls < 5 Then
                                        SubLineup(team, slot) = depthChart(team, depthIndex)
                                        depthIndex = 15 'Stop Looping
                                    End If
                                End If
                            End If
                        Next depthIndex
                    End If
                Next slot
            End If
        Next team
        ' Last resort: takes any depth-chart player not already in the game with under five fouls,
        ' regardless of position, and notes that such a pick happened.
        For team = 0 To 1
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                foundSub = False
                For slot = 1 To 5 'Always Starts At 1
                    If SubLineup(team, slot) = 0 Then '0 = Open Spot
                        For depthIndex = 1 To 15
                            inGame = IsInGameAlready(team, depthChart(team, depthIndex))
                            If inGame = False Then
                                For playerIndex = 1 To teams(team).NumPlayers
                                    If rosterPlayers(team, playerIndex).PlayerID = depthChart(team, depthIndex) Then
                                        fouls = rosterPlayerStats(team, playerIndex).Fouls
                                        If rosterPlayers(team, playerIndex).IsOutOfGame = True Then
                                            fouls = 5
                                        End If
                                    End If
                                Next playerIndex
                                If fouls < 5 Then
                                    SubLineup(team, slot) = depthChart(team, depthIndex)
                                    depthIndex = 15 'Stop Looping
                                    foundSub = True
                                End If
                            End If
                        Next depthIndex
                    End If
                Next slot
                ' Picks in the last pass may ignore position, so the lineup is bubble-sorted by
                ' PlayerList Position, lowest first. Five sweeps over four neighbour pairs are
                ' more than the four needed for five entries, so positions 3,1,5,2,4 end as
                ' 1,2,3,4,5.
                If foundSub Then
                    For depthIndex = 1 To 5
                        For slot = 1 To 4
                            If modGlobal.PlayerList.Item(SubLineup(team, slot)).Position > modGlobal.PlayerList.Item(SubLineup(team, slot + 1)).Position Then
                                swapID = SubLineup(team, slot)
                                SubLineup(team, slot) = SubLineup(team, slot + 1)
                                SubLineup(team, slot + 1) = swapID
                            End If
                        Next slot
                    Next depthIndex
                End If
            End If
        Next team

        ' A slot counts as a new entrant only if its ID is non-zero and matches none of the five
        ' current court players. Each entrant sounds the buzzer and adds a jersey-and-name line,
        ' and the team header is written once before the first one.
        For team = 0 To 1
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                announced = False
                For slot = 1 To 5
                    foundSub = True
                    For playerIndex = 1 To 5
                        If SubLineup(team, slot) = courtPlayers(team, playerIndex).PlayerID Or SubLineup(team, slot) = 0 Then
                            foundSub = False
                        End If
                    Next playerIndex
                    If foundSub = True Then
                        ProcessSound("buzzer")
                        If announced = False Then
                            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbNewLine & vbNewLine & teams(team).SchoolName & " Substitutions"
                            ' Moving the caret to the end and scrolling keeps the newest
                            ' play-by-play text in view.
                            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                            frmGameCast.txtPBP.ScrollToCaret()

                            announced = True
                        End If

                        frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbNewLine & "#" & PlayerList.Item(SubLineup(team, slot)).JerseyNum & " " & PlayerList.Item(SubLineup(team, slot)).GetFirstName & " " & PlayerList.Item(SubLineup(team, slot)).GetLastName
                        frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
                        frmGameCast.txtPBP.ScrollToCaret()
                    End If
                Next slot
            End If
        Next team
        ' Copies each chosen roster record into its court slot but restores the slot's earlier
        ' DefendedBy. The defensive matchup therefore stays with the slot rather than the player,
        ' and the on-screen lineup for that side is updated.
        For team = 0 To 1
            'Update In-Memory Player Objects
            If (team = 0 And HomeControl = 0) Or (team = 1 And VisitorControl = 0) Or (frmGameCast.chkAutoSub.CheckState = CheckState.Checked) Then
                For slot = 1 To 5
                    For playerIndex = 1 To teams(team).NumPlayers
                        If rosterPlayers(team, playerIndex).PlayerID = SubLineup(team, slot) Then
                            defendedBy = courtPlayers(team, slot).DefendedBy
                            courtPlayers(team, slot) = rosterPlayers(team, playerIndex)
                            courtPlayerStats(team, slot) = rosterPlayerStats(team, playerIndex)
                            courtPlayers(team, slot).DefendedBy = defendedBy
                            'Change The Line Up Textbox Here
                            If team = 0 Then
                                frmGameCast.SetHomeLineup(SubLineup(team, slot), slot)
                            ElseIf team = 1 Then
                                frmGameCast.SetAwayLineup(SubLineup(team, slot), slot)
                            End If

                            ' Ends the roster search after the match, as with the depth loops
                            ' above.
                            playerIndex = teams(team).NumPlayers 'Stop Looping
                        End If
                    Next playerIndex
                Next slot
            End If
        Next team
        ' The scoreboard refresh is skipped while GameClock.IsStartOfGame is set; the timeout
        ' check runs on every call.
        If GameClock.IsStartOfGame = False Then
            UpdateScoreboard()
        End If
        CheckForTimeOut()
    End Sub

    ''' <summary>
    ''' Turns a momentum gain of amount for team into a change in GameClock.Momentum, added for team
    ''' 0 and subtracted for team 1. The home Facilities tiers of 10, 7, 4 and 1 make home gains
    ''' larger and away gains smaller. A swing back toward zero is amplified but clamped so it stops
    ''' at 0 instead of crossing it.
    ''' </summary>
    Private Sub AdjustHomeMomentum(ByVal team As Short, ByVal amount As Short)
        Dim change As Short
        Dim roll As Short
        ' Home building on non-negative momentum gets the full amount at Facilities 10 or more,
        ' and 1 or 2 less at lower tiers. A small amount becomes a random 0 or 1, so Facilities 5
        ' with amount 1 gives 1 on six rolls in ten.
        If team = 0 And GameClock.Momentum >= 0 Then
            If teams(0).Facilities >= 10 Then
                change = amount
            ElseIf teams(0).Facilities >= 7 Then
                If amount > 1 Then
                    change = amount - 1
                Else
                    change = 1
                End If
            ElseIf teams(0).Facilities >= 4 Then
                If amount > 1 Then
                    change = amount - 1
                Else
                    ' Int(Rnd() * 10) + 1 yields a whole number from 1 to 10, so roll <= 6 is a
                    ' 60% chance.
                    roll = CShort(Int(Rnd() * 10) + 1)
                    If roll <= 6 Then
                        change = 1
                    Else
                        change = 0
                    End If
                End If
            ElseIf teams(0).Facilities >= 1 Then
                If amount > 2 Then
                    change = amount - 2
                Else
                    roll = CShort(Int(Rnd() * 10) + 1)
                    If roll <= 4 Then
                        change = 1
                    Else
                        change = 0
                    End If
                End If
            Else
                ' Facilities below 1 ignore amount entirely and give a 20% chance of 1.
                roll = CShort(Int(Rnd() * 10) + 1)
                If roll <= 2 Then
                    change = 1
                Else
                    change = 0
                End If
            End If
        ElseIf team = 0 And GameClock.Momentum < 0 Then
            If teams(0).Facilities >= 10 Then
                change = amount * 2
            ElseIf teams(0).Facilities >= 7 Then
                change = CShort(Int(amount * 1.5) + 1)
            ElseIf teams(0).Facilities >= 4 Then
                change = amount + 1
            ElseIf teams(0).Facilities >= 1 Then
                change = amount
            Else
                change = CShort(Int(amount * 0.5) + 1)
            End If
            ' Clamp: with Momentum -3 and change 5, the change becomes 3, so momentum lands on 0
            ' instead of +2.
            If GameClock.Momentum + change > 0 Then
                change = CShort(Int(GameClock.Momentum * -1))
            End If
        ElseIf team = 1 And GameClock.Momentum <= 0 Then
            If amount > 1 Then
                change = 1
            Else
                If teams(0).Facilities >= 10 Then
                    roll = CShort(Int(Rnd() * 10) + 1)
                    If roll <= 2 Then
                        change = 1
                    Else
                        change = 0
                    End If
                ElseIf teams(0).Facilities >= 7 Then
                    roll = CShort(Int(Rnd() * 10) + 1)
                    If roll <= 4 Then
                        change = 1
                    Else
                        change = 0
                    End If
                ElseIf teams(0).Facilities >= 4 Then
                    roll = CShort(Int(Rnd() * 10) + 1)
                    If roll <= 6 Then
                        change = 1
                    Else
                        change = 0
                    End If
                ElseIf teams(0).Facilities >= 1 Then
                    roll = CShort(Int(Rnd() * 10) + 1)
                    If roll <= 8 Then
                        change = 1
                    Else
                        change = 0
                    End If
                Else
                    change = 1
                End If
            End If
        ElseIf team = 1 And GameClock.Momentum > 0 Then
            If teams(0).Facilities >= 10 Then
                change = amount
            ElseIf teams(0).Facilities >= 7 Then
                change = amount + 1
            ElseIf teams(0).Facilities >= 4 Then
                change = CShort(Int(amount * 1.5) + 1)
            ElseIf teams(0).Facilities >= 1 Then
                change = CShort(Int(amount * 1.75) + 1)
            Else
                change = amount * 2
            End If
            If GameClock.Momentum - change < 0 Then
                change = GameClock.Momentum
            End If
        End If
        ' A team already ahead by 25 or more gets no momentum change at all.
        If team = 0 Then
            If GameClock.ScoreHome - GameClock.ScoreAway < 25 Then
                GameClock.Momentum = GameClock.Momentum + change
            End If
        Else
            If GameClock.ScoreAway - GameClock.ScoreHome < 25 Then
                GameClock.Momentum = GameClock.Momentum - change
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resolves a steal check. It builds a stealScore and a handleScore from ratings, situation and
    ''' fatigue, adds random rolls, and reports a steal only when stealScore is strictly greater;
    ''' ShotBlocker1 holds the defender to credit.
    ''' </summary>
    Private Function StealAttempt() As Boolean
        Dim stolen As Boolean
        Dim stealScore As Short
        Dim awareness As Short
        Dim defenderIndex As Short
        Dim handleScore As Short
        Dim fatigue As Short
        ' Defense sets 1 and 6 use the ball holder's DefendedBy defender. Rating_Steal 80 gives
        ' 17.6 + 50, rounded to 68 when stored in a Short, and at BallPosition 7 that becomes
        ' Int(68 * 0.67) = 45.
        If CurrentPlay.DefenseSet = 1 Or CurrentPlay.DefenseSet = 6 Then
            stealScore = courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_Steal * 0.22 + 50
            ShotBlocker1 = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
            If GameClock.BallPosition <= 5 Then
                stealScore = Int(stealScore * 0.65)
            ElseIf GameClock.BallPosition <= 9 Then
                stealScore = Int(stealScore * 0.67)
            Else
                stealScore = Int(stealScore * 0.69)
            End If
        ElseIf CurrentPlay.DefenseSet <= 5 Then
            ShotBlocker1 = GameClock.DefenseLocation(GameClock.BallPosition)
            If ShotBlocker1 > 0 Then
                stealScore = courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Steal * 0.65 + 55
                awareness = 0
                For defenderIndex = 1 To 5
                    awareness = awareness + courtPlayers(GameClock.Defenders, defenderIndex).Rating_DefenseAware(CurrentPlay.DefenseSet)
                Next defenderIndex
                awareness = Int(awareness / 5) + 35
                If awareness > 100 Then
                    awareness = 100
                End If
                stealScore = Int(stealScore * (awareness / 100))
            Else
                ' With nobody covering that spot, the score is forced far below any handle score
                ' and no defender is credited.
                stealScore = -100
                ShotBlocker1 = 0
            End If
            ' Higher BallPosition values raise the score, up to 20% at positions above 11 other
            ' than 14.
            If GameClock.BallPosition <= 5 Then
                stealScore = Int(stealScore * 1)
            ElseIf GameClock.BallPosition <= 9 Then
                stealScore = Int(stealScore * 1.1)
            ElseIf GameClock.BallPosition <= 11 Or GameClock.BallPosition = 14 Then
                stealScore = Int(stealScore * 1.15)
            Else
                stealScore = Int(stealScore * 1.2)
            End If
        End If
        ' The handling rating comes from GameClock.PotentialAssistBy, while the fatigue penalty
        ' below uses the player now holding the ball.
        handleScore = 40 + Int(0.25 * courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).Rating_Handling)
        ' An offense rating ratio of 1.25 or more cuts the steal score by 20%, and a ratio below
        ' 0.75 raises it by 10%.
        If (teams(GameClock.Possession).TeamOffense / teams(GameClock.Defenders).TeamOffense) >= 1.25 Then
            stealScore = Int(stealScore * 0.8)
        ElseIf (teams(GameClock.Possession).TeamOffense / teams(GameClock.Defenders).TeamOffense) < 0.75 Then
            stealScore = Int(stealScore * 1.1)
        End If
        ' A defending side ahead by 20 or more has its steal score halved.
        If GameClock.Defenders = 0 And GameClock.ScoreHome - GameClock.ScoreAway >= 20 Then
            stealScore = Int(stealScore * 0.5)
        ElseIf GameClock.Defenders = 1 And GameClock.ScoreAway - GameClock.ScoreHome >= 20 Then
            stealScore = Int(stealScore * 0.5)
        End If
        ' Each full 10 points of missing energy costs 1 point, so energy 73 gives Int(27 / 10) =
        ' 2. The ball holder's DefendedBy defender loses from stealScore, and the ball holder
        ' loses from handleScore.
        fatigue = Int((100 - courtPlayers(GameClock.Defenders, courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy).Rating_CurrentEnergy) / 10)
        stealScore = stealScore - fatigue
        fatigue = Int((100 - courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_CurrentEnergy) / 10)
        handleScore = handleScore - fatigue
        Dim roll As Short
        ' The steal roll adds 1 to 60 only when a defender is credited, while the handle roll adds
        ' 15 to 194, a much wider random share.
        If ShotBlocker1 > 0 Then
            roll = CShort(Int(60 * Rnd()) + 1)
            stealScore = stealScore + roll
        Else
            stealScore = -100
        End If
        roll = CShort(Int(180 * Rnd()) + 15)
        handleScore = handleScore + roll
        ' Ties go to the offense.
        If stealScore > handleScore Then
            stolen = True
        Else
            stolen = False
        End If
        ' On a steal the defender gets the stat and becomes PlayerWithBall as a slot on the
        ' defending team, and the basket flag is cleared.
        If stolen Then
            courtPlayerStats(GameClock.Defenders, ShotBlocker1).Steals = courtPlayerStats(GameClock.Defenders, ShotBlocker1).Steals + 1
            GameClock.BasketScored = False
            GameClock.PlayerWithBall = ShotBlocker1
            doPlayText("PassStolen")
        End If
        StealAttempt = stolen
    End Function

    ''' <summary>
    ''' Steal check between one ball handler and one defender, both given as court slots;
    ''' ShotBlocker1 is set to the defender whatever the outcome. Athleticism multiplies the base
    ''' score, and the defender's fatigue costs twice as much as the handler's.
    ''' </summary>
    Private Function StealAttemptDrive(ByVal ballHandler As Short, ByVal defender As Short) As Boolean
        ShotBlocker1 = defender
        Dim stolen As Boolean
        Dim stealScore As Short
        ' Rating_Steal 80 gives 20 + 35 = 55, and Rating_Athletic 85 lifts it to Int(55 * 1.3) =
        ' 71. Defender energy 90 then costs Int(10 / 5) = 2, leaving 69 before a 1 to 10 roll.
        stealScore = courtPlayers(GameClock.Defenders, defender).Rating_Steal * 0.25 + 35
        If courtPlayers(GameClock.Defenders, defender).Rating_Athletic >= 90 Then
            stealScore = Int(stealScore * 1.5)
        ElseIf courtPlayers(GameClock.Defenders, defender).Rating_Athletic >= 80 Then
            stealScore = Int(stealScore * 1.3)
        ElseIf courtPlayers(GameClock.Defenders, defender).Rating_Athletic >= 70 Then
            stealScore = Int(stealScore * 1.1)
        ElseIf courtPlayers(GameClock.Defenders, defender).Rating_Athletic >= 50 Then
            stealScore = Int(stealScore * 1)
        Else
            stealScore = Int(stealScore * 0.9)
        End If
        Dim handleScore As Short
        ' Against that, Rating_Handling 80 at full energy gives 40 + 20 = 60 before a 1 to 15
        ' roll. Both rolls are narrow, so ratings decide most outcomes.
        handleScore = 40 + Int(0.25 * courtPlayers(GameClock.Possession, ballHandler).Rating_Handling)
        Dim fatigue As Short
        fatigue = Int((100 - courtPlayers(GameClock.Defenders, defender).Rating_CurrentEnergy) / 5)
        stealScore = stealScore - fatigue
        fatigue = Int((100 - courtPlayers(GameClock.Possession, ballHandler).Rating_CurrentEnergy) / 10)
        handleScore = handleScore - fatigue
        Dim roll As Short
        roll = CShort(Int(10 * Rnd()) + 1)
        stealScore = stealScore + roll
        roll = CShort(Int(15 * Rnd()) + 1)
        handleScore = handleScore + roll
        If stealScore > handleScore Then
            stolen = True
        Else
            stolen = False
        End If
        ' A steal also sets CurrentPlay.PlayerDecision to "Pass" before the shared "PassStolen"
        ' play text runs.
        If stolen Then
            CurrentPlay.PlayerDecision = "Pass"
            courtPlayerStats(GameClock.Defenders, defender).Steals = courtPlayerStats(GameClock.Defenders, defender).Steals + 1
            GameClock.BasketScored = False
            GameClock.PlayerWithBall = defender
            doPlayText("PassStolen")
        End If
        StealAttemptDrive = stolen
    End Function
End Class
