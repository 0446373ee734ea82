Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameEngine

    ''' <summary>
    ''' Resolves one half-court action for the ball handler: steal, offensive mistake, foul, drive,
    ''' help rotation, then a shot or a kick-out pass. The outcome is left in hjp.PlayFlag for the
    ''' caller.
    ''' </summary>
    Private Sub ResolveDrive()
        ' Set once from CheckForSteal and never changed afterwards. When it is True and neither a
        ' foul nor a mistake is flagged, all drive logic is skipped and the steal branch near the
        ' end places the ball image and picks a fast break or a reset to spot 1.
        Dim BallStolen As Boolean
        ' Loop flag shared by every random relocation loop. Each relocation block sets it False
        ' first, and each loop exits only after one candidate spot was found empty and filled.
        Dim spotFound As Boolean
        ' Holds the CheckForOffenseMistake result. It stays False whenever that check is skipped,
        ' so a steal or a foul already set on entry can never route into the mistake branch.
        Dim SecDefendersAway As Boolean
        ' Becomes True only when a help defender rotates toward the ball. It gates CheckForOffFoul
        ' on a successful drive and is the first test in the shot-or-pass decision, where False
        ' always forces a shot.
        Dim AddChance As Boolean
        ' Reused for every random pick in the method: spot choices from 1 to 4 or 1 to 5, the 1 to
        ' 100 roll for DefSpot following to 16, and the 1 to 100 roll for passing off a drive.
        Dim RandomVal As Short
        Dim StatTemp As Short
        ' Sum of the two preference ratings. Only its sign matters to the guard below, since the
        ' split itself is computed from Rating_PrefDrive alone.
        Dim DriveDunkTotal As Short
        Dim HomeDriveChance As Short
        ' Complement of HomeDriveChance, compared against ShotActionRoll. A larger value sends
        ' more successful drives straight to 16 instead of to a side spot.
        Dim HomeShotChance As Short
        ' Used only for the fast-break roll after a steal.
        Dim Roll As Short
        Dim ShotActionRoll As Short
        ' Spot index a rotating helper vacated, used later as an index into OffenseLocation to
        ' find the pass target. Nothing on a Short gives 0, so with no rotation it stays 0.
        Dim TempDefNum As Short = Nothing
        ' Assigned and compared only on the perimeter path when DefenseSet is 1.
        Dim DriveResult As String

        ' The rotation code only ever sets AddChance to True, so it must start False for the
        ' shot-or-pass test to read whether a helper actually moved during this call.
        AddChance = False
        SecDefendersAway = False

        ' Drive share is Rating_PrefDrive out of PrefDrive plus PrefDunk, truncated. For example,
        ' 30 and 70 give a drive chance of 30 and a shot chance of 70. When both are 0 the guard
        ' avoids dividing by zero, the drive chance is 0 and every roll counts as a shot.
        DriveDunkTotal = CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDrive + CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDunk

        If DriveDunkTotal > 0 Then
            ' Int truncates, so ratings of 1 and 2 give 33.33, truncated to 33 for the drive and
            ' 67 for the shot. The two chances always add up to 100.
            HomeDriveChance = Int(CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_PrefDrive / DriveDunkTotal * 100)
        Else
            HomeDriveChance = 0
        End If

        HomeShotChance = 100 - HomeDriveChance
        ' Rolled once, before anything else happens, and used only after a successful drive. A
        ' roll of 1 to 100 at or below HomeShotChance sends the handler to 16.
        ShotActionRoll = Int(100 * Rnd()) + 1

        ' The steal check runs first. The mistake check runs only when there was no steal and
        ' FoulOnPlay is still False after hne, so one play yields at most one of steal or mistake.
        BallStolen = CheckForSteal()

        If Not BallStolen And Not Game.FoulOnPlay Then
            ' The mistake result only chooses a branch below. This method changes no court
            ' positions for it beyond the reset done in the mistake branch.
            SecDefendersAway = CheckForOffenseMistake()
        End If

        ' Dispatch on the two flags. No foul and no mistake runs the drive or steal logic. A
        ' mistake without a foul resets for an inbound. A foul without a mistake goes to the
        ' team-foul check. With both True, no branch matches and PlayFlag keeps its previous
        ' value.
        If Not Game.FoulOnPlay And Not SecDefendersAway Then
            If Not BallStolen Then
                ' Perimeter spots below 12, plus 14, get a drive or a relocation. Spots 12, 13 and
                ' 15, 16, and anything above 14 take the near-basket path, where the handler
                ' always ends at 16.
                If Game.BallPosition < 12 Or Game.BallPosition = 14 Then
                    ' DefenseSet = 1 means the drive is contested by B3AAA. Any other value moves
                    ' the ball without a drive.
                    If PlayCall.DefenseSet = 1 Then
                        ' CheckForOneOnOne runs before the DrivesFaced update, so the stat counts
                        ' every contested drive whatever its outcome.
                        DriveResult = CheckForOneOnOne()

                        ' DrivesFaced is counted only when hib is above 0, since hib indexes the
                        ' defender stats.
                        If DefSpot > 0 Then
                            StatTemp = CourtStats(Game.Defenders, DefSpot).DrivesFaced + 1
                            CourtStats(Game.Defenders, DefSpot).DrivesFaced = StatTemp
                        End If

                        ' Only the exact string "Offense" counts as a successful drive. Any other
                        ' return from B3AAA takes the stopped-drive path below.
                        If DriveResult = "Offense" Then
                            ' Odd spots drive toward 13 and even spots toward 12. Both fall back
                            ' to 15 and then to 16. Spot 16 is taken whether or not someone is
                            ' already on it.
                            If Game.BallPosition Mod 2 = 1 Then
                                ' The old spot is cleared before the new one is written, so the
                                ' handler never holds two OffenseLocation slots.
                                Game.OffenseLocation(Game.BallPosition) = 0

                                ' Example with drive 30 and shot 70: a roll of 45 goes straight to
                                ' 16. A roll of 85 tries 13, then 15, then falls back to 16. A
                                ' player with both preferences at 0 has a shot chance of 100, so
                                ' every successful drive reaches 16.
                                If ShotActionRoll <= HomeShotChance Then
                                    Game.OffenseLocation(16) = Game.PlayerWithBall
                                    Game.BallPosition = 16
                                ElseIf Game.OffenseLocation(13) = 0 Then
                                    Game.OffenseLocation(13) = Game.PlayerWithBall
                                    Game.BallPosition = 13
                                ElseIf Game.OffenseLocation(15) = 0 Then
                                    Game.OffenseLocation(15) = Game.PlayerWithBall
                                    Game.BallPosition = 15
                                Else
                                    Game.OffenseLocation(16) = Game.PlayerWithBall
                                    Game.BallPosition = 16
                                End If
                            Else
                                ' Spot 14 is even, so a successful drive from 14 also heads toward
                                ' 12 first.
                                Game.OffenseLocation(Game.BallPosition) = 0

                                If ShotActionRoll <= HomeShotChance Then
                                    Game.OffenseLocation(16) = Game.PlayerWithBall
                                    Game.BallPosition = 16
                                ElseIf Game.OffenseLocation(12) = 0 Then
                                    Game.OffenseLocation(12) = Game.PlayerWithBall
                                    Game.BallPosition = 12
                                ElseIf Game.OffenseLocation(15) = 0 Then
                                    Game.OffenseLocation(15) = Game.PlayerWithBall
                                    Game.BallPosition = 15
                                Else
                                    Game.OffenseLocation(16) = Game.PlayerWithBall
                                    Game.BallPosition = 16
                                End If
                            End If

                            ' While PassedOffDrive is True, no helper rotates and AddChance stays
                            ' False, so the decision below is always a shot.
                            If Not PlayCall.PassedOffDrive Then
                                If Game.BallPosition = 16 Then
                                    ' For a ball at 16, helpers are tried from 15, then 12, then
                                    ' 13, and only the first that qualifies moves. A helper
                                    ' qualifies with Block of 35 or more, or Defender of 25 or
                                    ' more. For example, Block 20 with Defender 25 qualifies, but
                                    ' Block 34 with Defender 24 does not. The helper overwrites
                                    ' whatever was listed in DefenseLocation(16).
                                    If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(16) = Game.DefenseLocation(15)
                                        Game.DefenseLocation(15) = 0
                                        AddChance = True
                                        ' TempDefNum stores the slot index, not the player number.
                                        ' The pass decision later looks up OffenseLocation at this
                                        ' index, so the offensive player standing where the helper
                                        ' was becomes the target.
                                        TempDefNum = 15
                                    ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(16) = Game.DefenseLocation(12)
                                        Game.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(16) = Game.DefenseLocation(13)
                                        Game.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                ElseIf Game.BallPosition = 15 Then
                                    ' With the ball at 15, the order is 16, then 12, then 13. The
                                    ' helper moves into the ball's spot, its old slot is zeroed,
                                    ' and TempDefNum records which slot that was.
                                    If Game.DefenseLocation(16) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(16)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(16)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(15) = Game.DefenseLocation(16)
                                        Game.DefenseLocation(16) = 0
                                        AddChance = True
                                        TempDefNum = 16
                                    ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(15) = Game.DefenseLocation(12)
                                        Game.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(15) = Game.DefenseLocation(13)
                                        Game.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                ElseIf Game.BallPosition = 12 Then
                                    ' With the ball at 12, the order is 15, then 8 on the same
                                    ' side, then 13 across the lane.
                                    If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(12) = Game.DefenseLocation(15)
                                        Game.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf Game.DefenseLocation(8) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(8)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(8)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(12) = Game.DefenseLocation(8)
                                        Game.DefenseLocation(8) = 0
                                        AddChance = True
                                        TempDefNum = 8
                                    ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(12) = Game.DefenseLocation(13)
                                        Game.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                ElseIf Game.BallPosition = 13 Then
                                    ' With the ball at 13, the order is 15, then 9, then 12,
                                    ' mirroring the 12 case with the odd-side spot.
                                    If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(13) = Game.DefenseLocation(15)
                                        Game.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf Game.DefenseLocation(9) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(9)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(9)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(13) = Game.DefenseLocation(9)
                                        Game.DefenseLocation(9) = 0
                                        AddChance = True
                                        TempDefNum = 9
                                    ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        Game.DefenseLocation(13) = Game.DefenseLocation(12)
                                        Game.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    End If
                                End If

                                ' Only a rotating helper can draw the foul on a successful drive.
                                ' Without a rotation FoulOnPlay keeps the value it had on entry.
                                If AddChance Then
                                    ' CheckForOffFoul runs at most once on this path, and only
                                    ' after the helper has already been moved in the location
                                    ' arrays.
                                    Game.FoulOnPlay = CheckForOffFoul()
                                End If
                            End If
                        Else
                            ' Every drive B3AAA does not return as "Offense" counts as stopped for
                            ' hib.
                            StatTemp = CourtStats(Game.Defenders, DefSpot).DrivesStopped + 1
                            CourtStats(Game.Defenders, DefSpot).DrivesStopped = StatTemp
                            ' On a stopped drive, CheckForOffFoul always runs before any
                            ' relocation or rotation, and its result replaces FoulOnPlay. A True
                            ' result later sends the play to HandleFoulOnPlay instead of a shot or
                            ' pass.
                            Game.FoulOnPlay = CheckForOffFoul()

                            spotFound = False

                            ' After a stopped drive the handler's own defender (DefendedBy) moves
                            ' with him to the new spot. Both old slots are cleared first.
                            If Game.BallPosition Mod 2 = 1 Then
                                ' Odd starts include 1, 3, 5, 7, 9 and 11. Both the offense and
                                ' defense slots at the ball are emptied before the handler and his
                                ' defender are placed again.
                                Game.OffenseLocation(Game.BallPosition) = 0
                                Game.DefenseLocation(Game.BallPosition) = 0

                                ' The loop ends only once a listed spot is empty. If the ball
                                ' started on 7, 9 or 11, that spot was cleared just above and is
                                ' one of the candidates, so the loop always finishes. From 1, 3 or
                                ' 5 it depends on one of the five listed spots being free.
                                While Not spotFound
                                    ' Each value from 1 to 5 is equally likely. It maps 1 to 7, 2
                                    ' to 11, 3 to 9, 4 to 13 and 5 to 15. An occupied pick simply
                                    ' rolls again, so the handler lands on a free candidate with
                                    ' equal odds among the free ones.
                                    RandomVal = Int(5 * Rnd()) + 1

                                    If RandomVal = 1 Then
                                        If Game.OffenseLocation(7) = 0 Then
                                            Game.OffenseLocation(7) = Game.PlayerWithBall
                                            ' The value written is the handler's DefendedBy,
                                            ' placed in the same slot index as the handler so the
                                            ' new spot has its matchup filled.
                                            Game.DefenseLocation(7) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 7
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 2 Then
                                        If Game.OffenseLocation(11) = 0 Then
                                            Game.OffenseLocation(11) = Game.PlayerWithBall
                                            Game.DefenseLocation(11) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 11
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 3 Then
                                        If Game.OffenseLocation(9) = 0 Then
                                            Game.OffenseLocation(9) = Game.PlayerWithBall
                                            Game.DefenseLocation(9) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 9
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 4 Then
                                        If Game.OffenseLocation(13) = 0 Then
                                            Game.OffenseLocation(13) = Game.PlayerWithBall
                                            Game.DefenseLocation(13) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 13
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 5 Then
                                        If Game.OffenseLocation(15) = 0 Then
                                            Game.OffenseLocation(15) = Game.PlayerWithBall
                                            Game.DefenseLocation(15) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 15
                                            spotFound = True
                                        End If
                                    End If
                                End While
                            Else
                                ' Even starts, including 14, take this branch. It empties both the
                                ' offense and defense slots at the ball before relocating.
                                Game.OffenseLocation(Game.BallPosition) = 0
                                Game.DefenseLocation(Game.BallPosition) = 0

                                ' From 6, 8 or 10 the old spot was just cleared and is a
                                ' candidate, so the loop always finishes. From 2, 4 or 14 it needs
                                ' one of 6, 10, 8, 12 or 15 to be empty.
                                While Not spotFound
                                    ' The mapping is 1 to 6, 2 to 10, 3 to 8, 4 to 12 and 5 to 15,
                                    ' rerolled until a free spot comes up.
                                    RandomVal = Int(5 * Rnd()) + 1

                                    If RandomVal = 1 Then
                                        If Game.OffenseLocation(6) = 0 Then
                                            Game.OffenseLocation(6) = Game.PlayerWithBall
                                            Game.DefenseLocation(6) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 6
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 2 Then
                                        If Game.OffenseLocation(10) = 0 Then
                                            Game.OffenseLocation(10) = Game.PlayerWithBall
                                            Game.DefenseLocation(10) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 10
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 3 Then
                                        If Game.OffenseLocation(8) = 0 Then
                                            Game.OffenseLocation(8) = Game.PlayerWithBall
                                            Game.DefenseLocation(8) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 8
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 4 Then
                                        If Game.OffenseLocation(12) = 0 Then
                                            Game.OffenseLocation(12) = Game.PlayerWithBall
                                            Game.DefenseLocation(12) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 12
                                            spotFound = True
                                        End If
                                    ElseIf RandomVal = 5 Then
                                        If Game.OffenseLocation(15) = 0 Then
                                            Game.OffenseLocation(15) = Game.PlayerWithBall
                                            Game.DefenseLocation(15) = CourtPlayers(Game.Possession, Game.PlayerWithBall).DefendedBy
                                            Game.BallPosition = 15
                                            spotFound = True
                                        End If
                                    End If
                                End While

                                ' On this stopped-drive path, helpers are written to
                                ' DefenseLocation2, not DefenseLocation. The DefendedBy value just
                                ' placed at the new spot stays in place, while the helper's old
                                ' DefenseLocation slot is still zeroed. The Defender threshold
                                ' here is 30 rather than the 25 used after a successful drive.
                                If Not PlayCall.PassedOffDrive Then
                                    If Game.BallPosition = 16 Then
                                        If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(16) = Game.DefenseLocation(15)
                                            Game.DefenseLocation(15) = 0
                                            AddChance = True
                                            TempDefNum = 15
                                        ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(16) = Game.DefenseLocation(12)
                                            Game.DefenseLocation(12) = 0
                                            AddChance = True
                                            TempDefNum = 12
                                        ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(16) = Game.DefenseLocation(13)
                                            Game.DefenseLocation(13) = 0
                                            AddChance = True
                                            TempDefNum = 13
                                        End If
                                    ElseIf Game.BallPosition = 15 Then
                                        ' With the ball at 15, the order is 16, then 12, then 13,
                                        ' with the helper recorded in DefenseLocation2(15).
                                        If Game.DefenseLocation(16) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(16)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(16)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(15) = Game.DefenseLocation(16)
                                            Game.DefenseLocation(16) = 0
                                            AddChance = True
                                            TempDefNum = 16
                                        ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(15) = Game.DefenseLocation(12)
                                            Game.DefenseLocation(12) = 0
                                            AddChance = True
                                            TempDefNum = 12
                                        ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(15) = Game.DefenseLocation(13)
                                            Game.DefenseLocation(13) = 0
                                            AddChance = True
                                            TempDefNum = 13
                                        End If
                                    ElseIf Game.BallPosition = 12 Then
                                        ' With the ball at 12, the order is 15, then 8, then 13,
                                        ' with the helper recorded in DefenseLocation2(12).
                                        If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(12) = Game.DefenseLocation(15)
                                            Game.DefenseLocation(15) = 0
                                            AddChance = True
                                            TempDefNum = 15
                                        ElseIf Game.DefenseLocation(8) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(8)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(8)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(12) = Game.DefenseLocation(8)
                                            Game.DefenseLocation(8) = 0
                                            AddChance = True
                                            TempDefNum = 8
                                        ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(12) = Game.DefenseLocation(13)
                                            Game.DefenseLocation(13) = 0
                                            AddChance = True
                                            TempDefNum = 13
                                        End If
                                    ElseIf Game.BallPosition = 13 Then
                                        If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(13) = Game.DefenseLocation(15)
                                            Game.DefenseLocation(15) = 0
                                            AddChance = True
                                            TempDefNum = 15
                                        ElseIf Game.DefenseLocation(9) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(9)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(9)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(13) = Game.DefenseLocation(9)
                                            Game.DefenseLocation(9) = 0
                                            AddChance = True
                                            TempDefNum = 9
                                        ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            Game.DefenseLocation2(13) = Game.DefenseLocation(12)
                                            Game.DefenseLocation(12) = 0
                                            AddChance = True
                                            TempDefNum = 12
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' When the defense is not set there is no drive roll. Only the offense
                        ' moves, to a random free perimeter spot or to 14, and defenders stay
                        ' where they are.
                        spotFound = False

                        ' Spot 1 has its own candidate list that mixes both sides: 10, 11, 6, 7
                        ' and 14. Only the offense slot is cleared, because defenders do not move
                        ' on this path.
                        If Game.BallPosition = 1 Then
                            Game.OffenseLocation(Game.BallPosition) = 0

                            ' From position 1 there are five candidates and 1 is not one of them,
                            ' so the loop needs one of 10, 11, 6, 7 or 14 to be empty.
                            While Not spotFound
                                ' The mapping is 1 to 10, 2 to 11, 3 to 6, 4 to 7 and 5 to 14,
                                ' each equally likely, rerolled while the pick is occupied.
                                RandomVal = Int(5 * Rnd()) + 1

                                If RandomVal = 1 Then
                                    If Game.OffenseLocation(10) = 0 Then
                                        Game.OffenseLocation(10) = Game.PlayerWithBall
                                        Game.BallPosition = 10
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 2 Then
                                    If Game.OffenseLocation(11) = 0 Then
                                        Game.OffenseLocation(11) = Game.PlayerWithBall
                                        Game.BallPosition = 11
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 3 Then
                                    If Game.OffenseLocation(6) = 0 Then
                                        Game.OffenseLocation(6) = Game.PlayerWithBall
                                        Game.BallPosition = 6
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 4 Then
                                    If Game.OffenseLocation(7) = 0 Then
                                        Game.OffenseLocation(7) = Game.PlayerWithBall
                                        Game.BallPosition = 7
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 5 Then
                                    If Game.OffenseLocation(14) = 0 Then
                                        Game.OffenseLocation(14) = Game.PlayerWithBall
                                        Game.BallPosition = 14
                                        spotFound = True
                                    End If
                                End If
                            End While
                        ElseIf Game.BallPosition Mod 2 = 1 Then
                            ' The remaining odd starts below 12 (3, 5, 7, 9 and 11) choose among
                            ' 7, 11, 9 and 14. Neither 13 nor 15 is a candidate without a set
                            ' defense.
                            Game.OffenseLocation(Game.BallPosition) = 0

                            ' The candidates include 7, 9 and 11, so when the ball started on one
                            ' of them its own cleared spot can be picked again.
                            While Not spotFound
                                ' The mapping is 1 to 7, 2 to 11, 3 to 9 and 4 to 14, each with a
                                ' 25% chance per roll.
                                RandomVal = Int(4 * Rnd()) + 1

                                If RandomVal = 1 Then
                                    If Game.OffenseLocation(7) = 0 Then
                                        Game.OffenseLocation(7) = Game.PlayerWithBall
                                        Game.BallPosition = 7
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 2 Then
                                    If Game.OffenseLocation(11) = 0 Then
                                        Game.OffenseLocation(11) = Game.PlayerWithBall
                                        Game.BallPosition = 11
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 3 Then
                                    If Game.OffenseLocation(9) = 0 Then
                                        Game.OffenseLocation(9) = Game.PlayerWithBall
                                        Game.BallPosition = 9
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 4 Then
                                    If Game.OffenseLocation(14) = 0 Then
                                        Game.OffenseLocation(14) = Game.PlayerWithBall
                                        Game.BallPosition = 14
                                        spotFound = True
                                    End If
                                End If
                            End While
                        Else
                            ' Even starts below 12, and 14 itself, choose among 6, 10, 8 and 14.
                            Game.OffenseLocation(Game.BallPosition) = 0

                            ' The candidates include 6, 8 and 14, so when the ball started on one
                            ' of them its own cleared spot can be picked again.
                            While Not spotFound
                                ' The mapping is 1 to 6, 2 to 10, 3 to 8 and 4 to 14, rerolled
                                ' while the pick is occupied.
                                RandomVal = Int(4 * Rnd()) + 1

                                If RandomVal = 1 Then
                                    If Game.OffenseLocation(6) = 0 Then
                                        Game.OffenseLocation(6) = Game.PlayerWithBall
                                        Game.BallPosition = 6
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 2 Then
                                    If Game.OffenseLocation(10) = 0 Then
                                        Game.OffenseLocation(10) = Game.PlayerWithBall
                                        Game.BallPosition = 10
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 3 Then
                                    If Game.OffenseLocation(8) = 0 Then
                                        Game.OffenseLocation(8) = Game.PlayerWithBall
                                        Game.BallPosition = 8
                                        spotFound = True
                                    End If
                                ElseIf RandomVal = 4 Then
                                    If Game.OffenseLocation(14) = 0 Then
                                        Game.OffenseLocation(14) = Game.PlayerWithBall
                                        Game.BallPosition = 14
                                        spotFound = True
                                    End If
                                End If
                            End While
                        End If
                    End If
                Else
                    ' Help toward 16 is only considered when DefenseSet is 1 and hib is above 0.
                    If PlayCall.DefenseSet = 1 Then
                        If DefSpot > 0 Then
                            RandomVal = Int(Rnd() * 100) + 1

                            ' Chance that hib follows the ball to 16 is Rating_Defender minus 10
                            ' percent. A rating of 60 gives rolls 1 to 50, so 50%. A rating of 10
                            ' or less never follows. hib is taken to be standing at BallPosition,
                            ' whose spot is cleared.
                            If RandomVal <= CourtPlayers(Game.Defenders, DefSpot).Rating_Defender - 10 Then
                                ' DefSpot's entry is moved rather than copied: the slot at the
                                ' ball is zeroed, and 16 takes DefSpot, overwriting any defender
                                ' already listed there.
                                Game.DefenseLocation(Game.BallPosition) = 0
                                Game.DefenseLocation(16) = DefSpot

                                ' With DefSpot now in DefenseLocation(16), helpers go to
                                ' DefenseLocation2(16) so DefSpot is not overwritten. No ball-spot
                                ' test is needed here, because the slot at the ball was just
                                ' zeroed and any candidate there fails the > 0 test.
                                If Not PlayCall.PassedOffDrive Then
                                    If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 30) Then
                                        Game.DefenseLocation2(16) = Game.DefenseLocation(15)
                                        Game.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 30) Then
                                        Game.DefenseLocation2(16) = Game.DefenseLocation(12)
                                        Game.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 30) Then
                                        Game.DefenseLocation2(16) = Game.DefenseLocation(13)
                                        Game.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                End If
                            ElseIf Not PlayCall.PassedOffDrive Then
                                ' When DefSpot does not follow, the first qualifying helper goes
                                ' straight into DefenseLocation(16). The extra BallPosition test
                                ' means a defender listed at the ball's own spot is never taken.
                                If Game.DefenseLocation(15) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(15)).Rating_Defender >= 30) And Game.BallPosition <> 15 Then
                                    Game.DefenseLocation(16) = Game.DefenseLocation(15)
                                    Game.DefenseLocation(15) = 0
                                    AddChance = True
                                    TempDefNum = 15
                                ElseIf Game.DefenseLocation(12) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(12)).Rating_Defender >= 30) And Game.BallPosition <> 12 Then
                                    Game.DefenseLocation(16) = Game.DefenseLocation(12)
                                    Game.DefenseLocation(12) = 0
                                    AddChance = True
                                    TempDefNum = 12
                                ElseIf Game.DefenseLocation(13) > 0 And (CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Block >= 35 Or CourtPlayers(Game.Defenders, Game.DefenseLocation(13)).Rating_Defender >= 30) And Game.BallPosition <> 13 Then
                                    Game.DefenseLocation(16) = Game.DefenseLocation(13)
                                    Game.DefenseLocation(13) = 0
                                    AddChance = True
                                    TempDefNum = 13
                                End If
                            End If
                        End If
                    End If

                    ' On the near-basket path the ball always ends at 16, whether or not the
                    ' defense is set or anyone helped.
                    Game.OffenseLocation(Game.BallPosition) = 0
                    ' If the ball was already at 16, clearing that slot and then rewriting it
                    ' leaves the handler at 16 unchanged.
                    Game.OffenseLocation(16) = Game.PlayerWithBall
                    Game.BallPosition = 16
                End If

                ' Within this method, after the dispatch, FoulOnPlay changes only through
                ' CheckForOffFoul on the drive path, so True here means that check flagged a foul.
                If Not Game.FoulOnPlay Then
                    ' VB's Or evaluates every operand, so OffenseLocation(TempDefNum) is read even
                    ' when AddChance is False. TempDefNum then still holds 0 from its declaration,
                    ' so slot 0 of OffenseLocation must exist. Any one of these conditions forces
                    ' a shot: no helper rotated, passing under 30, nobody standing at the spot the
                    ' helper left, or fewer than 5 on the shot clock.
                    If AddChance = False Or CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Passing < 30 Or Game.OffenseLocation(TempDefNum) = 0 Or Game.ShotClock < 5 Then
                        ' AssistCheck(1) is called before every shot decided in this block, and
                        ' never before a pass.
                        AssistCheck(1)
                        PlayCall.PlayerDecision = "Shot"
                        PlayCall.PlayFlag = "CarryOutAction"
                        ' Every outcome of this block sets MoveName to "HC" and enables MoveTimer.
                        ' They differ only in PlayerDecision and, for a pass, in PassTarget and
                        ' PassedOffDrive.
                        MoveName = "HC"
                        frmGameScreen.MoveTimer.Enabled = True
                    Else
                        ' The pass chance is Rating_Passing out of Passing plus Scoring,
                        ' truncated. Passing 40 with Scoring 60 gives 40, so rolls 1 to 40 pass.
                        ' Passing 30 with Scoring 90 gives 25. Passing is at least 30 on this
                        ' branch, because lower values forced a shot above.
                        RandomVal = Int(100 * Rnd()) + 1

                        If RandomVal <= Int(CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Passing / (CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Passing + CourtPlayers(Game.Possession, Game.PlayerWithBall).Rating_Scoring) * 100) Then
                            ' Once set, this flag blocks every help rotation in later calls for as
                            ' long as it stays True, so those calls end in shots.
                            PlayCall.PassedOffDrive = True
                            ' The pass goes to the offensive player at the spot the helper left,
                            ' not to the helper's own assignment.
                            PlayCall.PassTarget = Game.OffenseLocation(TempDefNum)
                            ' PassTarget is nonzero here, because an empty
                            ' OffenseLocation(TempDefNum) would have forced a shot above.
                            PlayCall.PlayerDecision = "Pass"
                            PlayCall.PlayFlag = "CarryOutAction"
                            MoveName = "HC"
                            frmGameScreen.MoveTimer.Enabled = True
                        Else
                            AssistCheck(1)
                            PlayCall.PlayerDecision = "Shot"
                            PlayCall.PlayFlag = "CarryOutAction"
                            MoveName = "HC"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    End If
                Else
                    ' An offensive foul drawn by a helper ends the play here: no shot or pass is
                    ' set and the possession flag is handed on.
                    HandleFoulOnPlay()
                    ' The order is HandleFoulOnPlay, then StartNewPeriod, then CheckForSubs, and
                    ' only then the PlayFlag assignment.
                    StartNewPeriod()
                    CheckForSubs()

                    'continue possession
                    PlayCall.PlayFlag = "ContinuePossession"
                End If
            Else
                ' The steal outcome calls HandleFoulOnPlay and StartNewPeriod but, unlike the foul
                ' and mistake outcomes, never CheckForSubs.
                HandleFoulOnPlay()

                ' The −18 offset goes to the home images for possession 0 in half 1, and to the
                ' away images for possession 1 in any other half. The opposite pairings get +30.
                ' Any Half value other than 1 takes the second layout.
                If Game.Half = 1 Then
                    If Game.Possession = 0 Then
                        ' PlayerWithBall is read after hml() runs. The hjt sprites are used for
                        ' possession 0 and the hju sprites for possession 1. The side of the ball
                        ' offset (−18 or +30) flips between halves, and top is always +8.
                        frmGameScreen.imgBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                    End If
                Else
                    If Game.Possession = 1 Then
                        frmGameScreen.imgBall.Left = PlayerImagesAway(Game.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = PlayerImagesAway(Game.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = PlayerImagesHome(Game.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = PlayerImagesHome(Game.PlayerWithBall).Top + 8
                    End If
                End If

                ' The fast-break test that follows reads BallPosition after StartNewPeriod has
                ' run.
                StartNewPeriod()
                ' An 81% chance, from rolls 20 to 100, of a fast break when the steal happens at
                ' position 3 or below, or at 6 or 7. Otherwise the ball is reset to position 1.
                Roll = Int(100 * Rnd()) + 1

                ' Example: a steal at spot 2 with a roll of 19 or less still resets to 1, and at
                ' spot 8 even a roll of 100 resets. Spot 0 and any lower value also pass the
                ' position test.
                If Roll >= 20 And (Game.BallPosition <= 3 Or Game.BallPosition = 6 Or Game.BallPosition = 7) Then
                    PlayCall.PlayFlag = "FastBreak"
                Else
                    ' The reset writes only BallPosition. The OffenseLocation and DefenseLocation
                    ' entries are left as they are.
                    Game.BallPosition = 1
                    PlayCall.PlayFlag = "ContinuePossession"
                End If
            End If
        ElseIf Not Game.FoulOnPlay And SecDefendersAway Then
            ' For a mistake, the ball goes dead out of bounds at spot 0 with IsInbounds False, and
            ' subs are checked after that reset. The ball image is not repositioned in this
            ' branch.
            HandleFoulOnPlay()
            StartNewPeriod()
            Game.IsInbounds = False
            Game.BallPosition = 0
            CheckForSubs()
            PlayCall.PlayFlag = "ContinuePossession"
        ElseIf Game.FoulOnPlay And Not SecDefendersAway Then
            ' Deadball is set and subs are checked before the free-throw decision, in every foul
            ' case.
            Game.IsDeadball = True
            CheckForSubs()

            ' Defenders 0 is charged against TeamFoulsHome and Defenders 1 against TeamFoulsAway.
            ' From 7 team fouls there are free throws: FoulShotsLeft is 11 for 7 to 9 fouls and 2
            ' from 10 on. Under 7 the possession continues. Any other value of Defenders leaves
            ' PlayFlag unchanged.
            If Game.Defenders = 0 And Game.TeamFoulsHome >= 7 Then
                ' IsShootingFoul is set only in the bonus cases. Below 7 team fouls, it keeps
                ' whatever value it had.
                PlayCall.IsShootingFoul = True

                ' At the boundary, 9 team fouls give 11 and 10 give 2.
                If Game.TeamFoulsHome < 10 Then
                    PlayCall.FoulShotsLeft = 11
                Else
                    PlayCall.FoulShotsLeft = 2
                End If

                PlayCall.PlayFlag = "ShootFreeThrow"
            ElseIf Game.Defenders = 0 And Game.TeamFoulsHome < 7 Then
                PlayCall.PlayFlag = "ContinuePossession"
            End If

            ' This is a separate If rather than an ElseIf, but Defenders cannot equal both 0 and
            ' 1, so at most one of the two blocks assigns PlayFlag.
            If Game.Defenders = 1 And Game.TeamFoulsAway >= 7 Then
                PlayCall.IsShootingFoul = True

                If Game.TeamFoulsAway < 10 Then
                    PlayCall.FoulShotsLeft = 11
                Else
                    PlayCall.FoulShotsLeft = 2
                End If

                PlayCall.PlayFlag = "ShootFreeThrow"
            ElseIf Game.Defenders = 1 And Game.TeamFoulsAway < 7 Then
                PlayCall.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub
End Class
