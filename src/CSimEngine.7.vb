' Simulates one dribble drive by the ball handler and ends by setting CurrentPlay.PlayFlag to tell
' the caller what happens next. The drive first checks for a steal and for an offensive mistake.
' It then moves the handler through OffenseLocation, DefenseLocation and DefenseLocation2, which
' are indexed by spot number, hold player slots and treat 0 as an empty spot. Defenders may slide
' over as help, and the drive ends in a shot, a pass to the man the helper left, or a turnover or
' foul. ChooseShotType reads the defense entries at the ball's final spot, so the drive calls it
' only after all moves are done. Both methods share GameStatus, CurrentPlay, OnCourt and
' OnCourtStats with the rest of the class, and the drive reads HelpNeeded, which it never assigns
' itself.
Partial Public Class CSimEngine

    Private Sub SimOffensiveDrive()
        ' DefReb becomes True when CheckForDribbleSteal reports a steal, and ExtraOff when
        ' CheckForOffenseMistake reports a mistake. Together with GameStatus.FoulOnPlay they
        ' decide which outer branch at the bottom of the method runs.
        Dim DefReb, ExtraOff As Boolean
        ' BigPlay records that a help defender slid onto the ball's spot. It is the only thing
        ' that triggers the offensive-foul check after a won drive, and it is required before the
        ' handler may pass to the teammate the helper left.
        Dim BigPlay As Boolean = False
        ExtraOff = False
        ' Placed drives the random placement loops, which keep drawing until they land on a free
        ' spot.
        Dim Placed As Boolean
        ' HelpSpot keeps the spot the helper came from, so OffenseLocation(HelpSpot) later names
        ' the pass target. It stays 0 when no help came.
        Dim Roll1, Pr_Drv, Pr_Dun, HelpSpot, Roll2, Tgt As Short
        ' Pr_Dunk holds the sum of the handler's PrefDrive and PrefDunk ratings and serves only as
        ' the divisor for the split below.
        Dim Pr_Dunk As Short = CShort(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDrive + OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDunk)
        If Pr_Dunk > 0 Then
            ' Pr_Drv is PrefDrive as a whole percent of that sum, truncated by Int. With PrefDrive
            ' 30 and PrefDunk 10 the sum is 40, Pr_Drv is 75 and Pr_Dun becomes 25.
            Pr_Drv = Int(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_PrefDrive / Pr_Dunk * 100)
        Else
            ' With both preferences at 0 there is nothing to split, so Pr_Drv is 0 and Pr_Dun
            ' becomes 100. That sends every won perimeter drive straight to spot 16.
            Pr_Drv = 0
        End If
        Pr_Dun = 100 - Pr_Drv
        ' Roll2 is drawn once, from 1 to 100, and is compared with Pr_Dun on both sides of the
        ' floor. A roll at or under Pr_Dun takes a winning driver to spot 16, so Pr_Dun 25 gives
        ' that path 25 chances in 100.
        Roll2 = Int(100 * Rnd()) + 1
        ' The steal check runs before anything moves, so a stolen ball leaves the court arrays as
        ' they were when the drive began.
        DefReb = CheckForDribbleSteal()
        ' The mistake check is skipped after a steal or when a foul is already recorded, so
        ' ExtraOff stays False in those cases.
        If Not DefReb And Not GameStatus.FoulOnPlay Then
            ExtraOff = CheckForOffenseMistake()
        End If
        ' Only the case with no foul and no mistake simulates the drive itself. The ElseIf
        ' branches at the end handle a mistake or a foul without touching the court arrays.
        If Not GameStatus.FoulOnPlay And Not ExtraOff Then
            If Not DefReb Then
                ' Spots below 12, plus spot 14, are handled as the perimeter, where the handler
                ' must first get past his man. Spots 12, 13, 15 and 16 go to the Else branch,
                ' which always ends with the ball at 16.
                If GameStatus.BallPosition < 12 Or GameStatus.BallPosition = 14 Then
                    ' A DefenseSet of 1 contests the drive. Any other value lets the handler move,
                    ' uncontested, to a random free spot.
                    If CurrentPlay.DefenseSet = 1 Then
                        ' GetDoubleSteal decides the contest. Only the exact string "Offense"
                        ' counts as a win for the driver; any other return is handled as a stop.
                        Dim DriveWinner As String = GetDoubleSteal()
                        ' HelpNeeded names the defender slot credited with facing the drive. When
                        ' it is 0, DrivesFaced is not counted.
                        If HelpNeeded > 0 Then
                            OnCourtStats(GameStatus.Defenders, HelpNeeded).DrivesFaced += 1
                        End If
                        If DriveWinner = "Offense" Then
                            ' In this code odd and even spots form two sides of the floor. When
                            ' the roll does not send the driver to 16, the odd side tries spot 13
                            ' first and the even side tries spot 12 first.
                            If GameStatus.BallPosition Mod 2 = 1 Then
                                ' The old spot is cleared before a new one is filled, so
                                ' OffenseLocation never holds the driver in two places.
                                GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                                If Roll2 <= Pr_Dun Then
                                    GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 16
                                ElseIf GameStatus.OffenseLocation(13) = 0 Then
                                    GameStatus.OffenseLocation(13) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 13
                                ElseIf GameStatus.OffenseLocation(15) = 0 Then
                                    GameStatus.OffenseLocation(15) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 15
                                Else
                                    GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 16
                                End If
                            Else
                                ' This is the same order for the even side, with 12 in place of
                                ' 13. Here too, 16 is the landing spot when the roll says so or
                                ' when 12 and 15 are both held.
                                GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                                If Roll2 <= Pr_Dun Then
                                    GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 16
                                ElseIf GameStatus.OffenseLocation(12) = 0 Then
                                    GameStatus.OffenseLocation(12) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 12
                                ElseIf GameStatus.OffenseLocation(15) = 0 Then
                                    GameStatus.OffenseLocation(15) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 15
                                Else
                                    GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
                                    GameStatus.BallPosition = 16
                                End If
                            End If
                            ' Help rotates only while PassedOffDrive is False. Once it has been
                            ' set, as at the pass near the end, no defender slides over on this
                            ' play.
                            If Not CurrentPlay.PassedOffDrive Then
                                ' Each landing spot has its own three neighbour spots, checked in
                                ' order. The first one holding a defender with Block at least 35
                                ' or Defender at least 25 is moved onto the ball's spot in
                                ' DefenseLocation, replacing whoever was recorded there, and his
                                ' old spot is emptied.
                                If GameStatus.BallPosition = 16 Then
                                    ' For spot 16 the order is 15, 12, 13. A defender at 15 with
                                    ' Block 20 and Defender 25 qualifies through the second test;
                                    ' with Defender 24 he would need Block 35.
                                    If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(16) = GameStatus.DefenseLocation(15)
                                        GameStatus.DefenseLocation(15) = 0
                                        BigPlay = True
                                        HelpSpot = 15
                                    ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(16) = GameStatus.DefenseLocation(12)
                                        GameStatus.DefenseLocation(12) = 0
                                        BigPlay = True
                                        HelpSpot = 12
                                    ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(16) = GameStatus.DefenseLocation(13)
                                        GameStatus.DefenseLocation(13) = 0
                                        BigPlay = True
                                        HelpSpot = 13
                                    End If
                                ElseIf GameStatus.BallPosition = 15 Then
                                    If GameStatus.DefenseLocation(16) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(16)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(16)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(15) = GameStatus.DefenseLocation(16)
                                        GameStatus.DefenseLocation(16) = 0
                                        BigPlay = True
                                        HelpSpot = 16
                                    ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(15) = GameStatus.DefenseLocation(12)
                                        GameStatus.DefenseLocation(12) = 0
                                        BigPlay = True
                                        HelpSpot = 12
                                    ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(15) = GameStatus.DefenseLocation(13)
                                        GameStatus.DefenseLocation(13) = 0
                                        BigPlay = True
                                        HelpSpot = 13
                                    End If
                                ElseIf GameStatus.BallPosition = 12 Then
                                    If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(12) = GameStatus.DefenseLocation(15)
                                        GameStatus.DefenseLocation(15) = 0
                                        BigPlay = True
                                        HelpSpot = 15
                                    ElseIf GameStatus.DefenseLocation(8) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(8)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(8)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(12) = GameStatus.DefenseLocation(8)
                                        GameStatus.DefenseLocation(8) = 0
                                        BigPlay = True
                                        HelpSpot = 8
                                    ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(12) = GameStatus.DefenseLocation(13)
                                        GameStatus.DefenseLocation(13) = 0
                                        BigPlay = True
                                        HelpSpot = 13
                                    End If
                                ElseIf GameStatus.BallPosition = 13 Then
                                    If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(13) = GameStatus.DefenseLocation(15)
                                        GameStatus.DefenseLocation(15) = 0
                                        BigPlay = True
                                        HelpSpot = 15
                                    ElseIf GameStatus.DefenseLocation(9) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(9)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(9)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(13) = GameStatus.DefenseLocation(9)
                                        GameStatus.DefenseLocation(9) = 0
                                        BigPlay = True
                                        HelpSpot = 9
                                    ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        GameStatus.DefenseLocation(13) = GameStatus.DefenseLocation(12)
                                        GameStatus.DefenseLocation(12) = 0
                                        BigPlay = True
                                        HelpSpot = 12
                                    End If
                                End If
                                ' CheckForOffFoul runs on a won drive only when a helper arrived.
                                ' Its result, stored in FoulOnPlay, decides later whether the
                                ' drive ends in a charge or in a shot or pass.
                                If BigPlay Then
                                    GameStatus.FoulOnPlay = CheckForOffFoul()
                                End If
                            End If
                        Else
                            ' A stopped drive is credited to the HelpNeeded slot and always gets
                            ' the offensive-foul check, whether or not any help rotated.
                            OnCourtStats(GameStatus.Defenders, HelpNeeded).DrivesStopped += 1
                            GameStatus.FoulOnPlay = CheckForOffFoul()
                            Placed = False
                            ' On a stop the handler is pushed back out. Both the offense and
                            ' defense entries at his spot are cleared, and he and his DefendedBy
                            ' man are placed together on a new free spot.
                            If GameStatus.BallPosition Mod 2 = 1 Then
                                GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                                GameStatus.DefenseLocation(GameStatus.BallPosition) = 0
                                ' Each pass draws 1 to 5 and retries if that spot is held. The
                                ' loop ends only when one of spots 7, 11, 9, 13 or 15 is free.
                                Do While Not Placed
                                    Tgt = Int(5 * Rnd()) + 1
                                    If Tgt = 1 Then
                                        If GameStatus.OffenseLocation(7) = 0 Then
                                            GameStatus.OffenseLocation(7) = GameStatus.PlayerWithBall
                                            ' The defender written here is the handler's own
                                            ' DefendedBy man, not a helper, so after the stop the
                                            ' defense entry at the ball matches the handler's
                                            ' assignment.
                                            GameStatus.DefenseLocation(7) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 7
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 2 Then
                                        If GameStatus.OffenseLocation(11) = 0 Then
                                            GameStatus.OffenseLocation(11) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(11) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 11
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 3 Then
                                        If GameStatus.OffenseLocation(9) = 0 Then
                                            GameStatus.OffenseLocation(9) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(9) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 9
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 4 Then
                                        If GameStatus.OffenseLocation(13) = 0 Then
                                            GameStatus.OffenseLocation(13) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(13) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 13
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 5 Then
                                        If GameStatus.OffenseLocation(15) = 0 Then
                                            GameStatus.OffenseLocation(15) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(15) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 15
                                            Placed = True
                                        End If
                                    End If
                                Loop
                            Else
                                ' The even side uses spots 6, 10, 8, 12 and 15. The loop again
                                ' ends only when one of these is free.
                                GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                                GameStatus.DefenseLocation(GameStatus.BallPosition) = 0
                                Do While Not Placed
                                    Tgt = Int(5 * Rnd()) + 1
                                    If Tgt = 1 Then
                                        If GameStatus.OffenseLocation(6) = 0 Then
                                            GameStatus.OffenseLocation(6) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(6) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 6
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 2 Then
                                        If GameStatus.OffenseLocation(10) = 0 Then
                                            GameStatus.OffenseLocation(10) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(10) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 10
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 3 Then
                                        If GameStatus.OffenseLocation(8) = 0 Then
                                            GameStatus.OffenseLocation(8) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(8) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 8
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 4 Then
                                        If GameStatus.OffenseLocation(12) = 0 Then
                                            GameStatus.OffenseLocation(12) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(12) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 12
                                            Placed = True
                                        End If
                                    ElseIf Tgt = 5 Then
                                        If GameStatus.OffenseLocation(15) = 0 Then
                                            GameStatus.OffenseLocation(15) = GameStatus.PlayerWithBall
                                            GameStatus.DefenseLocation(15) = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
                                            GameStatus.BallPosition = 15
                                            Placed = True
                                        End If
                                    End If
                                Loop
                                ' After an even-side stop a second help check runs with a higher
                                ' Defender bar of 30. The helper is written to DefenseLocation2
                                ' rather than DefenseLocation, so the handler's man stays at the
                                ' spot and the helper is recorded as a second layer.
                                ' ChooseShotType reads that second layer when it tests for an open
                                ' shot.
                                If Not CurrentPlay.PassedOffDrive Then
                                    If GameStatus.BallPosition = 16 Then
                                        ' A defender at 15 qualifies with Block 35, or with
                                        ' Defender 30 whatever his Block. With Block 34 and
                                        ' Defender 29 he does not, and the next spot in the list
                                        ' is tried.
                                        If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(16) = GameStatus.DefenseLocation(15)
                                            GameStatus.DefenseLocation(15) = 0
                                            BigPlay = True
                                            HelpSpot = 15
                                        ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(16) = GameStatus.DefenseLocation(12)
                                            GameStatus.DefenseLocation(12) = 0
                                            BigPlay = True
                                            HelpSpot = 12
                                        ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(16) = GameStatus.DefenseLocation(13)
                                            GameStatus.DefenseLocation(13) = 0
                                            BigPlay = True
                                            HelpSpot = 13
                                        End If
                                    ElseIf GameStatus.BallPosition = 15 Then
                                        If GameStatus.DefenseLocation(16) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(16)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(16)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(15) = GameStatus.DefenseLocation(16)
                                            GameStatus.DefenseLocation(16) = 0
                                            BigPlay = True
                                            HelpSpot = 16
                                        ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(15) = GameStatus.DefenseLocation(12)
                                            GameStatus.DefenseLocation(12) = 0
                                            BigPlay = True
                                            HelpSpot = 12
                                        ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(15) = GameStatus.DefenseLocation(13)
                                            GameStatus.DefenseLocation(13) = 0
                                            BigPlay = True
                                            HelpSpot = 13
                                        End If
                                    ElseIf GameStatus.BallPosition = 12 Then
                                        If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(12) = GameStatus.DefenseLocation(15)
                                            GameStatus.DefenseLocation(15) = 0
                                            BigPlay = True
                                            HelpSpot = 15
                                        ElseIf GameStatus.DefenseLocation(8) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(8)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(8)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(12) = GameStatus.DefenseLocation(8)
                                            GameStatus.DefenseLocation(8) = 0
                                            BigPlay = True
                                            HelpSpot = 8
                                        ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(12) = GameStatus.DefenseLocation(13)
                                            GameStatus.DefenseLocation(13) = 0
                                            BigPlay = True
                                            HelpSpot = 13
                                        End If
                                    ElseIf GameStatus.BallPosition = 13 Then
                                        If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(13) = GameStatus.DefenseLocation(15)
                                            GameStatus.DefenseLocation(15) = 0
                                            BigPlay = True
                                            HelpSpot = 15
                                        ElseIf GameStatus.DefenseLocation(9) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(9)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(9)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(13) = GameStatus.DefenseLocation(9)
                                            GameStatus.DefenseLocation(9) = 0
                                            BigPlay = True
                                            HelpSpot = 9
                                        ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            GameStatus.DefenseLocation2(13) = GameStatus.DefenseLocation(12)
                                            GameStatus.DefenseLocation(12) = 0
                                            BigPlay = True
                                            HelpSpot = 12
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' Without a contest the handler moves, but the defense arrays are left
                        ' alone, so his man stays recorded at the old spot. BigPlay stays False
                        ' and FoulOnPlay is unchanged, so this path always reaches the shot
                        ' branch, and ChooseShotType may then find no defender at the new spot.
                        Placed = False
                        ' Spot 1 is odd but is handled first, with five candidates: 10, 11, 6, 7
                        ' and 14. Other odd spots draw from four (7, 11, 9, 14) and even spots
                        ' from 6, 10, 8 and 14.
                        If GameStatus.BallPosition = 1 Then
                            GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                            ' Like the loops above, each of these loops ends only when one of its
                            ' candidate spots is empty.
                            Do While Not Placed
                                Tgt = Int(5 * Rnd()) + 1
                                If Tgt = 1 Then
                                    If GameStatus.OffenseLocation(10) = 0 Then
                                        GameStatus.OffenseLocation(10) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 10
                                        Placed = True
                                    End If
                                ElseIf Tgt = 2 Then
                                    If GameStatus.OffenseLocation(11) = 0 Then
                                        GameStatus.OffenseLocation(11) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 11
                                        Placed = True
                                    End If
                                ElseIf Tgt = 3 Then
                                    If GameStatus.OffenseLocation(6) = 0 Then
                                        GameStatus.OffenseLocation(6) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 6
                                        Placed = True
                                    End If
                                ElseIf Tgt = 4 Then
                                    If GameStatus.OffenseLocation(7) = 0 Then
                                        GameStatus.OffenseLocation(7) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 7
                                        Placed = True
                                    End If
                                ElseIf Tgt = 5 Then
                                    If GameStatus.OffenseLocation(14) = 0 Then
                                        GameStatus.OffenseLocation(14) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 14
                                        Placed = True
                                    End If
                                End If
                            Loop
                        ElseIf GameStatus.BallPosition Mod 2 = 1 Then
                            GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                            Do While Not Placed
                                ' With four candidates the draw is 1 to 4, so each spot has an
                                ' equal 1 in 4 chance per pass.
                                Tgt = Int(4 * Rnd()) + 1
                                If Tgt = 1 Then
                                    If GameStatus.OffenseLocation(7) = 0 Then
                                        GameStatus.OffenseLocation(7) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 7
                                        Placed = True
                                    End If
                                ElseIf Tgt = 2 Then
                                    If GameStatus.OffenseLocation(11) = 0 Then
                                        GameStatus.OffenseLocation(11) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 11
                                        Placed = True
                                    End If
                                ElseIf Tgt = 3 Then
                                    If GameStatus.OffenseLocation(9) = 0 Then
                                        GameStatus.OffenseLocation(9) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 9
                                        Placed = True
                                    End If
                                ElseIf Tgt = 4 Then
                                    If GameStatus.OffenseLocation(14) = 0 Then
                                        GameStatus.OffenseLocation(14) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 14
                                        Placed = True
                                    End If
                                End If
                            Loop
                        Else
                            GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                            Do While Not Placed
                                Tgt = Int(4 * Rnd()) + 1
                                If Tgt = 1 Then
                                    If GameStatus.OffenseLocation(6) = 0 Then
                                        GameStatus.OffenseLocation(6) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 6
                                        Placed = True
                                    End If
                                ElseIf Tgt = 2 Then
                                    If GameStatus.OffenseLocation(10) = 0 Then
                                        GameStatus.OffenseLocation(10) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 10
                                        Placed = True
                                    End If
                                ElseIf Tgt = 3 Then
                                    If GameStatus.OffenseLocation(8) = 0 Then
                                        GameStatus.OffenseLocation(8) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 8
                                        Placed = True
                                    End If
                                ElseIf Tgt = 4 Then
                                    If GameStatus.OffenseLocation(14) = 0 Then
                                        GameStatus.OffenseLocation(14) = GameStatus.PlayerWithBall
                                        GameStatus.BallPosition = 14
                                        Placed = True
                                    End If
                                End If
                            Loop
                        End If
                    End If
                Else
                    ' From the inside spots no contest is rolled. A DefenseSet of 1 only adds a
                    ' chance of help before the ball moves to 16.
                    If CurrentPlay.DefenseSet = 1 Then
                        If HelpNeeded > 0 Then
                            ' HelpNeeded arrives with a chance equal to his Defender rating minus
                            ' 10, as a percent. With Defender 60, rolls 1 to 50 succeed; at 10 or
                            ' below he never arrives.
                            Tgt = Int(Rnd() * 100) + 1
                            If Tgt <= OnCourt(GameStatus.Defenders, HelpNeeded).Rating_Defender - 10 Then
                                ' The defender at the ball's current spot is removed and
                                ' HelpNeeded is recorded at 16. The ball is moved to 16 by the
                                ' lines at the end of this branch.
                                GameStatus.DefenseLocation(GameStatus.BallPosition) = 0
                                GameStatus.DefenseLocation(16) = HelpNeeded
                                ' The second layer goes into DefenseLocation2(16) with the bar of
                                ' 30, so the HelpNeeded entry just written to DefenseLocation(16)
                                ' is kept.
                                If Not CurrentPlay.PassedOffDrive Then
                                    If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 30) Then
                                        GameStatus.DefenseLocation2(16) = GameStatus.DefenseLocation(15)
                                        GameStatus.DefenseLocation(15) = 0
                                        BigPlay = True
                                        HelpSpot = 15
                                    ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 30) Then
                                        GameStatus.DefenseLocation2(16) = GameStatus.DefenseLocation(12)
                                        GameStatus.DefenseLocation(12) = 0
                                        BigPlay = True
                                        HelpSpot = 12
                                    ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 30) Then
                                        GameStatus.DefenseLocation2(16) = GameStatus.DefenseLocation(13)
                                        GameStatus.DefenseLocation(13) = 0
                                        BigPlay = True
                                        HelpSpot = 13
                                    End If
                                End If
                            ElseIf Not CurrentPlay.PassedOffDrive Then
                                If GameStatus.DefenseLocation(15) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(15)).Rating_Defender >= 30) And Not (GameStatus.BallPosition = 15) Then
                                    GameStatus.DefenseLocation(16) = GameStatus.DefenseLocation(15)
                                    GameStatus.DefenseLocation(15) = 0
                                    BigPlay = True
                                    HelpSpot = 15
                                ElseIf GameStatus.DefenseLocation(12) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(12)).Rating_Defender >= 30) And Not (GameStatus.BallPosition = 12) Then
                                    GameStatus.DefenseLocation(16) = GameStatus.DefenseLocation(12)
                                    GameStatus.DefenseLocation(12) = 0
                                    BigPlay = True
                                    HelpSpot = 12
                                ElseIf GameStatus.DefenseLocation(13) > 0 And (OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Block >= 35 Or OnCourt(GameStatus.Defenders, GameStatus.DefenseLocation(13)).Rating_Defender >= 30) And Not (GameStatus.BallPosition = 13) Then
                                    GameStatus.DefenseLocation(16) = GameStatus.DefenseLocation(13)
                                    GameStatus.DefenseLocation(13) = 0
                                    BigPlay = True
                                    HelpSpot = 13
                                End If
                            End If
                        End If
                    End If
                    ' Clearing the old spot before writing 16 keeps the handler in one place. When
                    ' the ball is already at 16, both lines hit the same entry and leave him
                    ' there.
                    GameStatus.OffenseLocation(GameStatus.BallPosition) = 0
                    GameStatus.OffenseLocation(16) = GameStatus.PlayerWithBall
                    GameStatus.BallPosition = 16
                End If
                ' FoulOnPlay now holds any offensive-foul result from the checks above. With no
                ' foul the handler shoots or passes; otherwise the possession ends as a charge.
                If Not GameStatus.FoulOnPlay Then
                    ' The shot is forced if any one condition holds: no help came, the handler's
                    ' Passing is under 30, no teammate stands on the spot the helper left, or the
                    ' shot clock is under 5. The pass roll happens only when none of these holds.
                    If Not BigPlay Or OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Passing < 30 Or GameStatus.OffenseLocation(HelpSpot) = 0 Or GameStatus.ShotClock < 5 Then
                        ' ChooseShotType runs after all moves so that it sees the final
                        ' BallPosition and the defense entries written for it.
                        ChooseShotType(1)
                        CurrentPlay.PlayerDecision = "Shot"
                        CurrentPlay.PlayFlag = "CarryOutAction"
                    Else
                        Tgt = Int(100 * Rnd()) + 1
                        ' The pass chance is Passing as a percent of Passing plus Scoring,
                        ' truncated. Passing 60 and Scoring 40 give 60, so rolls 1 to 60 pass and
                        ' 61 to 100 shoot. Passing is at least 30 on this path.
                        If Tgt <= Int(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Passing / CShort(OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Passing + OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Rating_Scoring) * 100) Then
                            ' Setting PassedOffDrive stops help rotation on any later drive in
                            ' this play. PassTarget is the teammate standing on HelpSpot, the spot
                            ' the helper left.
                            CurrentPlay.PassedOffDrive = True
                            CurrentPlay.PassTarget = GameStatus.OffenseLocation(HelpSpot)
                            CurrentPlay.PlayerDecision = "Pass"
                            CurrentPlay.PlayFlag = "CarryOutAction"
                        Else
                            ChooseShotType(1)
                            CurrentPlay.PlayerDecision = "Shot"
                            CurrentPlay.PlayFlag = "CarryOutAction"
                        End If
                    End If
                Else
                    ' The foul here came from CheckForOffFoul during this drive, so the possession
                    ' ends through HandleCharge and EndPossession, and play resumes with
                    ' ContinuePossession after the substitution check.
                    HandleCharge()
                    EndPossession()
                    CheckForSubs()
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
            Else
                ' A steal ends the possession through the same HandleCharge and EndPossession
                ' calls, before the fast-break roll.
                HandleCharge()
                EndPossession()
                ' Roll1 values from 20 to 100 are 81 of the 100 outcomes. A steal with the ball at
                ' spot 3 or lower, or at 6 or 7, starts a fast break 81 times in 100; otherwise
                ' the ball is reset to spot 1.
                Roll1 = Int(100 * Rnd()) + 1
                If Roll1 >= 20 And (GameStatus.BallPosition <= 3 Or GameStatus.BallPosition = 6 Or GameStatus.BallPosition = 7) Then
                    CurrentPlay.PlayFlag = "FastBreak"
                Else
                    GameStatus.BallPosition = 1
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
            End If
        ElseIf Not GameStatus.FoulOnPlay And ExtraOff Then
            ' IsInbounds and BallPosition are written after EndPossession, so these values
            ' override whatever EndPossession left for the next possession.
            HandleCharge()
            EndPossession()
            GameStatus.IsInbounds = False
            GameStatus.BallPosition = 0

            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        ElseIf GameStatus.FoulOnPlay And Not ExtraOff Then
            ' This branch never runs the drive code, so the foul it handles was already in
            ' FoulOnPlay when the method began, or was set by the steal check.
            GameStatus.IsDeadball = True
            CheckForSubs()

            ' A Defenders value of 0 is checked against TeamFoulsHome and a value of 1 against
            ' TeamFoulsAway. At 7 to 9 team fouls FoulShotsLeft is 11, and at 10 or more it is 2;
            ' for example, 8 fouls give 11 and 12 fouls give 2.
            If GameStatus.Defenders = 0 And GameStatus.TeamFoulsHome >= 7 Then
                CurrentPlay.IsShootingFoul = True
                If GameStatus.TeamFoulsHome < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            ElseIf GameStatus.Defenders = 0 And GameStatus.TeamFoulsHome < 7 Then
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If

            ' The two team checks are separate Ifs rather than an ElseIf chain. For a Defenders
            ' value other than 0 or 1, neither sets PlayFlag.
            If GameStatus.Defenders = 1 And GameStatus.TeamFoulsAway >= 7 Then
                CurrentPlay.IsShootingFoul = True
                If GameStatus.TeamFoulsAway < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            ElseIf GameStatus.Defenders = 1 And GameStatus.TeamFoulsAway < 7 Then
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Names the kind of shot the handler takes when the shot is forced on him rather than chosen
    ''' by GetPlayerDecision, and writes it to the log as GetPlayerDecision does. Source 1 is the
    ''' shot at the end of a drive: with no defender on his spot he is open; near the basket (spot
    ''' 12 and up) a gap of 4 in height or 30 in weight over his man counts; a weak man (Defender
    ''' 45 or less) gives a shot over the defender; anything else is a normal shot.
    ''' </summary>
    Private Sub ChooseShotType(ByVal Source As Short)
        ' Defender is the handler's DefendedBy man. After help moves he may not be the defender
        ' now recorded at the ball's spot, yet the height, weight and rating tests all use him.
        Dim Defender As Short

        Defender = OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).DefendedBy
        ' The open test needs both the primary and the second-layer entries at the ball's spot to
        ' be empty, so a helper recorded only in DefenseLocation2 is enough to deny it. Any other
        ' Source skips this test.
        If Source = 1 And GameStatus.DefenseLocation(GameStatus.BallPosition) = 0 And GameStatus.DefenseLocation2(GameStatus.BallPosition) = 0 Then
            WriteGameLogPhrase("ShotOpen")
        ElseIf Defender > 0 And GameStatus.BallPosition >= 12 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Height - OnCourt(GameStatus.Defenders, Defender).Height >= 4 Then
            WriteGameLogPhrase("ShotHt")
        ElseIf Defender > 0 And GameStatus.BallPosition >= 12 And OnCourt(GameStatus.Possession, GameStatus.PlayerWithBall).Weight - OnCourt(GameStatus.Defenders, Defender).Weight >= 30 Then
            WriteGameLogPhrase("ShotWt")
        ElseIf Defender > 0 And OnCourt(GameStatus.Defenders, Defender).Rating_Defender <= 45 Then
            WriteGameLogPhrase("ShotDef")
        Else
            ' This is reached when the spot is not open, or the source is not 1, and no size or
            ' rating test matched, which includes a handler whose DefendedBy is 0.
            WriteGameLogPhrase("ShotNormal")
        End If
    End Sub
End Class
