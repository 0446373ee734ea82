Option Strict Off
Option Explicit On

Partial Public Class CGameEngine
	
#Region "GameMod"

    ''' <summary>
    ''' Lays out both teams for the current play stage. It may reset PlayCall.OffenseSet to 0. It
    ''' rewrites PS.OffenseLocation, PS.DefenseLocation and PS.DefenseLocation2 for spots 1 to 16,
    ''' recomputes PS.BallPosition and restarts the move timer. Each location array is indexed by
    ''' court spot and holds a player slot from 1 to 5, with 0 for an empty spot; index 0 is not
    ''' used by these loops.
    ''' </summary>
    Private Sub DefenseMod()
        ' GotIt ends each placement retry loop. It is set to False before a player's search and
        ' becomes True only once he is written to a new spot. A player who keeps his old spot at
        ' stage 2 never sets it, and nothing reads it afterwards.
        Dim GotIt As Boolean
        ' i has several roles: the post-order counter in free-lance stage 1, the scan index over
        ' playerswitch in later stages, and the court slot in sets 11 to 13 and in playbook plays.
        Dim i As Integer
        ' j is mostly the slot or spot index of a loop. It also holds the playbook drop draw and,
        ' in set 11, the drawn spot after mapping, so its value is never carried from one use to
        ' the next.
        Dim j As Integer
        ' k counts post-order tries, or holds a drawn spot, in the free-lance code for stage 2 and
        ' later.
        Dim k As Integer
        ' m scans playerswitch to clear the marks of a player who has just moved, so that
        ' teammates placed after him can use his old spot.
        Dim m As Integer
        ' sng1 is an Integer. It holds each draw from 1 to 100, or the fixed 95 of the ShootThrees
        ' case. Sets 8 to 10 draw it once per call, and free-lance play and set 11 draw it once
        ' per player.
        Dim sng1 As Integer
        ' OldDefense holds the defense as it stood on entry, for the fullcourt set's fallback.
        Dim OldDefense(16) As Integer
        ' playerswitch holds, per spot, the slot that stood there in the previous stage. It is
        ' filled only for free-lance play at stage 2 or later; in every other case it stays all
        ' zero.
        Dim playerswitch(16) As Integer

        'Drop a playbook play that is finished or not used this time
        If PlayCall.OffenseSet > 13 Then
            ' Sets above 13 are playbook plays: set 14 uses PlayIDs(1), set 15 uses PlayIDs(2),
            ' and so on. Once PlayStage reaches the play's TotalStages, the team drops to
            ' free-lance placement (set 0). So the playbook branch further down is only reached
            ' with a stage below TotalStages.
            If PlayCall.PlayStage >= PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).TotalStages Then
                ' Only the set is changed here. PlayStage keeps its value, so when a finished play
                ' had reached stage 2 or more, the free-lance branch below takes its later-stage
                ' path and starts from the spots the play left.
                PlayCall.OffenseSet = 0
            Else
                ' j is a draw from 2 to 16, and the play is dropped when j is below PlaybookUse.
                ' Example: PlaybookUse 6 drops it on draws 2 to 5, which is 4 chances in 15, about
                ' 27 percent. A PlaybookUse of 2 or less never drops the play this way. A
                ' PlaybookUse of 17 or more always drops it.
                j = Int(Rnd() * 15) + 2
                ' PlaybookUse is indexed like PlayIDs, by OffenseSet minus 13, so each of a team's
                ' playbook plays is checked against its own use rating.
                If j < Teams(Game.Possession).PlaybookUse(PlayCall.OffenseSet - 13) Then
                    ' This runs before the copy loop, so a dropped play is laid out by the set 0
                    ' branch. From stage 2 on, its last positions also feed playerswitch.
                    PlayCall.OffenseSet = 0
                End If
            End If
        End If

        'Copy Defense Location
        For j = 1 To 16
            ' This is saved before any branch clears the defense, so the fullcourt set can restore
            ' the layout from before this call.
            OldDefense(j) = Game.DefenseLocation(j)
            ' For sets 11 to 13 at stage 2 nothing is cleared. Sets 11 to 13 skip their placement
            ' at stage 2, so players and defenders keep the spots they had at stage 1. The three
            ' assignments write each value back unchanged.
            If PlayCall.OffenseSet > 10 And PlayCall.OffenseSet <= 13 And PlayCall.PlayStage = 2 Then
                ' Nothing is cleared in this case, so any defense set below that writes five spots
                ' leaves the values of all other spots from stage 1 in place next to them.
                Game.OffenseLocation(j) = Game.OffenseLocation(j)
                Game.DefenseLocation(j) = Game.DefenseLocation(j)
                Game.DefenseLocation2(j) = Game.DefenseLocation2(j)

            ElseIf PlayCall.OffenseSet = 0 And PlayCall.PlayStage >= 2 Then
                ' Free-lance play from stage 2 on records who stood on each spot before clearing
                ' it. A player whose new preference still covers his old spot can then stay where
                ' he is.
                playerswitch(j) = Game.OffenseLocation(j)
                Game.OffenseLocation(j) = 0
                Game.DefenseLocation(j) = 0
                ' DefenseLocation2 is cleared here and in the branch below, and no later part of
                ' this routine writes to it. So it is all zero after the call, except for sets 11
                ' to 13 at stage 2, where it keeps its earlier contents.
                Game.DefenseLocation2(j) = 0
            Else
                ' Every other case starts from an empty court, so only the spots written below are
                ' occupied afterwards.
                Game.OffenseLocation(j) = 0
                Game.DefenseLocation(j) = 0
                Game.DefenseLocation2(j) = 0
            End If
        Next j

        ' Set 0 is free-lance placement: every spot comes from the players' preference ratings and
        ' random draws rather than a fixed table.
        If PlayCall.OffenseSet = 0 Then
            ' Free-lance play splits on the stage. Stage 1 builds a fresh layout around spot 1.
            ' Later stages put the ball handler on the current ball spot, and each other player
            ' either keeps or changes the spot he held before.
            If PlayCall.PlayStage = 1 Then
                ' At stage 1 the ball handler always starts on spot 1. The others are placed one
                ' by one in slot order, and each sees the spots already taken by the players
                ' before him.
                Game.OffenseLocation(1) = Game.PlayerWithBall
                For j = 1 To 5 'sort offense
                    ' The ball handler is skipped because he already sits on spot 1. Every other
                    ' slot gets exactly one draw and ends on exactly one spot.
                    If j <> Game.PlayerWithBall Then
                        'choice
                        If Teams(Game.Possession).ShootThrees = 1 And Game.Minutes <= 1 Then
                            sng1 = 95
                        Else
                            ' The preference ratings act as running bands over a draw from 1 to
                            ' 100. Example: PrefPost 20, PrefDunk 10, PrefJumper 40 and PrefDrive
                            ' 20 give a post spot for 1 to 30, spots 6 to 11 for 31 to 70, spots 2
                            ' to 9 for 71 to 90, and spots 1 to 5 for 91 to 100. If the four
                            ' ratings sum to 100 or more, the last band is never reached.
                            sng1 = Int(Rnd() * 100) + 1
                        End If
                        GotIt = False
                        ' The first band covers draws up to PrefPost plus PrefDunk. If both are 0
                        ' the band is empty, since every draw is at least 1.
                        If sng1 <= (CourtPlayers(Game.Possession, j).Rating_PrefPost + CourtPlayers(Game.Possession, j).Rating_PrefDunk) Then
                            ' Post spots are tried in the fixed order 12, 13, 15, 8, 9, and the
                            ' first empty one is taken. At most three other non-handlers can
                            ' already hold one of them, so a free spot is always found by the
                            ' fifth try.
                            i = 0
                            ' At stage 1 only post players can land on spots 12, 13 and 15,
                            ' because the other ranges are 1 to 11. So the first three post
                            ' players in slot order take 12, 13 and 15, and only a fourth post
                            ' player reaches spot 8.
                            Do Until GotIt
                                i = i + 1
                                If i = 1 Then
                                    ' Each test writes only into an empty spot, so a post player
                                    ' never displaces a teammate who was placed before him.
                                    If Game.OffenseLocation(12) = 0 Then
                                        Game.OffenseLocation(12) = j
                                        GotIt = True
                                    End If
                                ElseIf i = 2 Then
                                    If Game.OffenseLocation(13) = 0 Then
                                        Game.OffenseLocation(13) = j
                                        GotIt = True
                                    End If
                                ElseIf i = 3 Then
                                    If Game.OffenseLocation(15) = 0 Then
                                        Game.OffenseLocation(15) = j
                                        GotIt = True
                                    End If
                                ElseIf i = 4 Then
                                    If Game.OffenseLocation(8) = 0 Then
                                        Game.OffenseLocation(8) = j
                                        GotIt = True
                                    End If
                                ElseIf i = 5 Then
                                    If Game.OffenseLocation(9) = 0 Then
                                        Game.OffenseLocation(9) = j
                                        GotIt = True
                                    End If
                                End If
                            Loop
                        ElseIf sng1 <= (CourtPlayers(Game.Possession, j).Rating_PrefPost + CourtPlayers(Game.Possession, j).Rating_PrefDunk + CourtPlayers(Game.Possession, j).Rating_PrefJumper) Then
                            ' The second band adds PrefJumper to the first band's bound, so it is
                            ' empty when PrefJumper is 0. Draws above this bound go on to the
                            ' drive test.
                            Do Until GotIt
                                ' Int(6 * Rnd()) + 6 gives spots 6 to 11, and the draw repeats
                                ' until it lands on an empty one. At most three teammates can have
                                ' been placed before, so an empty spot always exists.
                                i = Int(6 * Rnd()) + 6
                                ' A taken spot is simply drawn again. Because of this, the first
                                ' successful draw is equally likely to be any of the spots from 6
                                ' to 11 that are still empty.
                                If Game.OffenseLocation(i) = 0 Then
                                    Game.OffenseLocation(i) = j
                                    GotIt = True
                                End If
                            Loop
                        ElseIf sng1 <= (CourtPlayers(Game.Possession, j).Rating_PrefPost + CourtPlayers(Game.Possession, j).Rating_PrefDunk + CourtPlayers(Game.Possession, j).Rating_PrefJumper + CourtPlayers(Game.Possession, j).Rating_PrefDrive) Then
                            ' The third band adds PrefDrive. Its spots 2 to 9 overlap the post
                            ' spots 8 and 9 and the jumper spots 6 to 9. So a driver can take a
                            ' spot that a later post or jumper pick then has to skip.
                            Do Until GotIt
                                ' Int(8 * Rnd()) + 2 gives spots 2 to 9, so a driver never lands
                                ' on spot 1.
                                i = Int(8 * Rnd()) + 2
                                ' At most three teammates hold spots at this point and the ball
                                ' handler is on spot 1, outside this range, so at least five of
                                ' the eight spots from 2 to 9 are open.
                                If Game.OffenseLocation(i) = 0 Then
                                    Game.OffenseLocation(i) = j
                                    GotIt = True
                                End If
                            Loop
                        Else
                            ' The last band takes every draw above the sum of the four preference
                            ' ratings, including the fixed 95 when that sum is below 95.
                            Do Until GotIt
                                ' Int(5 * Rnd()) + 1 gives spots 1 to 5. Spot 1 already holds the
                                ' ball handler at stage 1, so only 2 to 5 can be taken. Those four
                                ' spots still leave one free for each of the three other players
                                ' that could land here.
                                i = Int(5 * Rnd()) + 1
                                If Game.OffenseLocation(i) = 0 Then
                                    Game.OffenseLocation(i) = j
                                    GotIt = True
                                End If
                            Loop
                        End If
                    End If
                Next j
            Else
                ' From stage 2 the ball handler stays on the spot the ball already occupies.
                Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                ' Slots are placed in order from 1 to 5. A lower slot that moves clears his mark
                ' before the higher slots are placed, but a lower slot that stays keeps his mark,
                ' so the higher slots must avoid his spot.
                For j = 1 To 5
                    ' The ball handler is skipped here, so his previous spot stays marked in
                    ' playerswitch and no teammate is moved onto it this stage.
                    If j <> Game.PlayerWithBall Then
                        ' No ShootThrees override at this stage; only stage 1 pins the draw.
                        sng1 = Int(Rnd() * 100) + 1
                        GotIt = False
                        ' Each band first checks whether the player's previous spot already lies
                        ' in that band's range. He looks for a new spot only if it does not, so
                        ' from stage to stage players tend to keep their spots.
                        If sng1 <= (CourtPlayers(Game.Possession, j).Rating_PrefPost + CourtPlayers(Game.Possession, j).Rating_PrefDunk) Then
                            ' Find the spot this player held last stage. If it is one of the post
                            ' spots (8, 9, 12, 13, 15), he stays there. Otherwise he takes the
                            ' first post spot, in the order 12, 13, 15, 8, 9, that is empty now
                            ' and was not held by anyone last stage.
                            For i = 1 To 16
                                If playerswitch(i) = j Then 'playerj is locked in place
                                    ' Staying writes the player back onto his old spot without
                                    ' testing it. His own mark has kept every teammate's search
                                    ' off that spot.
                                    If i = 8 Or i = 9 Or i = 12 Or i = 13 Or i = 15 Then
                                        Game.OffenseLocation(i) = j
                                    Else
                                        k = 0
                                        ' Example: slot 3 stood on spot 4 last stage and his draw
                                        ' falls in the post band. Spot 4 is not a post spot, so he
                                        ' tries 12. If slot 5 held 12 last stage and has not been
                                        ' placed yet, 12 is skipped even though it is empty, and
                                        ' slot 3 takes 13 if it is free and unmarked. His mark on
                                        ' 4 is then cleared.
                                        Do Until GotIt
                                            k = k + 1
                                            If k = 1 Then
                                                ' A spot counts as free only if it is empty now and
                                                ' had no one on it last stage. Its previous holder
                                                ' may still be placed later in this loop and choose
                                                ' to stay on it.
                                                If Game.OffenseLocation(12) = 0 And playerswitch(12) = 0 Then
                                                    Game.OffenseLocation(12) = j
                                                    For m = 1 To 16
                                                        If playerswitch(m) = j Then
                                                            ' Once the player has moved, his old spot is
                                                            ' released so teammates placed after him can use it.
                                                            ' A player who stays put keeps his mark, so his spot
                                                            ' stays reserved.
                                                            playerswitch(m) = 0
                                                        End If
                                                    Next m
                                                    GotIt = True
                                                End If
                                            ElseIf k = 2 Then
                                                If Game.OffenseLocation(13) = 0 And playerswitch(13) = 0 Then
                                                    Game.OffenseLocation(13) = j
                                                    For m = 1 To 16
                                                        If playerswitch(m) = j Then
                                                            playerswitch(m) = 0
                                                        End If
                                                    Next m
                                                    GotIt = True
                                                End If
                                            ElseIf k = 3 Then
                                                ' Spots 15, 8 and 9 follow with the same two-part
                                                ' test and the same release of the old mark as spots
                                                ' 12 and 13.
                                                If Game.OffenseLocation(15) = 0 And playerswitch(15) = 0 Then
                                                    Game.OffenseLocation(15) = j
                                                    For m = 1 To 16
                                                        If playerswitch(m) = j Then
                                                            playerswitch(m) = 0
                                                        End If
                                                    Next m
                                                    GotIt = True
                                                End If
                                            ElseIf k = 4 Then
                                                If Game.OffenseLocation(8) = 0 And playerswitch(8) = 0 Then
                                                    Game.OffenseLocation(8) = j
                                                    For m = 1 To 16
                                                        If playerswitch(m) = j Then
                                                            playerswitch(m) = 0
                                                        End If
                                                    Next m
                                                    GotIt = True
                                                End If
                                            ElseIf k = 5 Then
                                                If Game.OffenseLocation(9) = 0 And playerswitch(9) = 0 Then
                                                    Game.OffenseLocation(9) = j
                                                    For m = 1 To 16
                                                        If playerswitch(m) = j Then
                                                            playerswitch(m) = 0
                                                        End If
                                                    Next m
                                                    GotIt = True
                                                End If
                                            End If
                                        Loop
                                    End If
                                    ' Setting the loop variable to 16 ends the For after the first
                                    ' match, so only one recorded spot is considered. A player
                                    ' with no entry in playerswitch matches nothing in this search
                                    ' and gets no spot this stage.
                                    i = 16
                                End If
                            Next i
                        ElseIf sng1 <= (CourtPlayers(Game.Possession, j).Rating_PrefPost + CourtPlayers(Game.Possession, j).Rating_PrefDunk + CourtPlayers(Game.Possession, j).Rating_PrefJumper) Then
                            ' The jumper band works like the post band: stay if the old spot is in
                            ' range, otherwise draw a new spot that is free and unmarked, then
                            ' clear the old mark.
                            For i = 1 To 16
                                If playerswitch(i) = j Then 'playerj is locked in place
                                    ' Spots 6 to 11 form the jumper range. A player who was
                                    ' already inside it keeps his spot.
                                    If i >= 6 And i <= 11 Then
                                        Game.OffenseLocation(i) = j
                                    Else
                                        Do Until GotIt
                                            ' This is the same 6 to 11 range as at stage 1, but
                                            ' spots still reserved in playerswitch are skipped
                                            ' too.
                                            k = Int(6 * Rnd()) + 6
                                            If Game.OffenseLocation(k) = 0 And playerswitch(k) = 0 Then
                                                Game.OffenseLocation(k) = j
                                                ' This loop clears every mark that names this
                                                ' player, so his old spot is open to the slots
                                                ' placed after him in this stage.
                                                For m = 1 To 16
                                                    If playerswitch(m) = j Then
                                                        playerswitch(m) = 0
                                                    End If
                                                Next m
                                                GotIt = True
                                            End If
                                        Loop
                                    End If
                                    ' As in the post band, setting i to 16 stops the scan after
                                    ' the first spot recorded for this player.
                                    i = 16
                                End If
                            Next i
                        ElseIf sng1 <= (CourtPlayers(Game.Possession, j).Rating_PrefPost + CourtPlayers(Game.Possession, j).Rating_PrefDunk + CourtPlayers(Game.Possession, j).Rating_PrefJumper + CourtPlayers(Game.Possession, j).Rating_PrefDrive) Then
                            ' The drive range 2 to 9 overlaps the jumper range 6 to 11. A player
                            ' who stood on any spot from 6 to 9 therefore stays put whether his
                            ' draw falls in the jumper band or in this one.
                            For i = 1 To 16
                                If playerswitch(i) = j Then 'playerj is locked in place
                                    ' Spots 2 to 9 form the drive range. A player already inside
                                    ' it stays.
                                    If i >= 2 And i <= 9 Then
                                        Game.OffenseLocation(i) = j
                                    Else
                                        Do Until GotIt
                                            ' Int(8 * Rnd()) + 2 gives spots 2 to 9. Reserved
                                            ' spots are rejected and the draw is repeated.
                                            k = Int(8 * Rnd()) + 2
                                            If Game.OffenseLocation(k) = 0 And playerswitch(k) = 0 Then
                                                Game.OffenseLocation(k) = j
                                                For m = 1 To 16
                                                    If playerswitch(m) = j Then
                                                        playerswitch(m) = 0
                                                    End If
                                                Next m
                                                GotIt = True
                                            End If
                                        Loop
                                    End If
                                    i = 16
                                End If
                            Next i
                        Else
                            ' The perimeter band covers every draw above the four-rating sum, as
                            ' at stage 1. At this stage there is no fixed 95, so the band is
                            ' reached only by chance.
                            For i = 1 To 16
                                If playerswitch(i) = j Then 'playerj is locked in place
                                    ' Spots 1 to 5 form the perimeter range. A player already
                                    ' inside it stays.
                                    If i >= 1 And i <= 5 Then
                                        Game.OffenseLocation(i) = j
                                    Else
                                        ' Example: a player who stood on spot 12 draws the
                                        ' perimeter band. If the ball handler is on spot 1 and a
                                        ' teammate is still marked on 3, both spots are rejected,
                                        ' and he can land only on 2, 4 or 5.
                                        Do Until GotIt
                                            ' Int(5 * Rnd()) + 1 gives spots 1 to 5. Spots
                                            ' reserved in playerswitch or already filled are
                                            ' rejected.
                                            k = Int(5 * Rnd()) + 1
                                            If Game.OffenseLocation(k) = 0 And playerswitch(k) = 0 Then
                                                Game.OffenseLocation(k) = j
                                                For m = 1 To 16
                                                    If playerswitch(m) = j Then
                                                        playerswitch(m) = 0
                                                    End If
                                                Next m
                                                GotIt = True
                                            End If
                                        Loop
                                    End If
                                    i = 16
                                End If
                            Next i
                        End If
                    End If
                Next j
            End If
            'Offense 1
        ElseIf PlayCall.OffenseSet = 1 Then
            ' In sets 1 to 7, each line puts a fixed player slot on a fixed spot for the version
            ' and stage. The ball handler plays no part in the choice; the ball spot is found
            ' afterwards from wherever he is placed. In this set, stage 3 and every later stage
            ' share the last layout.
            If PlayCall.PlayVersion = 1 Then
                ' Stage 1 is the same in all four versions of this set: slot 1 on spot 1, slots 2
                ' and 3 on 8 and 9, and slots 4 and 5 on 12 and 13.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 2 from spot 8 to 3 and slot 3 from 9 to 15. Slots 1, 4
                    ' and 5 stay where they were.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(15) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage >= 3 Then
                    ' Stage 3 moves only slot 3, from 15 to 2.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 2 sends slot 2 from 8 to 15 and slot 3 from 9 to 2.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(15) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage >= 3 Then
                    ' Stage 3 moves slot 2 from 15 to 3. This ends on the same layout as stage 3
                    ' of version 1.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 3 sends slot 2 from 8 to 2 and slot 3 from 9 to 7.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(7) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage >= 3 Then
                    ' Stage 3 moves slot 2 from 2 to 6, slot 4 from 12 to 14 and slot 5 from 13 to
                    ' 12. Slots 1 and 3 stay on 1 and 7.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(6) = 2
                    Game.OffenseLocation(7) = 3
                    Game.OffenseLocation(14) = 4
                    Game.OffenseLocation(12) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 4 sends slot 2 from 8 to 2 and slot 3 from 9 to 15.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(15) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage >= 3 Then
                    ' This is the only layout in the set that takes slot 1 off spot 1. He goes to
                    ' 11, slot 2 goes from 2 to 10, and slot 3 goes from 15 to 4.
                    Game.OffenseLocation(11) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                End If
            End If
            'Offense 2
        ElseIf PlayCall.OffenseSet = 2 Then
            ' Set 2 has layouts for stages 1 to 5 in every version. Any other stage places no one
            ' and leaves the offense as cleared above.
            If PlayCall.PlayVersion = 1 Then
                ' In version 1, spot 1 is empty from stage 2 to stage 4, and slot 1 returns to it
                ' only at stage 5.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 4, slot 2 from 4 to 13, and slot 4 from 12 to
                    ' 10. Slots 3 and 5 stay on 5 and 11.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(10) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 2 from 13 to 11, slot 3 from 5 to 12, and slot 5 from 11
                    ' to 5.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(11) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(10) = 4
                    Game.OffenseLocation(5) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 4 to 13, slot 3 from 12 to 10, and slot 4 from 10
                    ' to 4.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(11) = 2
                    Game.OffenseLocation(10) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(5) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 returns slot 1 to spot 1. It also moves slot 2 from 11 to 5 and slot
                    ' 5 from 5 to 12, while slots 3 and 4 stay on 10 and 4.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(10) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(12) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                ' Each stage of version 2 is version 1's layout with slots 2 and 3 exchanged and
                ' slots 4 and 5 exchanged. Example: version 1 stage 2 has slot 2 on 13 and slot 4
                ' on 10, and here slot 3 is on 13 and slot 5 is on 10.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(11) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(11) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(4) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                ' In version 3, slot 4 holds spot 1 from stage 2 through stage 4, and slot 1 takes
                ' it back at stage 5.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 12, slot 4 from 13 to 1, and slot 5 from 12
                    ' to 10.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves only slot 2, from 2 to 13.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 12 to 2 and slot 5 from 10 to 4.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 ends on exactly the layout that version 4 uses at stage 1.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(4) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 4 moves slot 1 from 1 to 13, slot 3 from 12 to 1, and
                    ' slot 4 from 13 to 11.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves only slot 2, from 3 to 12.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 13 to 3 and slot 4 from 11 to 5.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 puts slot 1 back on 1, slot 2 on 2, slot 3 on 12 and slot 5 on 13.
                    ' Slot 4 stays on 5.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(13) = 5
                End If
            End If
            'Offense 3
        ElseIf PlayCall.OffenseSet = 3 Then
            ' Set 3: versions 1 and 2 cover stages 1 to 5. Versions 3 and 4 reuse their stage 4
            ' layout for every later stage.
            If PlayCall.PlayVersion = 1 Then
                ' In version 1, slot 2 starts on spot 1 and slot 1 on spot 3. Slot 1 stays off
                ' spot 1 at every stage of this version.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(7) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 3 to 2, slot 3 from 2 to 12, slot 4 from 7 to 3,
                    ' and slot 5 from 14 to 11. Only slot 2 stays, on spot 1.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 2 from 1 to 13 and slot 5 from 11 to 1.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 2 from 13 to 3, slot 3 from 12 to 15, and slot 4 from 3
                    ' to 13.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(15) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 3 from 15 to 1, slot 4 from 13 to 6, and slot 5 from 1 to
                    ' 14.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(6) = 4
                    Game.OffenseLocation(14) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                ' Version 2 starts on version 1's stage 5 layout and, at stage 5, ends on version
                ' 1's stage 1 layout.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(6) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 2 to 3, slot 2 from 3 to 13, slot 4 from 6 to 2,
                    ' and slot 5 from 14 to 10. Slot 3 stays on 1.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 3 from 1 to 12 and slot 5 from 10 to 1.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 2 from 13 to 2, slot 3 from 12 to 15, and slot 4 from 2
                    ' to 12.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(15) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(7) = 4
                    Game.OffenseLocation(14) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(7) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 3 moves slot 1 from 1 to 2, slot 3 from 2 to 5, slot 4
                    ' from 7 to 1, and slot 5 from 14 to 11.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 4 from 1 to 13 and slot 5 from 11 to 7. This leaves spot
                    ' 1 empty from this stage on, and the stage 4 layout changes only slot 2, from
                    ' 3 to 15.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(7) = 5
                ElseIf PlayCall.PlayStage >= 4 Then
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(15) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(7) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(6) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 4 moves slot 1 from 1 to 3, slot 2 from 3 to 4, slot 4
                    ' from 6 to 1, and slot 5 from 14 to 10.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 4 from 1 to 12 and slot 5 from 10 to 6. As in version 3,
                    ' spot 1 stays empty from here on, and the stage 4 layout moves only slot 3,
                    ' from 2 to 15.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(6) = 5
                ElseIf PlayCall.PlayStage >= 4 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(15) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(6) = 5
                End If
            End If
            'Offense 4
        ElseIf PlayCall.OffenseSet = 4 Then
            ' Set 4: versions 1 and 3 cover stages 1 to 5. Versions 2 and 4 run to stage 6.
            If PlayCall.PlayVersion = 1 Then
                ' Version 3 of this set is version 1 with spots 2 and 3, 8 and 9, 10 and 11, and
                ' 12 and 13 exchanged at every stage, while spot 1 is kept. Example: stage 1 here
                ' has slot 3 on 9 and slot 4 on 12, and version 3 has them on 8 and 13.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves only slot 4, from 12 to 2.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 1 from 3 to 12, slot 2 from 1 to 13, slot 3 from 9 to 10,
                    ' and slot 5 from 11 to 1.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(10) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 12 to 8 and slot 2 from 13 to 3.
                    Game.OffenseLocation(8) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(10) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 8 to 11, slot 3 from 10 to 1, slot 4 from 2 to 13,
                    ' and slot 5 from 1 to 12.
                    Game.OffenseLocation(11) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                ' Version 4 is version 2 with the same spot exchange that links versions 1 and 3.
                ' Example: stage 1 here has slot 1 on 11 and slot 4 on 9, and version 4 has them
                ' on 10 and 8.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(11) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(9) = 4
                    Game.OffenseLocation(2) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 11 to 1, slot 2 from 3 to 12, slot 3 from 1 to 13,
                    ' and slot 4 from 9 to 10. Slot 5 stays on 2.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(10) = 4
                    Game.OffenseLocation(2) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 2 from 12 to 8 and slot 3 from 13 to 3.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(10) = 4
                    Game.OffenseLocation(2) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 1 to 12, slot 2 from 8 to 11, slot 4 from 10 to 1,
                    ' and slot 5 from 2 to 13.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(11) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 12 to 2 and slot 5 from 13 to 9.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(11) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(9) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 2 from 11 to 1, slot 3 from 3 to 12, slot 4 from 1 to 13,
                    ' and slot 5 from 9 to 10.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(10) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(8) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(8) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(11) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    Game.OffenseLocation(9) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(11) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    Game.OffenseLocation(10) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(10) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(8) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(9) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(8) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(11) = 5
                End If
            End If
            'Offense 5
        ElseIf PlayCall.OffenseSet = 5 Then
            ' Set 5: versions 1 and 2 run six stages, versions 3 and 4 run seven.
            If PlayCall.PlayVersion = 1 Then
                ' In version 1, slot 5 stays on spot 13 from stage 1 through stage 4 and moves to
                ' 12 at stage 5.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 4, slot 2 from 2 to 1, and slot 4 from 4 to
                    ' 2. Slot 3 stays on 3.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 1 from 4 to 1, slot 2 from 1 to 12, and slot 3 from 3 to
                    ' 5.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 2 from 12 to 2, slot 3 from 5 to 3, and slot 4 from 2 to
                    ' 12.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 1 to 5, slot 3 from 3 to 1, slot 4 from 12 to 3,
                    ' and slot 5 from 13 to 12.
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 1 from 5 to 1, slot 2 from 2 to 4, and slot 3 from 1 to
                    ' 13.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(12) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                ' Version 2 reuses four of version 1's layouts in another order: its stages 2, 3,
                ' 5 and 6 equal version 1's stages 5, 6, 2 and 3. Its stage 1 differs from version
                ' 1's only in slots 4 and 5, which stand on 5 and 12 instead of 4 and 13.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 differs from version 1's stage 4 only in slots 4 and 5, which hold
                    ' 13 and 12 instead of 12 and 13.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(5) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(13) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                ' In version 3, slot 2 holds spot 1 from stage 3 through stage 7. Slot 5 sits on
                ' 10 from stage 2 to stage 4 and on 11 from stage 5 on.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(7) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 5 and slot 5 from 12 to 10.
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(7) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 2 from 7 to 1, slot 3 from 2 to 12, and slot 4 from 3 to
                    ' 13.
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 3 from 12 to 4 and slot 4 from 13 to 2.
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 5 to 3, slot 3 from 4 to 12, and slot 5 from 10 to
                    ' 11.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 3 from 12 to 4 and slot 4 from 2 to 12.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 7 Then
                    ' Stage 7 moves slot 1 from 3 to 13 and slot 4 from 12 to 6.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(6) = 4
                    Game.OffenseLocation(11) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                ' In version 4, slot 2 also holds spot 1 from stage 3 through stage 7.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(6) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 4 and slot 5 from 13 to 11.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(6) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 2 from 6 to 1, slot 3 from 2 to 12, and slot 4 from 3 to
                    ' 13.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 3 from 12 to 3 and slot 4 from 13 to 5.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 4 to 2, slot 4 from 5 to 13, and slot 5 from 11 to
                    ' 10.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 3 from 3 to 13 and slot 4 from 13 to 5.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 7 Then
                    ' Stage 7 moves slot 1 from 2 to 12 and slot 3 from 13 to 7.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(7) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(10) = 5
                End If
            End If
            'Offense 6
        ElseIf PlayCall.OffenseSet = 6 Then
            ' Set 6 runs six stages in every version. In versions 1 and 2, stages 3 and 4 are the
            ' same layout, so the players hold their spots across that step.
            If PlayCall.PlayVersion = 1 Then
                ' Stage 1 is the same in all four versions of this set, and versions 3 and 4 come
                ' back to it at stage 6.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 4 and slot 2 from 3 to 1. Version 3 uses this
                    ' same layout at its stage 2.
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 1 from 4 to 2 and slot 3 from 2 to 4.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 4 from 13 to 11 and slot 5 from 12 to 15.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(15) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 1 from 2 to 1, slot 2 from 1 to 3, slot 3 from 4 to 2,
                    ' and slot 5 from 15 to 12. It differs from stage 1 only in slot 4, which is
                    ' on 11 instead of 13.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(12) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 5 and slot 3 from 2 to 1. Version 4 uses this
                    ' same layout at its stage 2.
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves slot 1 from 5 to 3 and slot 2 from 3 to 5.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 4 from 13 to 15 and slot 5 from 12 to 10.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(15) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 differs from stage 1 only in slot 5, which is on 10 instead of 12.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(10) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 of version 3 moves slot 1 from 4 to 3, slot 3 from 2 to 6, and slot
                    ' 4 from 13 to 11.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(6) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves all five slots: 1 from 3 to 2, 2 from 1 to 5, 3 from 6 to 1, 4
                    ' from 11 to 13, and 5 from 12 to 14.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 2 to 1, slot 2 from 5 to 3, and slot 3 from 1 to
                    ' 2.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 of version 4 moves slot 1 from 5 to 2, slot 2 from 3 to 7, and slot
                    ' 5 from 12 to 10.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(7) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves all five slots: 1 from 2 to 3, 2 from 7 to 1, 3 from 1 to 4, 4
                    ' from 13 to 14, and 5 from 10 to 12.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(4) = 3
                    Game.OffenseLocation(14) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 1 from 3 to 1, slot 2 from 1 to 3, and slot 3 from 4 to
                    ' 2.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(14) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                End If
            End If
            'Offense 7
        ElseIf PlayCall.OffenseSet = 7 Then
            ' Set 7 runs six stages in every version.
            If PlayCall.PlayVersion = 1 Then
                ' Stage 1 of versions 1 and 2 is the same layout as stage 1 of set 6. Versions 3
                ' and 4 share a different stage 1, with slots 2 and 5 on spots 10 and 11.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 moves slot 1 from 1 to 3, slot 2 from 3 to 12, slot 4 from 13 to 1,
                    ' and slot 5 from 12 to 4.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves only slot 2, from 12 to 6.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(6) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(1) = 4
                    Game.OffenseLocation(4) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 2 from 6 to 1, slot 3 from 2 to 13, slot 4 from 1 to 6,
                    ' and slot 5 from 4 to 2.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(6) = 4
                    Game.OffenseLocation(2) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves only slot 4, from 6 to 4.
                    Game.OffenseLocation(3) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(2) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 1 from 3 to 1, slot 2 from 1 to 3, and slot 3 from 13 to
                    ' 12.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(2) = 5
                End If
            ElseIf PlayCall.PlayVersion = 2 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 2 moves slot 1 from 1 to 2, slot 3 from 2 to 13, slot 4
                    ' from 13 to 5, and slot 5 from 12 to 1.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves only slot 3, from 13 to 7.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(7) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 2 from 3 to 12, slot 3 from 7 to 1, slot 4 from 5 to 3,
                    ' and slot 5 from 1 to 7.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(7) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 4 from 3 to 4 and slot 5 from 7 to 5.
                    Game.OffenseLocation(2) = 1
                    Game.OffenseLocation(12) = 2
                    Game.OffenseLocation(1) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(5) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 1 from 2 to 1, slot 2 from 12 to 13, slot 3 from 1 to 2,
                    ' and slot 4 from 4 to 3.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(13) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(5) = 5
                End If
            ElseIf PlayCall.PlayVersion = 3 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 3 moves slot 1 from 1 to 13, slot 2 from 10 to 2, slot 4
                    ' from 2 to 10, and slot 5 from 11 to 1.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(10) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves only slot 3, from 3 to 9.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(9) = 3
                    Game.OffenseLocation(10) = 4
                    Game.OffenseLocation(1) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 13 to 1, slot 3 from 9 to 12, slot 4 from 10 to
                    ' 13, and slot 5 from 1 to 9.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(9) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 3 from 12 to 10, slot 4 from 13 to 3, and slot 5 from 9
                    ' to 11.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(10) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 1 from 1 to 13, slot 2 from 2 to 1, and slot 3 from 10 to
                    ' 2.
                    Game.OffenseLocation(13) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(11) = 5
                End If
            ElseIf PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf PlayCall.PlayStage = 2 Then
                    ' Stage 2 of version 4 moves slot 1 from 1 to 12, slot 2 from 10 to 1, slot 3
                    ' from 3 to 11, and slot 5 from 11 to 3. Slot 4 stays on 2.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(11) = 3
                    Game.OffenseLocation(2) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 3 Then
                    ' Stage 3 moves only slot 4, from 2 to 8.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(11) = 3
                    Game.OffenseLocation(8) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 4 Then
                    ' Stage 4 moves slot 1 from 12 to 1, slot 2 from 1 to 8, slot 3 from 11 to 12,
                    ' and slot 4 from 8 to 13.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(12) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 5 Then
                    ' Stage 5 moves slot 2 from 8 to 10, slot 3 from 12 to 2, and slot 4 from 13
                    ' to 11.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(10) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(11) = 4
                    Game.OffenseLocation(3) = 5
                ElseIf PlayCall.PlayStage = 6 Then
                    ' Stage 6 moves slot 1 from 1 to 12, slot 2 from 10 to 1, slot 4 from 11 to 3,
                    ' and slot 5 from 3 to 10. Slot 3 stays on 2.
                    Game.OffenseLocation(12) = 1
                    Game.OffenseLocation(1) = 2
                    Game.OffenseLocation(2) = 3
                    Game.OffenseLocation(3) = 4
                    Game.OffenseLocation(10) = 5
                End If
            End If
            'Offense 8
        ElseIf PlayCall.OffenseSet = 8 Then
            ' One draw from 1 to 100 per call, shared by whichever perimeter check below is
            ' reached.
            sng1 = Int(Rnd() * 100) + 1
            ' Versions 1 and 2 share one layout, as do versions 3 and 4. After stage 1, the layout
            ' follows the ball spot left by the previous stage, not the stage number.
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 2 Then
                ' Example: if slot 3 holds the ball at stage 1, this layout puts him on spot 3.
                ' The scan after the offense placement then sets BallPosition to 3, and the next
                ' call takes the ball-on-3 branch.
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                Else
                    ' BallPosition here is still the value left by the previous call's scan. This
                    ' call's scan runs only after the offense has been placed.
                    If Game.BallPosition = 2 Then
                        ' Slot 1 takes spot 2 whoever holds the ball. Example: if slot 3 holds it,
                        ' he goes to spot 3, and the scan below moves BallPosition from 2 to 3.
                        Game.OffenseLocation(2) = 1
                        ' Slot 2 takes spot 4 rather than 8 when the draw is within his PrefPerim
                        ' plus 20. Example: PrefPerim 45 gives spot 4 a 65 percent chance, and 80
                        ' or more makes it certain.
                        If sng1 <= (CourtPlayers(Game.Possession, 2).Rating_PrefPerim + 20) Then
                            Game.OffenseLocation(4) = 2
                        Else
                            Game.OffenseLocation(8) = 2
                        End If
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(12) = 4
                        Game.OffenseLocation(10) = 5
                    ElseIf Game.BallPosition = 3 Then
                        ' The ball-on-3 layout is the ball-on-2 layout with slot 2 on 5 or 9
                        ' instead of 4 or 8, and with slots 4 and 5 on 11 and 13 instead of 12 and
                        ' 10.
                        Game.OffenseLocation(2) = 1
                        If sng1 <= (CourtPlayers(Game.Possession, 2).Rating_PrefPerim + 20) Then
                            Game.OffenseLocation(5) = 2
                        Else
                            Game.OffenseLocation(9) = 2
                        End If
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(11) = 4
                        Game.OffenseLocation(13) = 5
                    ElseIf Game.BallPosition = 4 Or Game.BallPosition = 8 Or Game.BallPosition = 10 Then
                        ' For ball spots 4, 8 and 10, slot 3 moves to 13 and slot 5 to 10, with
                        ' slot 4 on 12. Slot 2 takes 4 or 8 by the ball spot, not by the draw.
                        Game.OffenseLocation(2) = 1
                        ' Slot 2 takes spot 4 when the ball is on 4 or 10, and spot 8 when it is
                        ' on 8.
                        If Game.BallPosition = 4 Or Game.BallPosition = 10 Then
                            Game.OffenseLocation(4) = 2
                        ElseIf Game.BallPosition = 8 Then
                            Game.OffenseLocation(8) = 2
                        End If
                        Game.OffenseLocation(13) = 3
                        Game.OffenseLocation(12) = 4
                        Game.OffenseLocation(10) = 5
                    ElseIf Game.BallPosition = 5 Or Game.BallPosition = 9 Or Game.BallPosition = 11 Then
                        ' For ball spots 5, 9 and 11, slot 1 goes to 12 instead of 2, and slots 3,
                        ' 4 and 5 take 3, 11 and 13.
                        Game.OffenseLocation(12) = 1
                        ' Slot 2 takes spot 5 when the ball is on 5 or 11, and spot 9 when it is
                        ' on 9.
                        If Game.BallPosition = 5 Or Game.BallPosition = 11 Then
                            Game.OffenseLocation(5) = 2
                        ElseIf Game.BallPosition = 9 Then
                            Game.OffenseLocation(9) = 2
                        End If
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(11) = 4
                        Game.OffenseLocation(13) = 5
                    ElseIf Game.BallPosition = 12 Then
                        ' With the ball on 12, the layout depends on who holds it. Each case puts
                        ' the ball handler himself on spot 12, so the ball spot scan below finds
                        ' him there.
                        If Game.PlayerWithBall = 1 Then
                            ' With slot 1 on the ball, this is the ball-on-5 layout, except that
                            ' slot 2 is on spot 1 instead of 5 or 9.
                            Game.OffenseLocation(12) = 1
                            Game.OffenseLocation(1) = 2
                            Game.OffenseLocation(3) = 3
                            Game.OffenseLocation(11) = 4
                            Game.OffenseLocation(13) = 5
                        ElseIf Game.PlayerWithBall = 2 Then
                            ' With slot 2 on the ball, he takes 12 and slot 1 goes to 2. Slots 3,
                            ' 4 and 5 stand as in the ball-on-5 layout.
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(12) = 2
                            Game.OffenseLocation(3) = 3
                            Game.OffenseLocation(11) = 4
                            Game.OffenseLocation(13) = 5
                        ElseIf Game.PlayerWithBall = 4 Then
                            ' With slot 4 on the ball, this is exactly the layout used for ball
                            ' spot 4, which already has him on 12.
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(4) = 2
                            Game.OffenseLocation(13) = 3
                            Game.OffenseLocation(12) = 4
                            Game.OffenseLocation(10) = 5
                        ElseIf Game.PlayerWithBall = 5 Then
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(4) = 2
                            Game.OffenseLocation(13) = 3
                            ' Here slot 5 holds the ball and takes spot 12, while slot 4 moves to
                            ' 10: the two swap places compared with the case where slot 4 has the
                            ' ball.
                            Game.OffenseLocation(12) = 5
                            Game.OffenseLocation(10) = 4
                        End If
                    ElseIf Game.BallPosition = 13 Then
                        ' Each case puts the ball handler on spot 13.
                        If Game.PlayerWithBall = 3 Then
                            ' With slot 3 on the ball, this is the ball-on-4 layout again, which
                            ' already has him on 13.
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(4) = 2
                            Game.OffenseLocation(13) = 3
                            Game.OffenseLocation(12) = 4
                            Game.OffenseLocation(10) = 5
                        ElseIf Game.PlayerWithBall = 5 Then
                            ' With slot 5 on the ball, this is the ball-on-5 layout, which already
                            ' has him on 13.
                            Game.OffenseLocation(12) = 1
                            Game.OffenseLocation(5) = 2
                            Game.OffenseLocation(3) = 3
                            Game.OffenseLocation(11) = 4
                            Game.OffenseLocation(13) = 5
                        End If
                    Else
                        ' For any other ball spot, the ball handler stays on it and the rest take
                        ' default spots by slot: 1 on 2, 2 on 4, 3 on 3, 4 on 12, 5 on 13. The
                        ' ball handler's own default spot is left empty. Ball spots that reach
                        ' this branch (1, 6, 7, 14, 15, 16) are never one of those five defaults,
                        ' so no teammate is written over the ball handler.
                        Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                        ' Example: the ball is on spot 7 and slot 2 holds it. Slot 2 stays on 7,
                        ' slots 1, 3, 4 and 5 take 2, 3, 12 and 13, and spot 4 stays empty.
                        For j = 1 To 5
                            If Game.PlayerWithBall <> j Then
                                If j = 1 Then
                                    Game.OffenseLocation(2) = j
                                ElseIf j = 2 Then
                                    Game.OffenseLocation(4) = j
                                ElseIf j = 3 Then
                                    Game.OffenseLocation(3) = j
                                ElseIf j = 4 Then
                                    Game.OffenseLocation(12) = j
                                ElseIf j = 5 Then
                                    Game.OffenseLocation(13) = j
                                End If
                            End If
                        Next j
                    End If
                End If
            ElseIf PlayCall.PlayVersion = 3 Or PlayCall.PlayVersion = 4 Then
                If PlayCall.PlayStage = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(3) = 2
                    Game.OffenseLocation(13) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(14) = 5
                Else
                    ' In each listed ball case of versions 3 and 4, slots 1 and 2 stand on spots 2
                    ' and 3. Only the default branch at the end puts slot 2 on 4 instead.
                    If Game.BallPosition = 2 Then
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        Game.OffenseLocation(13) = 3
                        ' There is no +20 here as in versions 1 and 2, so slot 4 takes spot 4 over
                        ' 8 with a chance equal to his PrefPerim. PrefPerim 45 gives 45 percent.
                        If sng1 <= CourtPlayers(Game.Possession, 4).Rating_PrefPerim Then
                            Game.OffenseLocation(4) = 4
                        Else
                            Game.OffenseLocation(8) = 4
                        End If
                        Game.OffenseLocation(14) = 5
                    ElseIf Game.BallPosition = 3 Then
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        ' The same draw decides whether slot 3 takes spot 5 or spot 9, again by
                        ' his PrefPerim.
                        If sng1 <= CourtPlayers(Game.Possession, 3).Rating_PrefPerim Then
                            Game.OffenseLocation(5) = 3
                        Else
                            Game.OffenseLocation(9) = 3
                        End If
                        Game.OffenseLocation(12) = 4
                        Game.OffenseLocation(14) = 5
                    ElseIf Game.BallPosition = 4 Then
                        ' With the ball on 4 or 8, slot 4 takes that spot itself, and slots 3 and
                        ' 5 stand on 13 and 12.
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        Game.OffenseLocation(13) = 3
                        Game.OffenseLocation(4) = 4
                        Game.OffenseLocation(12) = 5
                    ElseIf Game.BallPosition = 5 Then
                        ' With the ball on 5 or 9, slot 3 takes that spot itself, and slots 4 and
                        ' 5 stand on 12 and 13.
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        Game.OffenseLocation(5) = 3
                        Game.OffenseLocation(12) = 4
                        Game.OffenseLocation(13) = 5
                    ElseIf Game.BallPosition = 8 Then
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        Game.OffenseLocation(13) = 3
                        Game.OffenseLocation(8) = 4
                        Game.OffenseLocation(12) = 5
                    ElseIf Game.BallPosition = 9 Then
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        Game.OffenseLocation(9) = 3
                        Game.OffenseLocation(12) = 4
                        Game.OffenseLocation(13) = 5
                    ElseIf Game.BallPosition = 12 Then
                        ' Each case puts the ball handler on spot 12.
                        If Game.PlayerWithBall = 4 Then
                            ' With slot 4 on the ball, the layout is the one for ball spot 5,
                            ' which already puts him on 12.
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(3) = 2
                            Game.OffenseLocation(5) = 3
                            Game.OffenseLocation(12) = 4
                            Game.OffenseLocation(13) = 5
                        ElseIf Game.PlayerWithBall = 5 Then
                            ' With slot 5 on the ball, the layout is the one for ball spot 4,
                            ' which already puts him on 12.
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(3) = 2
                            Game.OffenseLocation(13) = 3
                            Game.OffenseLocation(4) = 4
                            Game.OffenseLocation(12) = 5
                        End If
                    ElseIf Game.BallPosition = 13 Then
                        ' Each case puts the ball handler on spot 13.
                        If Game.PlayerWithBall = 3 Then
                            ' With slot 3 on the ball, the layout is the one for ball spot 4. With
                            ' slot 5 on the ball, it is the one for ball spot 5. Both put the ball
                            ' handler on 13.
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(3) = 2
                            Game.OffenseLocation(13) = 3
                            Game.OffenseLocation(4) = 4
                            Game.OffenseLocation(12) = 5
                        ElseIf Game.PlayerWithBall = 5 Then
                            Game.OffenseLocation(2) = 1
                            Game.OffenseLocation(3) = 2
                            Game.OffenseLocation(5) = 3
                            Game.OffenseLocation(12) = 4
                            Game.OffenseLocation(13) = 5
                        End If
                    ElseIf Game.BallPosition = 14 Then
                        Game.OffenseLocation(2) = 1
                        Game.OffenseLocation(3) = 2
                        Game.OffenseLocation(13) = 3
                        Game.OffenseLocation(12) = 4
                        Game.OffenseLocation(14) = 5
                    Else
                        ' Same defaults as versions 1 and 2. The ball spots that reach here (1, 6,
                        ' 7, 10, 11, 15, 16) are none of spots 2, 3, 4, 12 or 13, so the ball
                        ' handler keeps his spot.
                        Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                        ' Example: the ball is on spot 10 and slot 4 holds it. He stays on 10,
                        ' slots 1, 2, 3 and 5 take 2, 4, 3 and 13, and spot 12 stays empty.
                        For j = 1 To 5
                            If Game.PlayerWithBall <> j Then
                                If j = 1 Then
                                    Game.OffenseLocation(2) = j
                                ElseIf j = 2 Then
                                    Game.OffenseLocation(4) = j
                                ElseIf j = 3 Then
                                    Game.OffenseLocation(3) = j
                                ElseIf j = 4 Then
                                    Game.OffenseLocation(12) = j
                                ElseIf j = 5 Then
                                    Game.OffenseLocation(13) = j
                                End If
                            End If
                        Next j
                    End If
                End If
            End If
            'Offense 9
        ElseIf PlayCall.OffenseSet = 9 Then
            ' Set 9 never looks at PlayStage. The layout comes only from the version and the ball
            ' spot left by the previous stage.
            sng1 = Int(Rnd() * 100) + 1
            ' Each layout written for this set puts slot 1 on spot 1. The only exception is the
            ' default branches, when slot 1 himself holds the ball and stays on the ball spot.
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 2 Then
                If Game.BallPosition = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf Game.BallPosition = 2 Then
                    ' The layout for ball spots 7 and 8 below is this one with slot 4 fixed on 8.
                    ' The draw is used only here and in the ball-on-3 case.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(7) = 3
                    ' Slot 4's PrefPerim chooses spot 4 over 8 on this draw, with no +20.
                    If sng1 <= CourtPlayers(Game.Possession, 4).Rating_PrefPerim Then
                        Game.OffenseLocation(4) = 4
                    Else
                        Game.OffenseLocation(8) = 4
                    End If
                    Game.OffenseLocation(10) = 5
                ElseIf Game.BallPosition = 3 Then
                    ' The layout for ball spots 6 and 9 below is this one with slot 4 fixed on 9.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(6) = 2
                    Game.OffenseLocation(3) = 3
                    If sng1 <= CourtPlayers(Game.Possession, 4).Rating_PrefPerim Then
                        Game.OffenseLocation(5) = 4
                    Else
                        Game.OffenseLocation(9) = 4
                    End If
                    Game.OffenseLocation(11) = 5
                ElseIf Game.BallPosition = 4 Or Game.BallPosition = 12 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(10) = 3
                    Game.OffenseLocation(4) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf Game.BallPosition = 5 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(11) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(5) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 6 Or Game.BallPosition = 9 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(6) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(9) = 4
                    Game.OffenseLocation(11) = 5
                ElseIf Game.BallPosition = 7 Or Game.BallPosition = 8 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(7) = 3
                    Game.OffenseLocation(8) = 4
                    Game.OffenseLocation(10) = 5
                ElseIf Game.BallPosition = 10 Then
                    ' Each case puts the ball handler on spot 10.
                    If Game.PlayerWithBall = 3 Then
                        ' With slot 3 on the ball, this reuses the layout for ball spots 4 and 12,
                        ' which has him on 10. With slot 5 on the ball, it reuses the layout for
                        ' ball spots 7 and 8, which has him on 10.
                        Game.OffenseLocation(1) = 1
                        Game.OffenseLocation(2) = 2
                        Game.OffenseLocation(10) = 3
                        Game.OffenseLocation(4) = 4
                        Game.OffenseLocation(12) = 5
                    ElseIf Game.PlayerWithBall = 5 Then
                        Game.OffenseLocation(1) = 1
                        Game.OffenseLocation(2) = 2
                        Game.OffenseLocation(7) = 3
                        Game.OffenseLocation(8) = 4
                        Game.OffenseLocation(10) = 5
                    End If
                ElseIf Game.BallPosition = 11 Then
                    ' Each case puts the ball handler on spot 11.
                    If Game.PlayerWithBall = 2 Then
                        ' With slot 2 on the ball, this reuses the ball-on-5 layout. With slot 5
                        ' on the ball, it reuses the layout for ball spots 6 and 9. Each puts the
                        ' handler on 11.
                        Game.OffenseLocation(1) = 1
                        Game.OffenseLocation(11) = 2
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(5) = 4
                        Game.OffenseLocation(13) = 5
                    ElseIf Game.PlayerWithBall = 5 Then
                        Game.OffenseLocation(1) = 1
                        Game.OffenseLocation(6) = 2
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(9) = 4
                        Game.OffenseLocation(11) = 5
                    End If
                ElseIf Game.BallPosition = 13 Then
                    ' Each case puts the ball handler on spot 13.
                    If Game.PlayerWithBall = 4 Then
                        ' With slot 4 on the ball, this reuses the ball-on-1 layout. With slot 5
                        ' on the ball, it reuses the ball-on-5 layout.
                        Game.OffenseLocation(1) = 1
                        Game.OffenseLocation(2) = 2
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(13) = 4
                        Game.OffenseLocation(14) = 5
                    ElseIf Game.PlayerWithBall = 5 Then
                        Game.OffenseLocation(1) = 1
                        Game.OffenseLocation(11) = 2
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(5) = 4
                        Game.OffenseLocation(13) = 5
                    End If
                ElseIf Game.BallPosition = 14 Then
                    ' The ball-on-14 layout is the same as the ball-on-1 layout.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                Else
                    ' Only ball spots 15 and 16 reach here, and neither is among the defaults 1,
                    ' 2, 3, 13 and 14.
                    Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                    ' Example: the ball is on spot 16 and slot 3 holds it. He stays on 16, slots
                    ' 1, 2, 4 and 5 take 1, 2, 13 and 14, and spot 3 stays empty.
                    For j = 1 To 5
                        If Game.PlayerWithBall <> j Then
                            If j = 1 Then
                                Game.OffenseLocation(1) = j
                            ElseIf j = 2 Then
                                Game.OffenseLocation(2) = j
                            ElseIf j = 3 Then
                                Game.OffenseLocation(3) = j
                            ElseIf j = 4 Then
                                Game.OffenseLocation(13) = j
                            ElseIf j = 5 Then
                                Game.OffenseLocation(14) = j
                            End If
                        End If
                    Next j
                End If
            ElseIf PlayCall.PlayVersion = 3 Or PlayCall.PlayVersion = 4 Then
                ' With the ball back on 1, 12 or 13, the players return to the starting layout.
                If Game.BallPosition = 1 Or Game.BallPosition = 12 Or Game.BallPosition = 13 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf Game.BallPosition = 2 Then
                    ' Compared with the starting layout, the ball on 2 sends slot 3 to 14 and slot
                    ' 5 to 12. The ball on 3 sends slot 2 to 14 and slot 5 to 12.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(14) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf Game.BallPosition = 3 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(14) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf Game.BallPosition = 14 Then
                    Game.OffenseLocation(1) = 1
                    ' Slots 1 and 4 keep spots 1 and 13. The ball handler takes 14 and the other
                    ' two fill in around him.
                    If Game.PlayerWithBall = 2 Then
                        Game.OffenseLocation(14) = 2
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(12) = 5
                    ElseIf Game.PlayerWithBall = 3 Then
                        Game.OffenseLocation(2) = 2
                        Game.OffenseLocation(14) = 3
                        Game.OffenseLocation(12) = 5
                    ElseIf Game.PlayerWithBall = 5 Then
                        Game.OffenseLocation(2) = 2
                        Game.OffenseLocation(3) = 3
                        Game.OffenseLocation(14) = 5
                    End If
                    ' This write comes after the handler cases, so slot 4 takes 13 whoever holds
                    ' the ball.
                    Game.OffenseLocation(13) = 4
                Else
                    ' Ball spots 4 to 11, 15 and 16 reach here, none of which is a default spot,
                    ' so the ball handler keeps his.
                    Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                    ' Example: the ball is on spot 6 and slot 5 holds it. He stays on 6, slots 1
                    ' to 4 take 1, 2, 3 and 13, and spot 14 stays empty.
                    For j = 1 To 5
                        If Game.PlayerWithBall <> j Then
                            If j = 1 Then
                                Game.OffenseLocation(1) = j
                            ElseIf j = 2 Then
                                Game.OffenseLocation(2) = j
                            ElseIf j = 3 Then
                                Game.OffenseLocation(3) = j
                            ElseIf j = 4 Then
                                Game.OffenseLocation(13) = j
                            ElseIf j = 5 Then
                                Game.OffenseLocation(14) = j
                            End If
                        End If
                    Next j
                End If
            End If
            'Offense 10
        ElseIf PlayCall.OffenseSet = 10 Then
            ' Set 10 never looks at PlayStage either. The layout comes from the version and the
            ' ball spot.
            sng1 = Int(Rnd() * 100) + 1
            ' In versions 1 and 2, each listed case keeps slots 3, 4 and 5 on spots 3, 12 and 13.
            ' Only slots 1 and 2 change, and the draw matters only for ball spots 2, 3, 12 and 13.
            If PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 2 Then
                If Game.BallPosition = 1 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 2 Or Game.BallPosition = 12 Then
                    Game.OffenseLocation(2) = 1
                    ' Slot 2 takes the spot on the ball's side, 4 or 8, with a chance of his
                    ' PrefPerim plus 20. PrefPerim 60 makes it 80 percent.
                    If sng1 <= (CourtPlayers(Game.Possession, 2).Rating_PrefPerim + 20) Then
                        Game.OffenseLocation(4) = 2
                    Else
                        Game.OffenseLocation(8) = 2
                    End If
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 3 Or Game.BallPosition = 13 Then
                    Game.OffenseLocation(2) = 1
                    If sng1 <= (CourtPlayers(Game.Possession, 2).Rating_PrefPerim + 20) Then
                        Game.OffenseLocation(5) = 2
                    Else
                        Game.OffenseLocation(9) = 2
                    End If
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 4 Then
                    ' With the ball on 4, 5, 8 or 9, slot 1 returns to spot 1 and slot 2 takes the
                    ' ball spot itself.
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(4) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 5 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(5) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 8 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(8) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                ElseIf Game.BallPosition = 9 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(9) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(12) = 4
                    Game.OffenseLocation(13) = 5
                Else
                    ' Ball spots 6, 7, 10, 11 and 14 to 16 reach here, none of which is a default
                    ' spot.
                    Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                    ' Example: the ball is on spot 11 and slot 1 holds it. He stays on 11, slots 2
                    ' to 5 take 2, 3, 12 and 13, and spot 1 stays empty.
                    For j = 1 To 5
                        If Game.PlayerWithBall <> j Then
                            If j = 1 Then
                                Game.OffenseLocation(1) = j
                            ElseIf j = 2 Then
                                Game.OffenseLocation(2) = j
                            ElseIf j = 3 Then
                                Game.OffenseLocation(3) = j
                            ElseIf j = 4 Then
                                Game.OffenseLocation(12) = j
                            ElseIf j = 5 Then
                                Game.OffenseLocation(13) = j
                            End If
                        End If
                    Next j
                End If
            ElseIf PlayCall.PlayVersion = 3 Or PlayCall.PlayVersion = 4 Then
                ' Versions 3 and 4 keep slots 2, 3 and 4 on spots 2, 3 and 13 in each listed case.
                ' Slot 1 goes to 4 when the ball is on 2, 4 or 12 and to 5 when it is on 3, 5 or
                ' 13. Slot 5 moves from 14 to 12 once the ball is on 4, 5, 12 or 13. No draw is
                ' used in these versions.
                If Game.BallPosition = 1 Or Game.BallPosition = 14 Then
                    Game.OffenseLocation(1) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf Game.BallPosition = 2 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf Game.BallPosition = 3 Then
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(14) = 5
                ElseIf Game.BallPosition = 4 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf Game.BallPosition = 5 Then
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf Game.BallPosition = 12 Then
                    Game.OffenseLocation(4) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                ElseIf Game.BallPosition = 13 Then
                    Game.OffenseLocation(5) = 1
                    Game.OffenseLocation(2) = 2
                    Game.OffenseLocation(3) = 3
                    Game.OffenseLocation(13) = 4
                    Game.OffenseLocation(12) = 5
                Else
                    ' Ball spots 6 to 11, 15 and 16 reach here, none of which is a default spot.
                    Game.OffenseLocation(Game.BallPosition) = Game.PlayerWithBall
                    ' Example: the ball is on spot 9 and slot 2 holds it. He stays on 9, slots 1,
                    ' 3, 4 and 5 take 1, 3, 12 and 13, and spot 2 stays empty.
                    For j = 1 To 5
                        If Game.PlayerWithBall <> j Then
                            If j = 1 Then
                                Game.OffenseLocation(1) = j
                            ElseIf j = 2 Then
                                Game.OffenseLocation(2) = j
                            ElseIf j = 3 Then
                                Game.OffenseLocation(3) = j
                            ElseIf j = 4 Then
                                Game.OffenseLocation(12) = j
                            ElseIf j = 5 Then
                                Game.OffenseLocation(13) = j
                            End If
                        End If
                    Next j
                End If
            End If
            'Offense 11
        ElseIf PlayCall.OffenseSet = 11 Then
            ' At stage 2 the stage 1 layout is kept, since the copy loop above did not clear it.
            If PlayCall.PlayStage <> 2 Then
                For i = 1 To 5
                    ' Matching is by PlayerID, so the first called player goes on spot 1 whatever
                    ' slot he fills. If no player on the court has that ID, spot 1 stays empty.
                    If CourtPlayers(Game.Possession, i).PlayerID = Teams(Game.Possession).PlayerCalled(1) Then
                        Game.OffenseLocation(1) = i
                    End If
                Next i

                ' With spot 1 held by the first called player, at most three players are placed
                ' before any draw below, and every draw range has at least four spots. So each
                ' retry loop finds an empty spot.
                For i = 1 To 5
                    If CourtPlayers(Game.Possession, i).PlayerID = Teams(Game.Possession).PlayerCalled(2) Then
                        sng1 = Int(Rnd() * 100) + 1
                        GotIt = False
                        ' The second called player's bands merge jumper and drive into one.
                        ' Example: PrefPost 25, PrefDunk 5, PrefJumper 30 and PrefDrive 20 give a
                        ' post spot for 1 to 30, one of 6, 7, 10, 11, 14 for 31 to 80, and spots 2
                        ' to 5 for 81 to 100.
                        If sng1 <= (CourtPlayers(Game.Possession, i).Rating_PrefPost + CourtPlayers(Game.Possession, i).Rating_PrefDunk) Then
                            ' Unlike the ordered search of free-lance stage 1, this picks among
                            ' the five post spots at random and draws again until it hits an empty
                            ' one.
                            Do Until GotIt
                                ' A draw from 1 to 5 is mapped onto the five post spots 8, 9, 12,
                                ' 13 and 15.
                                j = Int(5 * Rnd()) + 1
                                ' After this If chain, j holds a spot number, not a slot, and that
                                ' spot is then tested and filled.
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
                                If Game.OffenseLocation(j) = 0 Then
                                    Game.OffenseLocation(j) = i
                                    GotIt = True
                                End If
                            Loop
                        ElseIf sng1 <= (CourtPlayers(Game.Possession, i).Rating_PrefPost + CourtPlayers(Game.Possession, i).Rating_PrefDunk + CourtPlayers(Game.Possession, i).Rating_PrefJumper + CourtPlayers(Game.Possession, i).Rating_PrefDrive) Then
                            Do Until GotIt
                                ' A draw from 1 to 5 is mapped onto spots 6, 7, 10, 11 and 14.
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
                                If Game.OffenseLocation(j) = 0 Then
                                    Game.OffenseLocation(j) = i
                                    GotIt = True
                                End If
                            Loop
                        Else
                            Do Until GotIt
                                ' Int(4 * Rnd()) + 2 gives spots 2 to 5, never spot 1.
                                j = Int(4 * Rnd()) + 2
                                ' Only the first called player has been placed before this loop,
                                ' and his spot 1 lies outside every range drawn for the second
                                ' called player.
                                If Game.OffenseLocation(j) = 0 Then
                                    Game.OffenseLocation(j) = i
                                    GotIt = True
                                End If
                            Loop
                        End If
                    End If
                Next i

                For i = 1 To 5
                    ' The remaining players are placed after both called players, so their draws
                    ' already see spot 1 and the second called player's spot as taken.
                    If CourtPlayers(Game.Possession, i).PlayerID <> Teams(Game.Possession).PlayerCalled(1) And CourtPlayers(Game.Possession, i).PlayerID <> Teams(Game.Possession).PlayerCalled(2) Then
                        sng1 = Int(Rnd() * 100) + 1
                        GotIt = False
                        ' Their bands have three parts, like the second called player's: post
                        ' first, then jumper and drive merged into one, then perimeter for draws
                        ' above the four-rating sum.
                        If sng1 <= (CourtPlayers(Game.Possession, i).Rating_PrefPost + CourtPlayers(Game.Possession, i).Rating_PrefDunk) Then
                            Do Until GotIt
                                ' Int(7 * Rnd()) + 8 gives spots 8 to 14. None of the ranges used
                                ' for the remaining players includes spot 1, so the first called
                                ' player keeps it.
                                j = Int(7 * Rnd()) + 8
                                If Game.OffenseLocation(j) = 0 Then
                                    Game.OffenseLocation(j) = i
                                    GotIt = True
                                End If
                            Loop
                        ElseIf sng1 <= (CourtPlayers(Game.Possession, i).Rating_PrefPost + CourtPlayers(Game.Possession, i).Rating_PrefDunk + CourtPlayers(Game.Possession, i).Rating_PrefJumper + CourtPlayers(Game.Possession, i).Rating_PrefDrive) Then
                            Do Until GotIt
                                ' Int(8 * Rnd()) + 2 gives spots 2 to 9. This is a wider range
                                ' than the five fixed spots the second called player can draw in
                                ' the same band.
                                j = Int(8 * Rnd()) + 2
                                If Game.OffenseLocation(j) = 0 Then
                                    Game.OffenseLocation(j) = i
                                    GotIt = True
                                End If
                            Loop
                        Else
                            Do Until GotIt
                                j = Int(4 * Rnd()) + 2
                                If Game.OffenseLocation(j) = 0 Then
                                    Game.OffenseLocation(j) = i
                                    GotIt = True
                                End If
                            Loop
                        End If
                    End If
                Next i
            End If
            'Offense 12
        ElseIf PlayCall.OffenseSet = 12 Then
            ' At stage 2 the stage 1 layout is kept. The two called players take spots 6 and 10;
            ' the rest take fixed spots by slot (3, 5, 7, 11, 13), none of which is 6 or 10.
            If PlayCall.PlayStage <> 2 Then
                ' Spots 6 and 10 go to the called players by PlayerID, so their slot numbers do
                ' not matter. If no player on the court matches a called ID, that spot stays
                ' empty.
                For i = 1 To 5
                    If CourtPlayers(Game.Possession, i).PlayerID = Teams(Game.Possession).PlayerCalled(1) Then
                        Game.OffenseLocation(6) = i
                        ' The scan that follows the offense placement sets BallPosition again from
                        ' PlayerWithBall. The 6 written here only stands if the ball handler ends
                        ' up on no spot.
                        Game.BallPosition = 6
                    End If
                    If CourtPlayers(Game.Possession, i).PlayerID = Teams(Game.Possession).PlayerCalled(2) Then
                        Game.OffenseLocation(10) = i
                    End If
                Next i

                For i = 1 To 5
                    If CourtPlayers(Game.Possession, i).PlayerID <> Teams(Game.Possession).PlayerCalled(1) And CourtPlayers(Game.Possession, i).PlayerID <> Teams(Game.Possession).PlayerCalled(2) Then
                        ' Example: with the called players in slots 2 and 4, slots 1, 3 and 5 take
                        ' 3, 7 and 13, and spots 5 and 11 stay empty.
                        If i = 1 Then
                            Game.OffenseLocation(3) = 1
                        ElseIf i = 2 Then
                            Game.OffenseLocation(5) = 2
                        ElseIf i = 3 Then
                            Game.OffenseLocation(7) = 3
                        ElseIf i = 4 Then
                            Game.OffenseLocation(11) = 4
                        ElseIf i = 5 Then
                            Game.OffenseLocation(13) = 5
                        End If
                    End If
                Next i
            End If
            'Offense 13
        ElseIf PlayCall.OffenseSet = 13 Then
            ' Set 13 follows the same stage rule as sets 11 and 12. Stage 2 keeps the layout, and
            ' every other stage rebuilds it, including a fresh draw for the second called player's
            ' spot.
            If PlayCall.PlayStage <> 2 Then
                For i = 1 To 5
                    If CourtPlayers(Game.Possession, i).PlayerID = Teams(Game.Possession).PlayerCalled(1) Then
                        Game.OffenseLocation(1) = i
                    End If
                    If CourtPlayers(Game.Possession, i).PlayerID = Teams(Game.Possession).PlayerCalled(2) Then
                        ' Int(2 * Rnd()) + 2 gives spot 2 or 3 with even odds.
                        j = Int(2 * Rnd()) + 2
                        ' The spot not chosen, 2 or 3, stays empty, because none of the fixed
                        ' spots below is 2 or 3.
                        Game.OffenseLocation(j) = i
                    End If
                Next i

                ' The fixed spots 4, 5, 7, 14 and 13 never collide with the called players' spots
                ' 1, 2 and 3.
                For i = 1 To 5
                    If CourtPlayers(Game.Possession, i).PlayerID <> Teams(Game.Possession).PlayerCalled(1) And CourtPlayers(Game.Possession, i).PlayerID <> Teams(Game.Possession).PlayerCalled(2) Then
                        ' Example: with the called players in slots 1 and 3, slots 2, 4 and 5 take
                        ' 5, 14 and 13, and spot 7 stays empty.
                        If i = 1 Then
                            Game.OffenseLocation(4) = 1
                        ElseIf i = 2 Then
                            Game.OffenseLocation(5) = 2
                        ElseIf i = 3 Then
                            Game.OffenseLocation(7) = 3
                        ElseIf i = 4 Then
                            Game.OffenseLocation(14) = 4
                        ElseIf i = 5 Then
                            Game.OffenseLocation(13) = 5
                        End If
                    End If
                Next i
            End If
            'Playbook plays
        ElseIf PlayCall.OffenseSet > 13 Then
            ' The play is looked up by the same PlayIDs index as at the top of the routine. This
            ' branch runs only when the play was neither finished nor dropped there.
            For i = 1 To 5
                ' GetLocation gives slot i's spot for this stage. If two slots get the same spot,
                ' the higher slot is the one left on it.
                Game.OffenseLocation(PlayList.Item(Teams(Game.Possession).PlayIDs(PlayCall.OffenseSet - 13)).GetLocation(i, PlayCall.PlayStage)) = i
            Next i
        End If

        ' The ball spot is recomputed from wherever the ball handler was placed by the branch
        ' above. If no spot holds him, BallPosition keeps its earlier value. Every defense set
        ' below is keyed off this value, so this scan has to run after the offense is placed and
        ' before the defense.
        For j = 1 To 16
            ' The comparison is by value, so if the ball handler appears on more than one spot,
            ' the highest index wins. A PlayerWithBall of 0 would match every empty spot.
            If Game.PlayerWithBall = Game.OffenseLocation(j) Then
                Game.BallPosition = j
            End If
        Next j

        'Defense 1 Man-2-Man
        If PlayCall.DefenseSet = 1 Then
            ' The man-to-man set follows the attackers alone and does not use the ball spot found
            ' by the scan above.
            For j = 1 To 16 'copy defensive locations from offense locations
                ' Only occupied spots are copied. For sets 11 to 13 at stage 2, the other spots
                ' still hold the previous stage's defenders, because nothing was cleared.
                If Game.OffenseLocation(j) > 0 Then
                    ' Each defender takes the same spot index as the attacker he guards, and the
                    ' attacker's DefendedBy names the defending slot. Spots with no attacker keep
                    ' their defense value from above.
                    Game.DefenseLocation(j) = CourtPlayers(Game.Possession, Game.OffenseLocation(j)).DefendedBy
                End If
            Next j
            'check matchups
            Call InYourFace()
            'Defense 2 Zone
        ElseIf PlayCall.DefenseSet = 2 Then
            ' The zone places defenders only by ball spot; where the attackers stand plays no
            ' part.
            If Game.BallPosition = 1 Then
                Game.DefenseLocation(11) = 1
                Game.DefenseLocation(10) = 2
                Game.DefenseLocation(13) = 3
                Game.DefenseLocation(12) = 4
                Game.DefenseLocation(15) = 5
            ElseIf Game.BallPosition = 2 Then
                Game.DefenseLocation(10) = 1
                Game.DefenseLocation(2) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(8) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 3 Then
                Game.DefenseLocation(3) = 1
                Game.DefenseLocation(11) = 2
                Game.DefenseLocation(9) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition = 4 Then
                Game.DefenseLocation(10) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(4) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 5 Then
                Game.DefenseLocation(7) = 1
                Game.DefenseLocation(11) = 2
                Game.DefenseLocation(5) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition Mod 2 <> 1 Then 'even
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(8) = 4
                Game.DefenseLocation(12) = 5
            Else
                ' The odd ball spots above 5 (7, 9, 11, 13 and 15) share this layout.
                Game.DefenseLocation(7) = 1
                Game.DefenseLocation(14) = 2
                Game.DefenseLocation(9) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(13) = 5
            End If
            'Defense 3 fullcourt
        ElseIf PlayCall.DefenseSet = 3 Then
            ' The fullcourt set has layouts for ball spots 1 to 11 and 14.
            If Game.BallPosition = 1 Then '1
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(2) = 2
                Game.DefenseLocation(3) = 3
                Game.DefenseLocation(14) = 4
                Game.DefenseLocation(15) = 5
            ElseIf Game.BallPosition = 2 Then '2
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(2) = 2
                Game.DefenseLocation(13) = 3
                Game.DefenseLocation(10) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 3 Then '3
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(12) = 2
                Game.DefenseLocation(3) = 3
                Game.DefenseLocation(11) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition = 4 Then '4
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(12) = 4
                Game.DefenseLocation(4) = 5
            ElseIf Game.BallPosition = 5 Then '5
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(15) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(13) = 4
                Game.DefenseLocation(5) = 5
            ElseIf Game.BallPosition = 6 Then '6
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 7 Then '7
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition = 8 Then '8
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(12) = 4
                Game.DefenseLocation(8) = 5
            ElseIf Game.BallPosition = 9 Then '9
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(15) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(13) = 4
                Game.DefenseLocation(9) = 5
            ElseIf Game.BallPosition = 10 Then '10
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(2) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(10) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 11 Then '11
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(3) = 3
                Game.DefenseLocation(11) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition = 14 Then '14
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(14) = 4
                Game.DefenseLocation(15) = 5
            Else
                ' For the ball on 12, 13, 15, 16 or any other value, the defenders go back to the
                ' spots saved in OldDefense before this call.
                For j = 1 To 16
                    Game.DefenseLocation(j) = OldDefense(j)
                Next j
            End If
            'Defense 4 box 1
        ElseIf PlayCall.DefenseSet = 4 Then
            ' Box 1 also places defenders only by ball spot, with the same parity split above spot
            ' 5.
            If Game.BallPosition = 1 Then
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(10) = 2
                Game.DefenseLocation(11) = 3
                Game.DefenseLocation(12) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition = 2 Then
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(2) = 2
                Game.DefenseLocation(14) = 3
                Game.DefenseLocation(8) = 4
                Game.DefenseLocation(15) = 5
            ElseIf Game.BallPosition = 3 Then
                Game.DefenseLocation(1) = 1
                Game.DefenseLocation(14) = 2
                Game.DefenseLocation(3) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(9) = 5
            ElseIf Game.BallPosition = 4 Then
                Game.DefenseLocation(10) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(4) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 5 Then
                Game.DefenseLocation(11) = 1
                Game.DefenseLocation(15) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(13) = 4
                Game.DefenseLocation(5) = 5
            ElseIf Game.BallPosition Mod 2 <> 1 Then
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(8) = 4
                Game.DefenseLocation(12) = 5
            Else
                ' The odd-spot layout uses the same five spots as the zone's odd layout (7, 9, 13,
                ' 14 and 15) but gives them to different defenders.
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(15) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(13) = 4
                Game.DefenseLocation(9) = 5
            End If
            'Defense 5 box 2
        ElseIf PlayCall.DefenseSet = 5 Then
            ' Box 2 uses the same ball-spot keys as box 1, with different defender spots.
            If Game.BallPosition = 1 Then
                ' Box 2 differs from box 1 only in where defender slot 1 stands. He is on 14 when
                ' the ball is on 1, on 10 when it is on 2, 4 or an even spot above 5, and on 11
                ' when it is on 3, 5 or an odd spot above 5. Every other defender matches box 1.
                Game.DefenseLocation(14) = 1
                Game.DefenseLocation(10) = 2
                Game.DefenseLocation(11) = 3
                Game.DefenseLocation(12) = 4
                Game.DefenseLocation(13) = 5
            ElseIf Game.BallPosition = 2 Then
                Game.DefenseLocation(10) = 1
                Game.DefenseLocation(2) = 2
                Game.DefenseLocation(14) = 3
                Game.DefenseLocation(8) = 4
                Game.DefenseLocation(15) = 5
            ElseIf Game.BallPosition = 3 Then
                Game.DefenseLocation(11) = 1
                Game.DefenseLocation(14) = 2
                Game.DefenseLocation(3) = 3
                Game.DefenseLocation(15) = 4
                Game.DefenseLocation(9) = 5
            ElseIf Game.BallPosition = 4 Then
                Game.DefenseLocation(10) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(4) = 4
                Game.DefenseLocation(12) = 5
            ElseIf Game.BallPosition = 5 Then
                Game.DefenseLocation(11) = 1
                Game.DefenseLocation(15) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(13) = 4
                Game.DefenseLocation(5) = 5
            ElseIf Game.BallPosition Mod 2 <> 1 Then 'even
                Game.DefenseLocation(10) = 1
                Game.DefenseLocation(6) = 2
                Game.DefenseLocation(15) = 3
                Game.DefenseLocation(8) = 4
                Game.DefenseLocation(12) = 5
            Else
                Game.DefenseLocation(11) = 1
                Game.DefenseLocation(15) = 2
                Game.DefenseLocation(7) = 3
                Game.DefenseLocation(13) = 4
                Game.DefenseLocation(9) = 5
            End If
        End If

        ' All locations and the ball spot are set before the move timer is enabled, because
        ' enabling it resumes the animation.
        MoveName = "HC"
        frmGameScreen.MoveTimer.Enabled = True
    End Sub

#End Region

End Class
