Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameEngine

    ''' <summary>
    ''' Resolves one half-court action for the ball handler: steal, offensive mistake, foul, drive,
    ''' help rotation, then a shot or a kick-out pass. The outcome is left in hjp.PlayFlag for the
    ''' caller.
    ''' </summary>
    Private Sub hmc()
        Dim BallStolen As Boolean
        Dim CarryOutAction As Boolean
        Dim SecDefendersAway As Boolean
        Dim AddChance As Boolean
        Dim RandomVal As Short
        Dim StatTemp As Short
        Dim DriveDunkTotal As Short
        Dim HomeDriveChance As Short
        Dim HomeShotChance As Short
        Dim Roll As Short
        Dim ShotActionRoll As Short
        Dim TempDefNum As Short = Nothing
        Dim DriveResult As String

        AddChance = False
        SecDefendersAway = False

        ' Drive share is Rating_PrefDrive out of PrefDrive plus PrefDunk, truncated. For example,
        ' 30 and 70 give a drive chance of 30 and a shot chance of 70. When both are 0 the guard
        ' avoids dividing by zero, the drive chance is 0 and every roll counts as a shot.
        DriveDunkTotal = hjj(hjn.Possession, hjn.PlayerWithBall).Rating_PrefDrive + hjj(hjn.Possession, hjn.PlayerWithBall).Rating_PrefDunk

        If DriveDunkTotal > 0 Then
            HomeDriveChance = Int(hjj(hjn.Possession, hjn.PlayerWithBall).Rating_PrefDrive / DriveDunkTotal * 100)
        Else
            HomeDriveChance = 0
        End If

        HomeShotChance = 100 - HomeDriveChance
        ' Rolled once, before anything else happens, and used only after a successful drive. A
        ' roll of 1 to 100 at or below HomeShotChance sends the handler to 16.
        ShotActionRoll = Int(100 * Rnd()) + 1

        ' The steal check runs first. The mistake check runs only when there was no steal and
        ' FoulOnPlay is still False after hne, so one play yields at most one of steal or mistake.
        BallStolen = hne()

        If Not BallStolen And Not hjn.FoulOnPlay Then
            SecDefendersAway = CheckForOffenseMistake()
        End If

        If Not hjn.FoulOnPlay And Not SecDefendersAway Then
            If Not BallStolen Then
                If hjn.BallPosition < 12 Or hjn.BallPosition = 14 Then
                    ' DefenseSet = 1 means the drive is contested by B3AAA. Any other value moves
                    ' the ball without a drive.
                    If hjp.DefenseSet = 1 Then
                        DriveResult = B3AAA()

                        ' DrivesFaced is counted only when hib is above 0, since hib indexes the
                        ' defender stats.
                        If hib > 0 Then
                            StatTemp = hjk(hjn.Defenders, hib).DrivesFaced + 1
                            hjk(hjn.Defenders, hib).DrivesFaced = StatTemp
                        End If

                        ' Only the exact string "Offense" counts as a successful drive. Any other
                        ' return from B3AAA takes the stopped-drive path below.
                        If DriveResult = "Offense" Then
                            ' Odd spots drive toward 13 and even spots toward 12. Both fall back
                            ' to 15 and then to 16. Spot 16 is taken whether or not someone is
                            ' already on it.
                            If hjn.BallPosition Mod 2 = 1 Then
                                ' The old spot is cleared before the new one is written, so the
                                ' handler never holds two OffenseLocation slots.
                                hjn.OffenseLocation(hjn.BallPosition) = 0

                                If ShotActionRoll <= HomeShotChance Then
                                    hjn.OffenseLocation(16) = hjn.PlayerWithBall
                                    hjn.BallPosition = 16
                                ElseIf hjn.OffenseLocation(13) = 0 Then
                                    hjn.OffenseLocation(13) = hjn.PlayerWithBall
                                    hjn.BallPosition = 13
                                ElseIf hjn.OffenseLocation(15) = 0 Then
                                    hjn.OffenseLocation(15) = hjn.PlayerWithBall
                                    hjn.BallPosition = 15
                                Else
                                    hjn.OffenseLocation(16) = hjn.PlayerWithBall
                                    hjn.BallPosition = 16
                                End If
                            Else
                                hjn.OffenseLocation(hjn.BallPosition) = 0

                                If ShotActionRoll <= HomeShotChance Then
                                    hjn.OffenseLocation(16) = hjn.PlayerWithBall
                                    hjn.BallPosition = 16
                                ElseIf hjn.OffenseLocation(12) = 0 Then
                                    hjn.OffenseLocation(12) = hjn.PlayerWithBall
                                    hjn.BallPosition = 12
                                ElseIf hjn.OffenseLocation(15) = 0 Then
                                    hjn.OffenseLocation(15) = hjn.PlayerWithBall
                                    hjn.BallPosition = 15
                                Else
                                    hjn.OffenseLocation(16) = hjn.PlayerWithBall
                                    hjn.BallPosition = 16
                                End If
                            End If

                            If Not hjp.PassedOffDrive Then
                                If hjn.BallPosition = 16 Then
                                    If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(16) = hjn.DefenseLocation(15)
                                        hjn.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(16) = hjn.DefenseLocation(12)
                                        hjn.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(16) = hjn.DefenseLocation(13)
                                        hjn.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                ElseIf hjn.BallPosition = 15 Then
                                    If hjn.DefenseLocation(16) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(16)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(16)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(15) = hjn.DefenseLocation(16)
                                        hjn.DefenseLocation(16) = 0
                                        AddChance = True
                                        TempDefNum = 16
                                    ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(15) = hjn.DefenseLocation(12)
                                        hjn.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(15) = hjn.DefenseLocation(13)
                                        hjn.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                ElseIf hjn.BallPosition = 12 Then
                                    If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(12) = hjn.DefenseLocation(15)
                                        hjn.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf hjn.DefenseLocation(8) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(8)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(8)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(12) = hjn.DefenseLocation(8)
                                        hjn.DefenseLocation(8) = 0
                                        AddChance = True
                                        TempDefNum = 8
                                    ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(12) = hjn.DefenseLocation(13)
                                        hjn.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                ElseIf hjn.BallPosition = 13 Then
                                    If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(13) = hjn.DefenseLocation(15)
                                        hjn.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf hjn.DefenseLocation(9) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(9)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(9)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(13) = hjn.DefenseLocation(9)
                                        hjn.DefenseLocation(9) = 0
                                        AddChance = True
                                        TempDefNum = 9
                                    ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        hjn.DefenseLocation(13) = hjn.DefenseLocation(12)
                                        hjn.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    End If
                                End If

                                ' Only a rotating helper can draw the foul on a successful drive.
                                ' Without a rotation FoulOnPlay keeps the value it had on entry.
                                If AddChance Then
                                    hjn.FoulOnPlay = CheckForOffFoul()
                                End If
                            End If
                        Else
                            ' Every drive B3AAA does not return as "Offense" counts as stopped for
                            ' hib.
                            StatTemp = hjk(hjn.Defenders, hib).DrivesStopped + 1
                            hjk(hjn.Defenders, hib).DrivesStopped = StatTemp
                            hjn.FoulOnPlay = CheckForOffFoul()

                            CarryOutAction = False

                            ' After a stopped drive the handler's own defender (DefendedBy) moves
                            ' with him to the new spot. Both old slots are cleared first.
                            If hjn.BallPosition Mod 2 = 1 Then
                                hjn.OffenseLocation(hjn.BallPosition) = 0
                                hjn.DefenseLocation(hjn.BallPosition) = 0

                                ' The loop ends only once a listed spot is empty. If the ball
                                ' started on 7, 9 or 11, that spot was cleared just above and is
                                ' one of the candidates, so the loop always finishes. From 1, 3 or
                                ' 5 it depends on one of the five listed spots being free.
                                While Not CarryOutAction
                                    RandomVal = Int(5 * Rnd()) + 1

                                    If RandomVal = 1 Then
                                        If hjn.OffenseLocation(7) = 0 Then
                                            hjn.OffenseLocation(7) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(7) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 7
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 2 Then
                                        If hjn.OffenseLocation(11) = 0 Then
                                            hjn.OffenseLocation(11) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(11) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 11
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 3 Then
                                        If hjn.OffenseLocation(9) = 0 Then
                                            hjn.OffenseLocation(9) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(9) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 9
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 4 Then
                                        If hjn.OffenseLocation(13) = 0 Then
                                            hjn.OffenseLocation(13) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(13) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 13
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 5 Then
                                        If hjn.OffenseLocation(15) = 0 Then
                                            hjn.OffenseLocation(15) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(15) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 15
                                            CarryOutAction = True
                                        End If
                                    End If
                                End While
                            Else
                                hjn.OffenseLocation(hjn.BallPosition) = 0
                                hjn.DefenseLocation(hjn.BallPosition) = 0

                                ' From 6, 8 or 10 the old spot was just cleared and is a
                                ' candidate, so the loop always finishes. From 2, 4 or 14 it needs
                                ' one of 6, 10, 8, 12 or 15 to be empty.
                                While Not CarryOutAction
                                    RandomVal = Int(5 * Rnd()) + 1

                                    If RandomVal = 1 Then
                                        If hjn.OffenseLocation(6) = 0 Then
                                            hjn.OffenseLocation(6) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(6) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 6
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 2 Then
                                        If hjn.OffenseLocation(10) = 0 Then
                                            hjn.OffenseLocation(10) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(10) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 10
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 3 Then
                                        If hjn.OffenseLocation(8) = 0 Then
                                            hjn.OffenseLocation(8) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(8) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 8
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 4 Then
                                        If hjn.OffenseLocation(12) = 0 Then
                                            hjn.OffenseLocation(12) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(12) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 12
                                            CarryOutAction = True
                                        End If
                                    ElseIf RandomVal = 5 Then
                                        If hjn.OffenseLocation(15) = 0 Then
                                            hjn.OffenseLocation(15) = hjn.PlayerWithBall
                                            hjn.DefenseLocation(15) = hjj(hjn.Possession, hjn.PlayerWithBall).DefendedBy
                                            hjn.BallPosition = 15
                                            CarryOutAction = True
                                        End If
                                    End If
                                End While

                                If Not hjp.PassedOffDrive Then
                                    If hjn.BallPosition = 16 Then
                                        If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(16) = hjn.DefenseLocation(15)
                                            hjn.DefenseLocation(15) = 0
                                            AddChance = True
                                            TempDefNum = 15
                                        ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(16) = hjn.DefenseLocation(12)
                                            hjn.DefenseLocation(12) = 0
                                            AddChance = True
                                            TempDefNum = 12
                                        ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(16) = hjn.DefenseLocation(13)
                                            hjn.DefenseLocation(13) = 0
                                            AddChance = True
                                            TempDefNum = 13
                                        End If
                                    ElseIf hjn.BallPosition = 15 Then
                                        If hjn.DefenseLocation(16) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(16)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(16)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(15) = hjn.DefenseLocation(16)
                                            hjn.DefenseLocation(16) = 0
                                            AddChance = True
                                            TempDefNum = 16
                                        ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(15) = hjn.DefenseLocation(12)
                                            hjn.DefenseLocation(12) = 0
                                            AddChance = True
                                            TempDefNum = 12
                                        ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(15) = hjn.DefenseLocation(13)
                                            hjn.DefenseLocation(13) = 0
                                            AddChance = True
                                            TempDefNum = 13
                                        End If
                                    ElseIf hjn.BallPosition = 12 Then
                                        If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(12) = hjn.DefenseLocation(15)
                                            hjn.DefenseLocation(15) = 0
                                            AddChance = True
                                            TempDefNum = 15
                                        ElseIf hjn.DefenseLocation(8) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(8)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(8)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(12) = hjn.DefenseLocation(8)
                                            hjn.DefenseLocation(8) = 0
                                            AddChance = True
                                            TempDefNum = 8
                                        ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(12) = hjn.DefenseLocation(13)
                                            hjn.DefenseLocation(13) = 0
                                            AddChance = True
                                            TempDefNum = 13
                                        End If
                                    ElseIf hjn.BallPosition = 13 Then
                                        If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(13) = hjn.DefenseLocation(15)
                                            hjn.DefenseLocation(15) = 0
                                            AddChance = True
                                            TempDefNum = 15
                                        ElseIf hjn.DefenseLocation(9) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(9)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(9)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(13) = hjn.DefenseLocation(9)
                                            hjn.DefenseLocation(9) = 0
                                            AddChance = True
                                            TempDefNum = 9
                                        ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            hjn.DefenseLocation2(13) = hjn.DefenseLocation(12)
                                            hjn.DefenseLocation(12) = 0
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
                        CarryOutAction = False

                        If hjn.BallPosition = 1 Then
                            hjn.OffenseLocation(hjn.BallPosition) = 0

                            ' From position 1 there are five candidates and 1 is not one of them,
                            ' so the loop needs one of 10, 11, 6, 7 or 14 to be empty.
                            While Not CarryOutAction
                                RandomVal = Int(5 * Rnd()) + 1

                                If RandomVal = 1 Then
                                    If hjn.OffenseLocation(10) = 0 Then
                                        hjn.OffenseLocation(10) = hjn.PlayerWithBall
                                        hjn.BallPosition = 10
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 2 Then
                                    If hjn.OffenseLocation(11) = 0 Then
                                        hjn.OffenseLocation(11) = hjn.PlayerWithBall
                                        hjn.BallPosition = 11
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 3 Then
                                    If hjn.OffenseLocation(6) = 0 Then
                                        hjn.OffenseLocation(6) = hjn.PlayerWithBall
                                        hjn.BallPosition = 6
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 4 Then
                                    If hjn.OffenseLocation(7) = 0 Then
                                        hjn.OffenseLocation(7) = hjn.PlayerWithBall
                                        hjn.BallPosition = 7
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 5 Then
                                    If hjn.OffenseLocation(14) = 0 Then
                                        hjn.OffenseLocation(14) = hjn.PlayerWithBall
                                        hjn.BallPosition = 14
                                        CarryOutAction = True
                                    End If
                                End If
                            End While
                        ElseIf hjn.BallPosition Mod 2 = 1 Then
                            hjn.OffenseLocation(hjn.BallPosition) = 0

                            ' The candidates include 7, 9 and 11, so when the ball started on one
                            ' of them its own cleared spot can be picked again.
                            While Not CarryOutAction
                                RandomVal = Int(4 * Rnd()) + 1

                                If RandomVal = 1 Then
                                    If hjn.OffenseLocation(7) = 0 Then
                                        hjn.OffenseLocation(7) = hjn.PlayerWithBall
                                        hjn.BallPosition = 7
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 2 Then
                                    If hjn.OffenseLocation(11) = 0 Then
                                        hjn.OffenseLocation(11) = hjn.PlayerWithBall
                                        hjn.BallPosition = 11
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 3 Then
                                    If hjn.OffenseLocation(9) = 0 Then
                                        hjn.OffenseLocation(9) = hjn.PlayerWithBall
                                        hjn.BallPosition = 9
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 4 Then
                                    If hjn.OffenseLocation(14) = 0 Then
                                        hjn.OffenseLocation(14) = hjn.PlayerWithBall
                                        hjn.BallPosition = 14
                                        CarryOutAction = True
                                    End If
                                End If
                            End While
                        Else
                            hjn.OffenseLocation(hjn.BallPosition) = 0

                            ' The candidates include 6, 8 and 14, so when the ball started on one
                            ' of them its own cleared spot can be picked again.
                            While Not CarryOutAction
                                RandomVal = Int(4 * Rnd()) + 1

                                If RandomVal = 1 Then
                                    If hjn.OffenseLocation(6) = 0 Then
                                        hjn.OffenseLocation(6) = hjn.PlayerWithBall
                                        hjn.BallPosition = 6
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 2 Then
                                    If hjn.OffenseLocation(10) = 0 Then
                                        hjn.OffenseLocation(10) = hjn.PlayerWithBall
                                        hjn.BallPosition = 10
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 3 Then
                                    If hjn.OffenseLocation(8) = 0 Then
                                        hjn.OffenseLocation(8) = hjn.PlayerWithBall
                                        hjn.BallPosition = 8
                                        CarryOutAction = True
                                    End If
                                ElseIf RandomVal = 4 Then
                                    If hjn.OffenseLocation(14) = 0 Then
                                        hjn.OffenseLocation(14) = hjn.PlayerWithBall
                                        hjn.BallPosition = 14
                                        CarryOutAction = True
                                    End If
                                End If
                            End While
                        End If
                    End If
                Else
                    ' Help toward 16 is only considered when DefenseSet is 1 and hib is above 0.
                    If hjp.DefenseSet = 1 Then
                        If hib > 0 Then
                            RandomVal = Int(Rnd() * 100) + 1

                            ' Chance that hib follows the ball to 16 is Rating_Defender minus 10
                            ' percent. A rating of 60 gives rolls 1 to 50, so 50%. A rating of 10
                            ' or less never follows. hib is taken to be standing at BallPosition,
                            ' whose spot is cleared.
                            If RandomVal <= hjj(hjn.Defenders, hib).Rating_Defender - 10 Then
                                hjn.DefenseLocation(hjn.BallPosition) = 0
                                hjn.DefenseLocation(16) = hib

                                If Not hjp.PassedOffDrive Then
                                    If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 30) Then
                                        hjn.DefenseLocation2(16) = hjn.DefenseLocation(15)
                                        hjn.DefenseLocation(15) = 0
                                        AddChance = True
                                        TempDefNum = 15
                                    ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 30) Then
                                        hjn.DefenseLocation2(16) = hjn.DefenseLocation(12)
                                        hjn.DefenseLocation(12) = 0
                                        AddChance = True
                                        TempDefNum = 12
                                    ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 30) Then
                                        hjn.DefenseLocation2(16) = hjn.DefenseLocation(13)
                                        hjn.DefenseLocation(13) = 0
                                        AddChance = True
                                        TempDefNum = 13
                                    End If
                                End If
                            ElseIf Not hjp.PassedOffDrive Then
                                If hjn.DefenseLocation(15) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(15)).Rating_Defender >= 30) And hjn.BallPosition <> 15 Then
                                    hjn.DefenseLocation(16) = hjn.DefenseLocation(15)
                                    hjn.DefenseLocation(15) = 0
                                    AddChance = True
                                    TempDefNum = 15
                                ElseIf hjn.DefenseLocation(12) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(12)).Rating_Defender >= 30) And hjn.BallPosition <> 12 Then
                                    hjn.DefenseLocation(16) = hjn.DefenseLocation(12)
                                    hjn.DefenseLocation(12) = 0
                                    AddChance = True
                                    TempDefNum = 12
                                ElseIf hjn.DefenseLocation(13) > 0 And (hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Block >= 35 Or hjj(hjn.Defenders, hjn.DefenseLocation(13)).Rating_Defender >= 30) And hjn.BallPosition <> 13 Then
                                    hjn.DefenseLocation(16) = hjn.DefenseLocation(13)
                                    hjn.DefenseLocation(13) = 0
                                    AddChance = True
                                    TempDefNum = 13
                                End If
                            End If
                        End If
                    End If

                    ' On the near-basket path the ball always ends at 16, whether or not the
                    ' defense is set or anyone helped.
                    hjn.OffenseLocation(hjn.BallPosition) = 0
                    hjn.OffenseLocation(16) = hjn.PlayerWithBall
                    hjn.BallPosition = 16
                End If

                If Not hjn.FoulOnPlay Then
                    ' VB's Or evaluates every operand, so OffenseLocation(TempDefNum) is read even
                    ' when AddChance is False. TempDefNum then still holds 0 from its declaration,
                    ' so slot 0 of OffenseLocation must exist. Any one of these conditions forces
                    ' a shot: no helper rotated, passing under 30, nobody standing at the spot the
                    ' helper left, or fewer than 5 on the shot clock.
                    If AddChance = False Or hjj(hjn.Possession, hjn.PlayerWithBall).Rating_Passing < 30 Or hjn.OffenseLocation(TempDefNum) = 0 Or hjn.ShotClock < 5 Then
                        C1AA1(1)
                        hjp.PlayerDecision = "Shot"
                        hjp.PlayFlag = "CarryOutAction"
                        hig = "HC"
                        frmGameScreen.MoveTimer.Enabled = True
                    Else
                        RandomVal = Int(100 * Rnd()) + 1

                        If RandomVal <= Int(hjj(hjn.Possession, hjn.PlayerWithBall).Rating_Passing / (hjj(hjn.Possession, hjn.PlayerWithBall).Rating_Passing + hjj(hjn.Possession, hjn.PlayerWithBall).Rating_Scoring) * 100) Then
                            hjp.PassedOffDrive = True
                            ' The pass goes to the offensive player at the spot the helper left,
                            ' not to the helper's own assignment.
                            hjp.PassTarget = hjn.OffenseLocation(TempDefNum)
                            hjp.PlayerDecision = "Pass"
                            hjp.PlayFlag = "CarryOutAction"
                            hig = "HC"
                            frmGameScreen.MoveTimer.Enabled = True
                        Else
                            C1AA1(1)
                            hjp.PlayerDecision = "Shot"
                            hjp.PlayFlag = "CarryOutAction"
                            hig = "HC"
                            frmGameScreen.MoveTimer.Enabled = True
                        End If
                    End If
                Else
                    ' An offensive foul drawn by a helper ends the play here: no shot or pass is
                    ' set and the possession flag is handed on.
                    hml()
                    hlu()
                    CheckForSubs()

                    'continue possession
                    hjp.PlayFlag = "ContinuePossession"
                End If
            Else
                hml()

                If hjn.Half = 1 Then
                    If hjn.Possession = 0 Then
                        ' PlayerWithBall is read after hml() runs. The hjt sprites are used for
                        ' possession 0 and the hju sprites for possession 1. The side of the ball
                        ' offset (−18 or +30) flips between halves, and top is always +8.
                        frmGameScreen.imgBall.Left = hjt(hjn.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = hjt(hjn.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = hju(hjn.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = hju(hjn.PlayerWithBall).Top + 8
                    End If
                Else
                    If hjn.Possession = 1 Then
                        frmGameScreen.imgBall.Left = hju(hjn.PlayerWithBall).Left - 18
                        frmGameScreen.imgBall.Top = hju(hjn.PlayerWithBall).Top + 8
                    Else
                        frmGameScreen.imgBall.Left = hjt(hjn.PlayerWithBall).Left + 30
                        frmGameScreen.imgBall.Top = hjt(hjn.PlayerWithBall).Top + 8
                    End If
                End If

                hlu()
                ' An 81% chance, from rolls 20 to 100, of a fast break when the steal happens at
                ' position 3 or below, or at 6 or 7. Otherwise the ball is reset to position 1.
                Roll = Int(100 * Rnd()) + 1

                If Roll >= 20 And (hjn.BallPosition <= 3 Or hjn.BallPosition = 6 Or hjn.BallPosition = 7) Then
                    hjp.PlayFlag = "FastBreak"
                Else
                    hjn.BallPosition = 1
                    hjp.PlayFlag = "ContinuePossession"
                End If
            End If
        ElseIf Not hjn.FoulOnPlay And SecDefendersAway Then
            hml()
            hlu()
            hjn.IsInbounds = False
            hjn.BallPosition = 0
            CheckForSubs()
            hjp.PlayFlag = "ContinuePossession"
        ElseIf hjn.FoulOnPlay And Not SecDefendersAway Then
            ' Deadball is set and subs are checked before the free-throw decision, in every foul
            ' case.
            hjn.IsDeadball = True
            CheckForSubs()

            ' Defenders 0 is charged against TeamFoulsHome and Defenders 1 against TeamFoulsAway.
            ' From 7 team fouls there are free throws: FoulShotsLeft is 11 for 7 to 9 fouls and 2
            ' from 10 on. Under 7 the possession continues. Any other value of Defenders leaves
            ' PlayFlag unchanged.
            If hjn.Defenders = 0 And hjn.TeamFoulsHome >= 7 Then
                hjp.IsShootingFoul = True

                If hjn.TeamFoulsHome < 10 Then
                    hjp.FoulShotsLeft = 11
                Else
                    hjp.FoulShotsLeft = 2
                End If

                hjp.PlayFlag = "ShootFreeThrow"
            ElseIf hjn.Defenders = 0 And hjn.TeamFoulsHome < 7 Then
                hjp.PlayFlag = "ContinuePossession"
            End If

            If hjn.Defenders = 1 And hjn.TeamFoulsAway >= 7 Then
                hjp.IsShootingFoul = True

                If hjn.TeamFoulsAway < 10 Then
                    hjp.FoulShotsLeft = 11
                Else
                    hjp.FoulShotsLeft = 2
                End If

                hjp.PlayFlag = "ShootFreeThrow"
            ElseIf hjn.Defenders = 1 And hjn.TeamFoulsAway < 7 Then
                hjp.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub
End Class
