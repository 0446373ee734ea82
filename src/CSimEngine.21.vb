' Lays out the ten players for one stage of a called play. Call_Set_Positions writes which
' offensive player (1 to 5) stands on each of sixteen court spots, works out the ball's spot from
' where the ball handler ended up, and then fills the defensive spot array from the defensive set.
' Most sets read fixed tables keyed by OffenseSet, PlayVersion and PlayStage. The unbalanced line
' and sets 11 to 13 draw random spots weighted by each player's shot-preference ratings. The
' private properties at the end point the short names the method uses at fields of GameStatus and
' CurrentPlay, so every placement lands in shared game state, and some stages build on what the
' previous call left there.
Partial Public Class CSimEngine

    ''' <summary>
    ''' Runs in three passes that must keep this order: snapshot the defense and clear or save the
    ''' offense, place the offense by set, then derive the ball spot and place the defense from it.
    ''' Each location array is indexed by court spot 1 to 16 and holds the number of the player
    ''' standing there, with zero meaning the spot is empty. A layout therefore reads from spot to
    ''' player, and a player's spot is found by scanning for his number.
    ''' </summary>
    Private Sub Call_Set_Positions()

        ' Holds the offense layout saved from the previous call. It is filled only when the
        ' unbalanced line runs at stage 2 or later. The later-stage branch reads it to find each
        ' player's old spot and treats its nonzero entries as spots still claimed until their
        ' owner moves.
        Dim TempPlayerLocation(16) As Int16
        ' Holds the defense as it stood when the method was entered, copied before the clearing
        ' loop zeroes DefenseLocation. The TIGERS zone restores from it when the ball is on a spot
        ' that set has no layout for.
        Dim OriginalDefLocations(16) As Int16
        ' Holds a 1 to 100 roll from Int(Rnd() * 100) + 1. It is compared with cumulative
        ' preference ratings to choose a group of spots, or with a PrefPerim rating in the weave,
        ' rocker and floster sets. Those three sets draw it once at the top of their case.
        Dim ChanceToDefendPlayer As Int16
        ' Exit flag for the retry loops that keep drawing spots until an empty one turns up; it is
        ' reset to False before each player's search.
        Dim PlayerHasBeenSet As Boolean
        ' i walks players 1 to 5 or spots 1 to 16. j holds a candidate spot, or in the inside
        ' search a try counter that is then mapped to a spot. k scans the saved layout for a
        ' player's old spot.
        Dim i As Int16, j As Int16, k As Int16
        ' Serves only as the loop index when wiping a moved player's number out of
        ' TempPlayerLocation.
        Dim Coach_Knowledge As Int16
        'clear these positions out, in case different set is being called.
        'do this only if the players are ALREADY IN POSITION.
        Array.Copy(DefenseLocation, OriginalDefLocations, 17)
        ' Decides, spot by spot, whether the last call's layout survives. Only the unbalanced line
        ' past stage 1 saves it first, only sets above 10 at stage 2 keep it, and every other set
        ' and stage starts from zeros.
        For i = 1 To 16
            ' Sets 11 to 13 at stage 2 keep the whole board: each assignment writes a value back
            ' onto itself, and the case blocks for those sets skip stage 2. The defense and
            ' ball-spot steps therefore see the layout from the previous call.
            If OffenseSet > 10 And PlayStage = 2 Then
                OffenseLocation(i) = OffenseLocation(i)
                '9/6 changed
                DefenseLocation(i) = DefenseLocation(i)
                DefenseLocation2(i) = DefenseLocation2(i)
            ElseIf OffenseSet = 0 And PlayStage >= 2 Then
                ' The unbalanced line after stage 1 decides whether each player stays where he
                ' was, so his old spot is copied out before the offense is zeroed.
                TempPlayerLocation(i) = OffenseLocation(i)
                OffenseLocation(i) = 0
                DefenseLocation(i) = 0
                ' DefenseLocation2 is kept or zeroed by this loop, and no later step of this
                ' method writes it.
                DefenseLocation2(i) = 0
            Else
                ' Every other set and stage starts empty, so a spot not named in the new table
                ' stays zero even if it held a player last stage. That is what lets the fixed
                ' tables below list only five spots each.
                OffenseLocation(i) = 0
                DefenseLocation(i) = 0
                DefenseLocation2(i) = 0
            End If
        Next i

        ' Chooses the offense layout. OffenseSet values 0 to 13 have branches; any other value
        ' leaves the offense as the clearing loop left it. In that case the ball-spot scan finds
        ' no spot holding a nonzero PlayerWithBall and keeps the old BallPosition.
        Select Case OffenseSet

            ' Unbalanced line: spots are drawn rather than looked up. A player's PrefPost plus
            ' PrefDunk, then plus PrefJumper, then plus PrefDrive form rising thresholds against
            ' the roll, so each rating is the width of its bracket. With post 20, dunk 10, jumper
            ' 40 and drive 20, rolls 1 to 30 go inside, 31 to 70 go to 6–11, 71 to 90 go to 2–9,
            ' and 91 to 100 go to 1–5.
            Case 0 'UNBALANCED LINE
                If PlayStage = 1 Then
                    ' Stage 1 puts the ball handler on spot 1 whatever BallPosition held, and the
                    ' scan after the Select then sets BallPosition to 1.
                    OffenseLocation(1) = PlayerWithBall
                    For i = 1 To 5
                        'Default inside defense
                        If i <> PlayerWithBall Then
                            ' if 3's dept and less than 2 min, force to 3 point shot.
                            If GameTeams(GameStatus.Possession).ShootThrees = 1 And Minutes <= 1 Then
                                ' With ShootThrees set to 1 for the team in possession and Minutes
                                ' at 1 or less, the roll is pinned at 95 instead of drawn. The
                                ' player then lands in whichever bracket first reaches 95; with
                                ' the ratings in the example above that is the last one, spots 2
                                ' to 5.
                                ChanceToDefendPlayer = 95
                            Else
                                ' Int(Rnd() * 100) + 1 ranges over 1 to 100. A bracket total of
                                ' 100 or more therefore catches every roll and makes the later
                                ' brackets unreachable for that player.
                                ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                            End If
                            PlayerHasBeenSet = False
                            ' The inside bracket does not draw at random: it tries 12, 13, 15, 8
                            ' and 9 in that order and takes the first empty one. Spot 1 holds the
                            ' handler and at most three other players are placed before this one,
                            ' so at least two of the five are empty and j never passes 5 before a
                            ' spot is found.
                            If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk Then
                                j = 0
                                While (Not PlayerHasBeenSet)
                                    j = j + 1
                                    If j = 1 Then
                                        If OffenseLocation(12) = 0 Then
                                            OffenseLocation(12) = i
                                            PlayerHasBeenSet = True
                                        End If
                                    ElseIf j = 2 Then
                                        If OffenseLocation(13) = 0 Then
                                            OffenseLocation(13) = i
                                            PlayerHasBeenSet = True
                                        End If
                                    ElseIf j = 3 Then
                                        If OffenseLocation(15) = 0 Then
                                            OffenseLocation(15) = i
                                            PlayerHasBeenSet = True
                                        End If
                                    ElseIf j = 4 Then
                                        If OffenseLocation(8) = 0 Then
                                            OffenseLocation(8) = i
                                            PlayerHasBeenSet = True
                                        End If
                                    ElseIf j = 5 Then
                                        If OffenseLocation(9) = 0 Then
                                            OffenseLocation(9) = i
                                            PlayerHasBeenSet = True
                                        End If
                                    End If
                                End While
                            ElseIf ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk + OnCourt(GameStatus.Possession, i).Rating_PrefJumper Then
                                While (Not PlayerHasBeenSet)
                                    j = Int(6 * Rnd()) + 6
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            ElseIf ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk + OnCourt(GameStatus.Possession, i).Rating_PrefJumper + OnCourt(GameStatus.Possession, i).Rating_PrefDrive Then
                                While (Not PlayerHasBeenSet)
                                    j = Int(8 * Rnd()) + 2
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            Else
                                While (Not PlayerHasBeenSet)
                                    ' Last bracket: Int(5 * Rnd()) + 1 draws 1 to 5, but spot 1
                                    ' already holds the handler. Draws of 1 are always rejected,
                                    ' and the player settles on 2 to 5, of which at most three are
                                    ' taken.
                                    j = Int(5 * Rnd()) + 1
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            End If
                        End If
                    Next i
                Else
                    ' Later stages keep the handler on the spot carried in BallPosition from the
                    ' previous call. A PlayStage below 1 also lands here, but then the clearing
                    ' loop saved nothing and only the handler is placed.
                    OffenseLocation(BallPosition) = PlayerWithBall
                    For i = 1 To 5
                        'Default inside defense
                        If i <> PlayerWithBall Then
                            ' The roll is drawn afresh at each stage and is not pinned late in the
                            ' game as it is at stage 1, so a player can change bracket between
                            ' stages. The bracket only defines which spots count as acceptable for
                            ' him this stage.
                            ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                            PlayerHasBeenSet = False
                            If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk Then
                                ' k looks up where this player stood last stage. A player whose
                                ' number is not in the saved layout matches no k and is left off
                                ' the board for this stage.
                                For k = 1 To 16
                                    If TempPlayerLocation(k) = i Then
                                        If k = 8 Or k = 9 Or k = 12 Or k = 13 Or k = 15 Then 'if they were underneath, leave them be
                                            ' Keeping the old spot needs no emptiness check. The
                                            ' saved layout reserves it for him, because players
                                            ' who move are barred from any spot still listed in
                                            ' TempPlayerLocation.
                                            OffenseLocation(k) = i
                                        Else 'bring back inside
                                            ' The move uses the same 12, 13, 15, 8, 9 order as
                                            ' stage 1, but a spot qualifies only when it is empty
                                            ' now and was empty last stage. A player handled later
                                            ' in the loop may still keep his old spot there.
                                            j = 0
                                            While (Not PlayerHasBeenSet)
                                                j = j + 1
                                                If j = 1 Then
                                                    If (OffenseLocation(12) = 0) And (TempPlayerLocation(12) = 0) Then
                                                        OffenseLocation(12) = i
                                                        ' Wiping every entry with this player's number frees
                                                        ' the spot he left, so players handled after him may
                                                        ' claim it. Without the wipe, that spot would stay
                                                        ' blocked for the rest of the pass.
                                                        For Coach_Knowledge = 1 To 16
                                                            If TempPlayerLocation(Coach_Knowledge) = i Then
                                                                TempPlayerLocation(Coach_Knowledge) = 0
                                                            End If
                                                        Next Coach_Knowledge
                                                        PlayerHasBeenSet = True
                                                    End If
                                                ElseIf j = 2 Then
                                                    If (OffenseLocation(13) = 0) And (TempPlayerLocation(13) = 0) Then
                                                        OffenseLocation(13) = i
                                                        For Coach_Knowledge = 1 To 16
                                                            If TempPlayerLocation(Coach_Knowledge) = i Then
                                                                TempPlayerLocation(Coach_Knowledge) = 0
                                                            End If
                                                        Next Coach_Knowledge
                                                        PlayerHasBeenSet = True
                                                    End If
                                                ElseIf j = 3 Then
                                                    If (OffenseLocation(15) = 0) And (TempPlayerLocation(15) = 0) Then
                                                        OffenseLocation(15) = i
                                                        For Coach_Knowledge = 1 To 16
                                                            If TempPlayerLocation(Coach_Knowledge) = i Then
                                                                TempPlayerLocation(Coach_Knowledge) = 0
                                                            End If
                                                        Next Coach_Knowledge
                                                        PlayerHasBeenSet = True
                                                    End If
                                                ElseIf j = 4 Then
                                                    If (OffenseLocation(8) = 0) And (TempPlayerLocation(8) = 0) Then
                                                        OffenseLocation(8) = i
                                                        For Coach_Knowledge = 1 To 16
                                                            If TempPlayerLocation(Coach_Knowledge) = i Then
                                                                TempPlayerLocation(Coach_Knowledge) = 0
                                                            End If
                                                        Next Coach_Knowledge
                                                        PlayerHasBeenSet = True
                                                    End If
                                                ElseIf j = 5 Then
                                                    If (OffenseLocation(9) = 0) And (TempPlayerLocation(9) = 0) Then
                                                        OffenseLocation(9) = i
                                                        For Coach_Knowledge = 1 To 16
                                                            If TempPlayerLocation(Coach_Knowledge) = i Then
                                                                TempPlayerLocation(Coach_Knowledge) = 0
                                                            End If
                                                        Next Coach_Knowledge
                                                        PlayerHasBeenSet = True
                                                    End If
                                                End If
                                            End While
                                        End If
                                        ' Setting k to 16 makes Next k step it to 17 and end the
                                        ' scan, so only the player's first saved spot is acted on.
                                        k = 16
                                    End If
                                Next k
                            ElseIf ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk + OnCourt(GameStatus.Possession, i).Rating_PrefJumper Then
                                For k = 1 To 16
                                    If TempPlayerLocation(k) = i Then
                                        ' Jumper bracket: a player already on 6 to 11 stays.
                                        ' Anyone else redraws 6 to 11 under the same empty-now and
                                        ' empty-before test used for the inside spots.
                                        If k >= 6 And k <= 11 Then
                                            OffenseLocation(k) = i
                                        Else
                                            While (Not PlayerHasBeenSet)
                                                j = Int(6 * Rnd()) + 6
                                                If OffenseLocation(j) = 0 And (TempPlayerLocation(j) = 0) Then
                                                    OffenseLocation(j) = i
                                                    ' This is the same wipe as in the inside search and
                                                    ' releases the spot he left to players handled after
                                                    ' him.
                                                    For Coach_Knowledge = 1 To 16
                                                        If TempPlayerLocation(Coach_Knowledge) = i Then
                                                            TempPlayerLocation(Coach_Knowledge) = 0
                                                        End If
                                                    Next Coach_Knowledge
                                                    PlayerHasBeenSet = True
                                                End If
                                            End While
                                        End If
                                        k = 16
                                    End If
                                Next k
                            ElseIf ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk + OnCourt(GameStatus.Possession, i).Rating_PrefJumper + OnCourt(GameStatus.Possession, i).Rating_PrefDrive Then
                                For k = 1 To 16
                                    If TempPlayerLocation(k) = i Then
                                        ' Drive bracket: 2 to 9 is both the range a player may
                                        ' stay in and, through Int(8 * Rnd()) + 2, the redraw
                                        ' range. A player on 6 to 9 from the jumper bracket who
                                        ' rolls into this bracket therefore does not move.
                                        If k >= 2 And k <= 9 Then
                                            OffenseLocation(k) = i
                                        Else
                                            While (Not PlayerHasBeenSet)
                                                j = Int(8 * Rnd()) + 2
                                                If OffenseLocation(j) = 0 And (TempPlayerLocation(j) = 0) Then
                                                    OffenseLocation(j) = i
                                                    For Coach_Knowledge = 1 To 16
                                                        If TempPlayerLocation(Coach_Knowledge) = i Then
                                                            TempPlayerLocation(Coach_Knowledge) = 0
                                                        End If
                                                    Next Coach_Knowledge
                                                    PlayerHasBeenSet = True
                                                End If
                                            End While
                                        End If
                                        k = 16
                                    End If
                                Next k
                            Else
                                For k = 1 To 16
                                    If TempPlayerLocation(k) = i Then
                                        ' The last bracket keeps players already on 1 to 5. The
                                        ' handler's spot is filled in OffenseLocation, so a redraw
                                        ' cannot land on it.
                                        If k >= 1 And k <= 5 Then
                                            OffenseLocation(k) = i
                                        Else
                                            While (Not PlayerHasBeenSet)
                                                ' Int(5 * Rnd()) + 1 draws 1 to 5 and repeats until
                                                ' a spot is empty both now and in the saved layout.
                                                j = Int(5 * Rnd()) + 1
                                                If OffenseLocation(j) = 0 And (TempPlayerLocation(j) = 0) Then
                                                    OffenseLocation(j) = i
                                                    For Coach_Knowledge = 1 To 16
                                                        If TempPlayerLocation(Coach_Knowledge) = i Then
                                                            TempPlayerLocation(Coach_Knowledge) = 0
                                                        End If
                                                    Next Coach_Knowledge
                                                    PlayerHasBeenSet = True
                                                End If
                                            End While
                                        End If
                                        k = 16
                                    End If
                                Next k
                            End If
                        End If
                    Next i
                End If

            ' Spread and the other table-driven sets write player numbers onto fixed spots per
            ' PlayVersion and PlayStage and ignore PlayerWithBall. The ball's spot is derived
            ' afterwards from wherever the handler was put; in version 1 stage 2, a ball held by
            ' player 3 gives BallPosition 15.
            Case 1 'SPREAD
                ' Stage 1 is the same in all four versions, with players 1 to 5 on spots 1, 8, 9,
                ' 12 and 13; the versions differ from stage 2 on.
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(15) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage >= 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(15) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage >= 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(7) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage >= 3 Then
                        ' Version 3's final layout moves players 4 and 5 to 14 and 12; it is the
                        ' only Spread layout that does not put player 5 on 13.
                        OffenseLocation(1) = 1
                        OffenseLocation(6) = 2
                        OffenseLocation(7) = 3
                        OffenseLocation(14) = 4
                        OffenseLocation(12) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(15) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage >= 3 Then
                        ' Version 4's final stage takes player 1 off spot 1 and puts him on 11, so
                        ' if he has the ball BallPosition becomes 11.
                        OffenseLocation(11) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    End If
                End If

            ' Michigan lists stages 1 to 5 only. A stage of 6 or higher, or a PlayVersion outside
            ' 1 to 4, matches nothing and leaves the offense empty after the clearing loop.
            Case 2 'MICHIGAN
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 2 Then
                        ' Player 1 moves from 1 to 4 at stage 2, so if he holds the ball
                        ' BallPosition follows to 4 and the zone defenses below use their spot-4
                        ' layouts.
                        OffenseLocation(4) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(10) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(11) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(10) = 4
                        OffenseLocation(5) = 5
                    ElseIf PlayStage = 4 Then
                        ' Stage 4 sends player 1 to 13. Spot 13 has no layout of its own in the
                        ' Lions, Hawks or Knicks zones, so with him on the ball those fall to
                        ' their odd-spot layout, and Tigers restores its snapshot.
                        OffenseLocation(13) = 1
                        OffenseLocation(11) = 2
                        OffenseLocation(10) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(5) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(10) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(12) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(11) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(13) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(11) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(4) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        ' Version 3 puts player 1 on 12 at stages 2 and 3 and keeps player 4 on
                        ' spot 1 from stage 2 through stage 4.
                        OffenseLocation(12) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(12) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(4) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 2 Then
                        ' Version 4 moves player 1 to 13 and player 3 to spot 1 for stages 2 and
                        ' 3, then moves player 1 to 3 at stage 4.
                        OffenseLocation(13) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(13) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(13) = 5
                    End If
                End If

            Case 3 'TRIPLE THREAT

                ' Triple Threat versions 1 and 2 list five stages and stop, while versions 3 and 4
                ' give stage 4 and above one final layout. Only versions 1 and 2 can leave the
                ' offense empty on a long play.
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        ' Player 1 opens on spot 3 here, not on 1; if he holds the ball,
                        ' BallPosition becomes 3.
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(7) = 4
                        OffenseLocation(14) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(15) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(6) = 4
                        OffenseLocation(14) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(6) = 4
                        OffenseLocation(14) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(15) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(7) = 4
                        OffenseLocation(14) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(7) = 4
                        OffenseLocation(14) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(7) = 5
                    ElseIf PlayStage >= 4 Then
                        ' Differs from stage 3 only in player 2, who moves from 3 to 15.
                        OffenseLocation(2) = 1
                        OffenseLocation(15) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(7) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(6) = 4
                        OffenseLocation(14) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(6) = 5
                    ElseIf PlayStage >= 4 Then
                        ' Only player 3 differs from stage 3, moving from 2 to 15.
                        OffenseLocation(3) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(15) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(6) = 5
                    End If
                End If

            Case 4 'HORNS
                ' Horns versions 2 and 4 have a sixth stage that versions 1 and 3 lack, so stage 6
                ' under versions 1 and 3 leaves the offense empty.
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 2 Then
                        ' Stages 1 and 2 differ only in player 4, who moves from 12 to 2.
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(12) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(10) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(8) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(10) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(11) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(11) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(9) = 4
                        OffenseLocation(2) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(10) = 4
                        OffenseLocation(2) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(10) = 4
                        OffenseLocation(2) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(12) = 1
                        OffenseLocation(11) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(11) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(9) = 5
                        '12/14 update
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(10) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(8) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 2 Then
                        ' As in version 1, the first two stages differ in player 4 alone, here
                        ' moving from 13 to 3.
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(8) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(13) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(11) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(9) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(11) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(10) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(10) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(8) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(9) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(13) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(8) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(11) = 5
                    End If
                End If


            Case 5 'WHEEL
                ' Wheel versions 1 and 2 run six stages and versions 3 and 4 run seven. None has a
                ' catch-all stage, so later stages leave the offense empty.
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(13) = 5
                        '12/14 update
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(12) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    ' Version 2 reuses version 1's layouts in another order. Its stages 2 and 3
                    ' equal version 1's stages 5 and 6, and its stages 5 and 6 equal version 1's
                    ' stages 2 and 3, so an edit to one of these layouts may need the same edit in
                    ' its twin.
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(13) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(13) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(7) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(7) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 7 Then
                        ' The last stage of version 3 puts player 1 on 13, so with the ball he
                        ' moves BallPosition there.
                        OffenseLocation(13) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(6) = 4
                        OffenseLocation(11) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(6) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(13) = 5
                        '1/10
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(6) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 7 Then
                        ' The last stage of version 4 puts player 1 on 12.
                        OffenseLocation(12) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(7) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(10) = 5
                    End If
                End If

                '12/14 update: new NO SET set
            Case 6
                ' Every version of this set opens with players 1 to 5 on spots 1, 3, 2, 13 and 12,
                ' and versions 3 and 4 return to that layout at stage 6. In versions 1 and 2,
                ' stages 3 and 4 share one layout, so the board holds still for a stage.
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 5 Then
                        ' Stage 5 moves players 4 and 5 off 13 and 12 to 11 and 15.
                        OffenseLocation(2) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(15) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(12) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(15) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(10) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(6) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(7) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(10) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(4) = 3
                        OffenseLocation(14) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(14) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    End If
                End If


            Case 7 ' 4-1
                ' Versions 1 and 2 of 4-1 open with the same layout as the set above. Versions 3
                ' and 4 open with players 1 to 5 on 1, 10, 3, 2 and 11, and all four versions list
                ' six stages.
                If PlayVersion = 1 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 3 Then
                        ' Stage 3 differs from stage 2 only in player 2, who leaves 12 for 6.
                        OffenseLocation(3) = 1
                        OffenseLocation(6) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(1) = 4
                        OffenseLocation(4) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(6) = 4
                        OffenseLocation(2) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(3) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(2) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(2) = 5
                    End If
                ElseIf PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 3 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(7) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(7) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(12) = 2
                        OffenseLocation(1) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(5) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(13) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(5) = 5
                    End If
                ElseIf PlayVersion = 3 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(13) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(10) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 3 Then
                        ' Differs from stage 2 only in player 3, who moves from 3 to 9.
                        OffenseLocation(13) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(10) = 4
                        OffenseLocation(1) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(9) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(10) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(13) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(11) = 5
                    End If
                ElseIf PlayVersion = 4 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(11) = 5
                    ElseIf PlayStage = 2 Then
                        OffenseLocation(12) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(11) = 3
                        OffenseLocation(2) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 3 Then
                        ' Differs from stage 2 only in player 4, who moves from 2 to 8.
                        OffenseLocation(12) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(11) = 3
                        OffenseLocation(8) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 4 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(12) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(10) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(3) = 5
                    ElseIf PlayStage = 6 Then
                        OffenseLocation(12) = 1
                        OffenseLocation(1) = 2
                        OffenseLocation(2) = 3
                        OffenseLocation(3) = 4
                        OffenseLocation(10) = 5
                    End If
                End If

            Case 8 'Weave
                ' Drawn once for the whole case and compared with a PrefPerim rating in at most
                ' one branch per call.
                ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                ' After stage 1, the layout is chosen by BallPosition. It still holds the spot
                ' found by the previous call because the clearing loop leaves it alone, and the
                ' handler's new spot is derived again after the Select.
                If PlayVersion = 1 Or PlayVersion = 2 Then
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 2 Then
                        OffenseLocation(2) = 1
                        ' Player 2 goes to 4 when the roll is at most his PrefPerim plus 20, and
                        ' to 8 otherwise. PrefPerim 50 gives rolls 1 to 70, a 70 percent chance,
                        ' and PrefPerim 80 or more sends him to 4 on every roll.
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 2).Rating_PrefPerim + 20 Then
                            OffenseLocation(4) = 2
                        Else
                            OffenseLocation(8) = 2
                        End If
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(10) = 5
                    ElseIf BallPosition = 3 Then
                        OffenseLocation(2) = 1
                        ' Mirrors the spot-2 branch: the same roll and player 2's PrefPerim plus
                        ' 20 choose between 5 and 9.
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 2).Rating_PrefPerim + 20 Then
                            OffenseLocation(5) = 2
                        Else
                            OffenseLocation(9) = 2
                        End If
                        OffenseLocation(3) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 4 Or BallPosition = 8 Or BallPosition = 10 Then
                        OffenseLocation(2) = 1
                        If BallPosition = 4 Or BallPosition = 10 Then
                            OffenseLocation(4) = 2
                        ElseIf BallPosition = 8 Then
                            OffenseLocation(8) = 2
                        End If
                        OffenseLocation(13) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(10) = 5
                    ElseIf BallPosition = 5 Or BallPosition = 9 Or BallPosition = 11 Then
                        OffenseLocation(12) = 1
                        If BallPosition = 5 Or BallPosition = 11 Then
                            OffenseLocation(5) = 2
                        ElseIf BallPosition = 9 Then
                            OffenseLocation(9) = 2
                        End If
                        OffenseLocation(3) = 3
                        OffenseLocation(11) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 12 Then
                        If PlayerWithBall = 1 Then
                            OffenseLocation(12) = 1
                            OffenseLocation(1) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(11) = 4
                            OffenseLocation(13) = 5
                        ElseIf PlayerWithBall = 2 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(12) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(11) = 4
                            OffenseLocation(13) = 5
                        ElseIf PlayerWithBall = 4 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(4) = 2
                            OffenseLocation(13) = 3
                            OffenseLocation(12) = 4
                            OffenseLocation(10) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(4) = 2
                            OffenseLocation(13) = 3
                            ' Players 4 and 5 swap spots 10 and 12 relative to the player-4
                            ' layout, so whichever of them holds the ball stays on 12.
                            OffenseLocation(12) = 5
                            OffenseLocation(10) = 4
                        End If
                    ElseIf BallPosition = 13 Then
                        ' With the ball on 13, only players 3 and 5 are listed, and each listed
                        ' layout puts the holder on 13.
                        If PlayerWithBall = 3 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(4) = 2
                            OffenseLocation(13) = 3
                            OffenseLocation(12) = 4
                            OffenseLocation(10) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(12) = 1
                            OffenseLocation(5) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(11) = 4
                            OffenseLocation(13) = 5
                        End If
                    Else
                        ' Ball spots with no layout (1, 6, 7 and 14 to 16 after stage 1) keep the
                        ' handler where he is and send everyone else to a home spot by number: 1
                        ' to 2, 2 to 4, 3 to 3, 4 to 12, 5 to 13. Each home spot has its own
                        ' branch above, so none equals the ball spot here and the handler is never
                        ' overwritten.
                        OffenseLocation(BallPosition) = PlayerWithBall
                        For i = 1 To 5
                            If PlayerWithBall <> i Then
                                If i = 1 Then
                                    OffenseLocation(2) = i
                                ElseIf i = 2 Then
                                    OffenseLocation(4) = i
                                ElseIf i = 3 Then
                                    OffenseLocation(3) = i
                                ElseIf i = 4 Then
                                    OffenseLocation(12) = i
                                ElseIf i = 5 Then
                                    OffenseLocation(13) = i
                                End If
                            End If
                        Next i
                    End If
                ElseIf PlayVersion = 3 Or PlayVersion = 4 Then
                    ' Versions 3 and 4 open with players 1 to 5 on 1, 3, 13, 12 and 14, then
                    ' follow the ball as versions 1 and 2 do, but with their own layouts.
                    If PlayStage = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 2 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(13) = 3
                        ' Here player 4's own PrefPerim is the threshold, with no +20, so
                        ' PrefPerim 50 sends him to 4 on rolls 1 to 50 and to 8 otherwise.
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 4).Rating_PrefPerim Then
                            OffenseLocation(4) = 4
                        Else
                            OffenseLocation(8) = 4
                        End If
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 3 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        ' Player 3's PrefPerim alone chooses spot 5 over spot 9 when the ball is
                        ' on 3.
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 3).Rating_PrefPerim Then
                            OffenseLocation(5) = 3
                        Else
                            OffenseLocation(9) = 3
                        End If
                        OffenseLocation(12) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 4 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 5 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(5) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 8 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(8) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 9 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(9) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 12 Then
                        ' Only players 4 and 5 are listed for the ball on 12, and in both layouts
                        ' the holder is the one placed on 12.
                        If PlayerWithBall = 4 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(3) = 2
                            OffenseLocation(5) = 3
                            OffenseLocation(12) = 4
                            OffenseLocation(13) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(3) = 2
                            OffenseLocation(13) = 3
                            OffenseLocation(4) = 4
                            OffenseLocation(12) = 5
                        End If
                    ElseIf BallPosition = 13 Then
                        If PlayerWithBall = 3 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(3) = 2
                            OffenseLocation(13) = 3
                            OffenseLocation(4) = 4
                            OffenseLocation(12) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(2) = 1
                            OffenseLocation(3) = 2
                            OffenseLocation(5) = 3
                            OffenseLocation(12) = 4
                            OffenseLocation(13) = 5
                        End If
                    ElseIf BallPosition = 14 Then
                        OffenseLocation(2) = 1
                        OffenseLocation(3) = 2
                        OffenseLocation(13) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(14) = 5
                    Else
                        ' Fallback for unlisted ball spots (1, 6, 7, 10, 11, 15 and 16 after stage
                        ' 1). It uses the same home spots as versions 1 and 2, all of which have
                        ' branches above, so the handler's spot is not reused.
                        OffenseLocation(BallPosition) = PlayerWithBall
                        For i = 1 To 5
                            If PlayerWithBall <> i Then
                                If i = 1 Then
                                    OffenseLocation(2) = i
                                ElseIf i = 2 Then
                                    OffenseLocation(4) = i
                                ElseIf i = 3 Then
                                    OffenseLocation(3) = i
                                ElseIf i = 4 Then
                                    OffenseLocation(12) = i
                                ElseIf i = 5 Then
                                    OffenseLocation(13) = i
                                End If
                            End If
                        Next i
                    End If
                End If

            Case 9 'Rocker
                ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                ' Rocker picks its layout from BallPosition alone and has no separate stage-1
                ' check, so even the first stage follows the ball spot carried in from the
                ' previous call.
                If PlayVersion = 1 Or PlayVersion = 2 Then
                    If BallPosition = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(7) = 3

                        ' Player 4's PrefPerim, with no bonus, decides between 4 and 8 when the
                        ' ball is on 2. In the ball-on-3 branch, the same player and roll decide
                        ' between 5 and 9.
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 4).Rating_PrefPerim Then
                            OffenseLocation(4) = 4
                        Else
                            OffenseLocation(8) = 4
                        End If
                        OffenseLocation(10) = 5
                    ElseIf BallPosition = 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(6) = 2
                        OffenseLocation(3) = 3
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 4).Rating_PrefPerim Then
                            OffenseLocation(5) = 4
                        Else
                            OffenseLocation(9) = 4
                        End If
                        OffenseLocation(11) = 5
                    ElseIf BallPosition = 4 Or BallPosition = 12 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(10) = 3
                        OffenseLocation(4) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(11) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(5) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 6 Or BallPosition = 9 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(6) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(9) = 4
                        OffenseLocation(11) = 5
                    ElseIf BallPosition = 7 Or BallPosition = 8 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(7) = 3
                        OffenseLocation(8) = 4
                        OffenseLocation(10) = 5
                    ElseIf BallPosition = 10 Then
                        ' With the ball on 10, player 3's layout matches the ball-on-4 layout and
                        ' player 5's matches ball on 7 or 8. Both leave the holder on 10.
                        If PlayerWithBall = 3 Then
                            OffenseLocation(1) = 1
                            OffenseLocation(2) = 2
                            OffenseLocation(10) = 3
                            OffenseLocation(4) = 4
                            OffenseLocation(12) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(1) = 1
                            OffenseLocation(2) = 2
                            OffenseLocation(7) = 3
                            OffenseLocation(8) = 4
                            OffenseLocation(10) = 5
                        End If
                    ElseIf BallPosition = 11 Then
                        ' The ball on 11 mirrors this. Player 2 holding it gives the ball-on-5
                        ' layout and player 5 the ball-on-6-or-9 layout, each leaving the holder
                        ' on 11.
                        If PlayerWithBall = 2 Then
                            OffenseLocation(1) = 1
                            OffenseLocation(11) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(5) = 4
                            OffenseLocation(13) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(1) = 1
                            OffenseLocation(6) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(9) = 4
                            OffenseLocation(11) = 5
                        End If
                    ElseIf BallPosition = 13 Then
                        ' With the ball on 13, player 4 gets the ball-on-1 layout and player 5 the
                        ' ball-on-5 layout, and both put the holder on 13.
                        If PlayerWithBall = 4 Then
                            OffenseLocation(1) = 1
                            OffenseLocation(2) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(13) = 4
                            OffenseLocation(14) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(1) = 1
                            OffenseLocation(11) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(5) = 4
                            OffenseLocation(13) = 5
                        End If
                    ElseIf BallPosition = 14 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    Else
                        ' Reached only for ball spots outside 1 to 14. The home spots 1, 2, 3, 13
                        ' and 14 each have their own branch above, so none collides with the
                        ' handler.
                        OffenseLocation(BallPosition) = PlayerWithBall
                        For i = 1 To 5
                            If PlayerWithBall <> i Then
                                If i = 1 Then
                                    OffenseLocation(1) = i
                                ElseIf i = 2 Then
                                    OffenseLocation(2) = i
                                ElseIf i = 3 Then
                                    OffenseLocation(3) = i
                                ElseIf i = 4 Then
                                    OffenseLocation(13) = i
                                ElseIf i = 5 Then
                                    OffenseLocation(14) = i
                                End If
                            End If
                        Next i
                    End If
                ElseIf PlayVersion = 3 Or PlayVersion = 4 Then
                    ' Versions 3 and 4 use the opening layout whenever the ball is on 1, 12 or 13.
                    If BallPosition = 1 Or BallPosition = 12 Or BallPosition = 13 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 2 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(14) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 3 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(14) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 14 Then
                        ' Players 1 and 4 are fixed on 1 and 13. Of players 2, 3 and 5, the holder
                        ' takes 14, and player 5 drops to 12 when he is not holding. If player 1
                        ' or 4 has the ball, only those two are placed.
                        OffenseLocation(1) = 1
                        If PlayerWithBall = 2 Then
                            OffenseLocation(14) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(12) = 5
                        ElseIf PlayerWithBall = 3 Then
                            OffenseLocation(2) = 2
                            OffenseLocation(14) = 3
                            OffenseLocation(12) = 5
                        ElseIf PlayerWithBall = 5 Then
                            OffenseLocation(2) = 2
                            OffenseLocation(3) = 3
                            OffenseLocation(14) = 5
                        End If
                        ' Placed after the inner If, so it applies whichever holder matched and
                        ' also when none did.
                        OffenseLocation(13) = 4
                    Else
                        ' Fallback for the ball on 4 to 11, 15 or 16, whose home spots all have
                        ' branches above.
                        OffenseLocation(BallPosition) = PlayerWithBall
                        For i = 1 To 5
                            If PlayerWithBall <> i Then
                                If i = 1 Then
                                    OffenseLocation(1) = i
                                ElseIf i = 2 Then
                                    OffenseLocation(2) = i
                                ElseIf i = 3 Then
                                    OffenseLocation(3) = i
                                ElseIf i = 4 Then
                                    OffenseLocation(13) = i
                                ElseIf i = 5 Then
                                    OffenseLocation(14) = i
                                End If
                            End If
                        Next i
                    End If
                End If

            Case 10 'FLOSTER
                ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                If PlayVersion = 1 Or PlayVersion = 2 Then
                    If BallPosition = 1 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 2 Or BallPosition = 12 Then
                        OffenseLocation(2) = 1
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 2).Rating_PrefPerim + 20 Then
                            OffenseLocation(4) = 2
                        Else
                            OffenseLocation(8) = 2
                        End If
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 3 Or BallPosition = 13 Then
                        OffenseLocation(2) = 1
                        If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, 2).Rating_PrefPerim + 20 Then
                            OffenseLocation(5) = 2
                        Else
                            OffenseLocation(9) = 2
                        End If
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 4 Then
                        ' For the ball on 4, 5, 8 or 9, the layouts differ only in player 2, who
                        ' stands on the ball spot itself.
                        OffenseLocation(1) = 1
                        OffenseLocation(4) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 5 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(5) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 8 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(8) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    ElseIf BallPosition = 9 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(9) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(12) = 4
                        OffenseLocation(13) = 5
                    Else
                        ' Fallback for the ball on 6, 7, 10, 11 or 14 to 16. The home spots 1, 2,
                        ' 3, 12 and 13 all have branches above.
                        OffenseLocation(BallPosition) = PlayerWithBall
                        For i = 1 To 5
                            If PlayerWithBall <> i Then
                                If i = 1 Then
                                    OffenseLocation(1) = i
                                ElseIf i = 2 Then
                                    OffenseLocation(2) = i
                                ElseIf i = 3 Then
                                    OffenseLocation(3) = i
                                ElseIf i = 4 Then
                                    OffenseLocation(12) = i
                                ElseIf i = 5 Then
                                    OffenseLocation(13) = i
                                End If
                            End If
                        Next i
                    End If
                ElseIf PlayVersion = 3 Or PlayVersion = 4 Then
                    ' In versions 3 and 4, player 1 follows the ball: on 2 or 12 he goes to 4, on
                    ' 3 or 13 to 5, and on 4 or 5 he takes that spot. If he holds the ball on 2,
                    ' the final scan moves BallPosition to 4.
                    If BallPosition = 1 Or BallPosition = 14 Then
                        OffenseLocation(1) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 2 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 3 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(14) = 5
                    ElseIf BallPosition = 4 Then
                        OffenseLocation(4) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 5 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 12 Then
                        ' Repeats the ball-on-4 layout; the ball on 13 likewise repeats the
                        ' ball-on-5 layout.
                        OffenseLocation(4) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    ElseIf BallPosition = 13 Then
                        OffenseLocation(5) = 1
                        OffenseLocation(2) = 2
                        OffenseLocation(3) = 3
                        OffenseLocation(13) = 4
                        OffenseLocation(12) = 5
                    Else
                        ' Fallback for the ball on 6 to 11, 15 or 16.
                        OffenseLocation(BallPosition) = PlayerWithBall
                        For i = 1 To 5
                            If PlayerWithBall <> i Then
                                If i = 1 Then
                                    OffenseLocation(1) = i
                                ElseIf i = 2 Then
                                    OffenseLocation(2) = i
                                ElseIf i = 3 Then
                                    OffenseLocation(3) = i
                                ElseIf i = 4 Then
                                    OffenseLocation(12) = i
                                ElseIf i = 5 Then
                                    OffenseLocation(13) = i
                                End If
                            End If
                        Next i
                    End If
                End If

            Case 11
                'Note on OffenseSet 11-13: these situations are ONLY possible if both teams have same formation
                If PlayStage <> 2 Then
                    ' Stage 2 is skipped, so the layout kept by the clearing loop stands.
                    ' Otherwise the player whose PlayerID equals the team's PlayerCalled(1) goes
                    ' to spot 1. The PlayerCalled(2) player is placed next, before the rest, so
                    ' his draw sees only spot 1 taken.
                    For i = 1 To 5
                        If OnCourt(GameStatus.Possession, i).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(1) Then 'SG
                            OffenseLocation(1) = i
                        End If
                    Next i
                    For i = 1 To 5
                        If OnCourt(GameStatus.Possession, i).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(2) Then 'SF
                            ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                            PlayerHasBeenSet = False
                            ' Post plus dunk: a draw of 1 to 5 is mapped onto 8, 9, 12, 13 and 15,
                            ' so each of those spots is equally likely. Unlike the unbalanced
                            ' line, there is no fixed order of tries.
                            If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk Then
                                While (Not PlayerHasBeenSet)
                                    j = Int(5 * Rnd()) + 1
                                    If j = 1 Then
                                        j = 8
                                    ElseIf j = 2 Then
                                        j = 9
                                    ElseIf j = 3 Then
                                        j = 12
                                    ElseIf j = 4 Then
                                        j = 13
                                    ElseIf j = 5 Then
                                        j = 15
                                    End If
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            ElseIf ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk + OnCourt(GameStatus.Possession, i).Rating_PrefJumper + OnCourt(GameStatus.Possession, i).Rating_PrefDrive Then
                                While (Not PlayerHasBeenSet)
                                    j = Int(5 * Rnd()) + 1
                                    If j = 1 Then
                                        j = 6
                                    ElseIf j = 2 Then
                                        j = 7
                                    ElseIf j = 3 Then
                                        j = 10
                                    ElseIf j = 4 Then
                                        j = 11
                                    ElseIf j = 5 Then
                                        j = 14
                                    End If
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            Else
                                While (Not PlayerHasBeenSet)
                                    j = Int(4 * Rnd()) + 2
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            End If
                        End If
                    Next i
                    For i = 1 To 5
                        ' Everyone matching neither called ID is placed last, in player order, so
                        ' the two called players get first choice of spots.
                        If OnCourt(GameStatus.Possession, i).PlayerID <> GameTeams(GameStatus.Possession).PlayerCalled(1) And OnCourt(GameStatus.Possession, i).PlayerID <> GameTeams(GameStatus.Possession).PlayerCalled(2) Then 'PG,PF,C
                            ChanceToDefendPlayer = Int(Rnd() * 100) + 1
                            PlayerHasBeenSet = False
                            If ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk Then
                                While (Not PlayerHasBeenSet)
                                    ' Int(7 * Rnd()) + 8 gives 8 to 14, a wider set than the
                                    ' called player's inside spots that also includes the 10, 11
                                    ' and 14 of his middle bracket.
                                    j = Int(7 * Rnd()) + 8
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            ElseIf ChanceToDefendPlayer <= OnCourt(GameStatus.Possession, i).Rating_PrefPost + OnCourt(GameStatus.Possession, i).Rating_PrefDunk + OnCourt(GameStatus.Possession, i).Rating_PrefJumper + OnCourt(GameStatus.Possession, i).Rating_PrefDrive Then
                                While (Not PlayerHasBeenSet)
                                    ' The middle bracket draws 2 to 9 and the last draws 2 to 5,
                                    ' so no draw in this set reaches spot 1, which stays with the
                                    ' PlayerCalled(1) player.
                                    j = Int(8 * Rnd()) + 2
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            Else
                                While (Not PlayerHasBeenSet)
                                    j = Int(4 * Rnd()) + 2
                                    If OffenseLocation(j) = 0 Then
                                        OffenseLocation(j) = i
                                        PlayerHasBeenSet = True
                                    End If
                                End While
                            End If
                        End If
                    Next i
                End If
            Case 12
                If PlayStage <> 2 Then
                    ' The PlayerCalled(1) player goes to 6 and the PlayerCalled(2) player to 10.
                    For i = 1 To 5
                        If OnCourt(GameStatus.Possession, i).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(1) Then 'SG
                            OffenseLocation(6) = i
                            ' This value survives only when PlayerWithBall is on no spot.
                            ' Otherwise the scan after the Select replaces it with the handler's
                            ' spot, which is 6 when the handler is the PlayerCalled(1) player.
                            BallPosition = 6
                        End If
                        If OnCourt(GameStatus.Possession, i).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(2) Then 'SF
                            OffenseLocation(10) = i
                        End If
                    Next i
                    For i = 1 To 5
                        If OnCourt(GameStatus.Possession, i).PlayerID <> GameTeams(GameStatus.Possession).PlayerCalled(1) And OnCourt(GameStatus.Possession, i).PlayerID <> GameTeams(GameStatus.Possession).PlayerCalled(2) Then 'PG,PF,C
                            ' The others take a home spot by player number (3, 5, 7, 11 or 13),
                            ' none of which is 6 or 10, so they cannot land on a called player. A
                            ' called player's own home spot stays empty.
                            If i = 1 Then
                                OffenseLocation(3) = 1
                            ElseIf i = 2 Then
                                OffenseLocation(5) = 2
                            ElseIf i = 3 Then
                                OffenseLocation(7) = 3
                            ElseIf i = 4 Then
                                OffenseLocation(11) = 4
                            ElseIf i = 5 Then
                                OffenseLocation(13) = 5
                            End If
                        End If
                    Next i
                End If
            Case 13 'PF/C
                If PlayStage <> 2 Then
                    For i = 1 To 5
                        If OnCourt(GameStatus.Possession, i).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(1) Then 'SG
                            OffenseLocation(1) = i
                        End If
                        If OnCourt(GameStatus.Possession, i).PlayerID = GameTeams(GameStatus.Possession).PlayerCalled(2) Then 'SF
                            ' Int(2 * Rnd()) + 2 is a coin flip between spots 2 and 3 for the
                            ' PlayerCalled(2) player.
                            j = Int(2 * Rnd()) + 2
                            OffenseLocation(j) = i
                        End If
                    Next i
                    For i = 1 To 5
                        If OnCourt(GameStatus.Possession, i).PlayerID <> GameTeams(GameStatus.Possession).PlayerCalled(1) And OnCourt(GameStatus.Possession, i).PlayerID <> GameTeams(GameStatus.Possession).PlayerCalled(2) Then 'PG,PF,C
                            ' Home spots here are 4, 5, 7, 14 and 13, which stay clear of the 1, 2
                            ' and 3 given to the called players.
                            If i = 1 Then
                                OffenseLocation(4) = 1
                            ElseIf i = 2 Then
                                OffenseLocation(5) = 2
                            ElseIf i = 3 Then
                                OffenseLocation(7) = 3
                            ElseIf i = 4 Then
                                OffenseLocation(14) = 4
                            ElseIf i = 5 Then
                                OffenseLocation(13) = 5
                            End If
                        End If
                    Next i
                End If

        End Select

        'update ballposition just in case it has changed!
        For i = 1 To 16
            ' The handler's spot is derived from the finished offense because the tables place
            ' players without regard to BallPosition. The scan keeps the last match, and when
            ' nothing matches BallPosition keeps its previous value. The zone defenses below read
            ' this result, so the scan must run before them.
            If PlayerWithBall = OffenseLocation(i) Then BallPosition = i
        Next i

        'if not a custom play, command default defense:
        If DefenseSet = 1 Then
            For i = 1 To 16
                ' Each occupied spot gets the DefendedBy value of the player standing there, so
                ' the defense mirrors the offense spot for spot. Empty spots are skipped because
                ' OnCourt is indexed by player number. GameStatus.OffenseLocation is the same
                ' array the OffenseLocation property returns.
                If GameStatus.OffenseLocation(i) > 0 Then GameStatus.DefenseLocation(i) = OnCourt(GameStatus.Possession, GameStatus.OffenseLocation(i)).DefendedBy
            Next i
            ' Called only for this set, after every defender has been placed.
            Call CheckForDefensePick()

        ElseIf DefenseSet = 2 Then 'Lions
            ' Lions zone, chosen by BallPosition: spots 1 to 5 each get their own layout, and
            ' every other spot uses one of two shared layouts by parity.
            If BallPosition = 1 Then
                DefenseLocation(11) = 1
                DefenseLocation(10) = 2
                DefenseLocation(13) = 3
                DefenseLocation(12) = 4
                DefenseLocation(15) = 5
            ElseIf BallPosition = 2 Then
                DefenseLocation(10) = 1
                DefenseLocation(2) = 2
                DefenseLocation(15) = 3
                DefenseLocation(8) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 3 Then
                DefenseLocation(3) = 1
                DefenseLocation(11) = 2
                DefenseLocation(9) = 3
                DefenseLocation(15) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition = 4 Then
                DefenseLocation(10) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(4) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 5 Then
                DefenseLocation(7) = 1
                DefenseLocation(11) = 2
                DefenseLocation(5) = 3
                DefenseLocation(15) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition Mod 2 <> 1 Then
                DefenseLocation(14) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(8) = 4
                DefenseLocation(12) = 5
            Else
                DefenseLocation(7) = 1
                DefenseLocation(14) = 2
                DefenseLocation(9) = 3
                DefenseLocation(15) = 4
                DefenseLocation(13) = 5
            End If
        ElseIf DefenseSet = 3 Then 'TIGERS
            ' Tigers has a layout for each of spots 1 to 11 and 14. With the ball on 12, 13, 15 or
            ' 16, it falls through to the restore below.
            If BallPosition = 1 Then
                DefenseLocation(1) = 1
                DefenseLocation(2) = 2
                DefenseLocation(3) = 3
                DefenseLocation(14) = 4
                DefenseLocation(15) = 5
            ElseIf BallPosition = 2 Then
                DefenseLocation(1) = 1
                DefenseLocation(2) = 2
                DefenseLocation(13) = 3
                DefenseLocation(10) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 3 Then
                DefenseLocation(1) = 1
                DefenseLocation(12) = 2
                DefenseLocation(3) = 3
                DefenseLocation(11) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition = 4 Then
                DefenseLocation(14) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(12) = 4
                DefenseLocation(4) = 5
            ElseIf BallPosition = 5 Then
                DefenseLocation(14) = 1
                DefenseLocation(15) = 2
                DefenseLocation(7) = 3
                DefenseLocation(13) = 4
                DefenseLocation(5) = 5
            ElseIf BallPosition = 6 Then
                DefenseLocation(1) = 1
                DefenseLocation(6) = 2
                DefenseLocation(7) = 3
                DefenseLocation(15) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 7 Then
                DefenseLocation(1) = 1
                DefenseLocation(6) = 2
                DefenseLocation(7) = 3
                DefenseLocation(15) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition = 8 Then
                DefenseLocation(14) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(12) = 4
                DefenseLocation(8) = 5
            ElseIf BallPosition = 9 Then
                DefenseLocation(14) = 1
                DefenseLocation(15) = 2
                DefenseLocation(7) = 3
                DefenseLocation(13) = 4
                DefenseLocation(9) = 5
            ElseIf BallPosition = 10 Then
                DefenseLocation(1) = 1
                DefenseLocation(2) = 2
                DefenseLocation(7) = 3
                DefenseLocation(10) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 11 Then
                DefenseLocation(1) = 1
                DefenseLocation(6) = 2
                DefenseLocation(3) = 3
                DefenseLocation(11) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition = 14 Then
                DefenseLocation(1) = 1
                DefenseLocation(6) = 2
                DefenseLocation(7) = 3
                DefenseLocation(14) = 4
                DefenseLocation(15) = 5
            Else
                For i = 1 To 16
                    ' Restores the snapshot taken before the clearing loop, so the defenders stand
                    ' where they were when this method was called. Reading DefenseLocation instead
                    ' would give back the zeros the loop wrote.
                    DefenseLocation(i) = OriginalDefLocations(i)
                Next i
            End If
        ElseIf DefenseSet = 4 Then 'Hawks
            ' Hawks uses the Lions scheme of five layouts of its own plus even and odd catch-alls.
            ' Defender 1 stays on spot 1 while the ball is on 1, 2 or 3.
            If BallPosition = 1 Then
                DefenseLocation(1) = 1
                DefenseLocation(10) = 2
                DefenseLocation(11) = 3
                DefenseLocation(12) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition = 2 Then
                DefenseLocation(1) = 1
                DefenseLocation(2) = 2
                DefenseLocation(14) = 3
                DefenseLocation(8) = 4
                DefenseLocation(15) = 5
            ElseIf BallPosition = 3 Then
                DefenseLocation(1) = 1
                DefenseLocation(14) = 2
                DefenseLocation(3) = 3
                DefenseLocation(15) = 4
                DefenseLocation(9) = 5
            ElseIf BallPosition = 4 Then
                DefenseLocation(10) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(4) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 5 Then
                DefenseLocation(11) = 1
                DefenseLocation(15) = 2
                DefenseLocation(7) = 3
                DefenseLocation(13) = 4
                DefenseLocation(5) = 5
            ElseIf BallPosition Mod 2 <> 1 Then
                ' The even catch-all puts defenders 1 to 5 on 14, 6, 15, 8 and 12, and the odd one
                ' on 14, 15, 7, 13 and 9.
                DefenseLocation(14) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(8) = 4
                DefenseLocation(12) = 5
            Else
                DefenseLocation(14) = 1
                DefenseLocation(15) = 2
                DefenseLocation(7) = 3
                DefenseLocation(13) = 4
                DefenseLocation(9) = 5
            End If
            'Flex3 changes:KNICKS
        ElseIf DefenseSet = 5 Then
            ' Knicks is Hawks with only defender 1 moved: to 14 for the ball on 1, to 10 for the
            ' ball on 2 or the even catch-all, and to 11 for the ball on 3 or the odd catch-all. A
            ' DefenseSet outside 1 to 5 matches no branch and leaves the defense as the clearing
            ' loop left it.
            If BallPosition = 1 Then
                DefenseLocation(14) = 1
                DefenseLocation(10) = 2
                DefenseLocation(11) = 3
                DefenseLocation(12) = 4
                DefenseLocation(13) = 5
            ElseIf BallPosition = 2 Then
                DefenseLocation(10) = 1
                DefenseLocation(2) = 2
                DefenseLocation(14) = 3
                DefenseLocation(8) = 4
                DefenseLocation(15) = 5
            ElseIf BallPosition = 3 Then
                DefenseLocation(11) = 1
                DefenseLocation(14) = 2
                DefenseLocation(3) = 3
                DefenseLocation(15) = 4
                DefenseLocation(9) = 5
            ElseIf BallPosition = 4 Then
                DefenseLocation(10) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(4) = 4
                DefenseLocation(12) = 5
            ElseIf BallPosition = 5 Then
                DefenseLocation(11) = 1
                DefenseLocation(15) = 2
                DefenseLocation(7) = 3
                DefenseLocation(13) = 4
                DefenseLocation(5) = 5
            ElseIf BallPosition Mod 2 <> 1 Then
                DefenseLocation(10) = 1
                DefenseLocation(6) = 2
                DefenseLocation(15) = 3
                DefenseLocation(8) = 4
                DefenseLocation(12) = 5
            Else
                DefenseLocation(11) = 1
                DefenseLocation(15) = 2
                DefenseLocation(7) = 3
                DefenseLocation(13) = 4
                DefenseLocation(9) = 5
            End If
        End If


    End Sub

    ' This piece names the state of the play it places without its structure: these are those
    ' fields of GameStatus and CurrentPlay.
    Private ReadOnly Property OffenseLocation() As Short()
        Get
            ' ReadOnly only stops the array reference from being replaced. The element assignments
            ' that make up most of Call_Set_Positions go to whatever array
            ' GameStatus.OffenseLocation yields, and the DefendedBy branch reads that array
            ' directly.
            Return GameStatus.OffenseLocation
        End Get
    End Property
    Private ReadOnly Property DefenseLocation() As Short()
        Get
            ' Source of the Array.Copy snapshot, which copies 17 elements and so needs indices 0
            ' to 16 present.
            Return GameStatus.DefenseLocation
        End Get
    End Property
    Private ReadOnly Property DefenseLocation2() As Short()
        Get
            ' In this method, its elements are touched only by the clearing loop of
            ' Call_Set_Positions.
            Return GameStatus.DefenseLocation2
        End Get
    End Property
    Private Property BallPosition() As Short
        Get
            ' Read on entry by the unbalanced line, weave, rocker and floster as the spot carried
            ' from the previous call, and after the Select by the zone defenses.
            Return GameStatus.BallPosition
        End Get
        Set(ByVal value As Short)
            ' Written by set 12 and by the ball-spot scan; the scan's value is the one the zones
            ' read.
            GameStatus.BallPosition = value
        End Set
    End Property
    Private Property PlayerWithBall() As Short
        Get
            ' The player number, 1 to 5, holding the ball. Placing the handler and the ball-spot
            ' scan both compare spot contents with it.
            Return GameStatus.PlayerWithBall
        End Get
        Set(ByVal value As Short)
            GameStatus.PlayerWithBall = value
        End Set
    End Property
    Private ReadOnly Property OffenseSet() As Short
        Get
            ' Selects both the clearing rule and the offense branch; values above 10 keep the
            ' board at stage 2.
            Return CurrentPlay.OffenseSet
        End Get
    End Property
    Private ReadOnly Property DefenseSet() As Short
        Get
            ' 1 places defenders by each offensive player's DefendedBy, and 2 to 5 use the zone
            ' tables.
            Return CurrentPlay.DefenseSet
        End Get
    End Property
    Private ReadOnly Property PlayStage() As Short
        Get
            ' Stage 1 opens a play, and the tables list stages up to 7. The unbalanced line and
            ' sets above 10 treat stage 2 and later specially.
            Return CurrentPlay.PlayStage
        End Get
    End Property
    Private ReadOnly Property PlayVersion() As Short
        Get
            ' Chooses among the four variants of a set; weave, rocker and floster pair versions 1
            ' with 2 and 3 with 4.
            Return CurrentPlay.PlayVersion
        End Get
    End Property
End Class
