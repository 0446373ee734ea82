Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameCastEngine


    ''' <summary>
    ''' Resolves one drive. It checks for fouls and mistakes, moves the ball handler and any help
    ''' defender, then sets PlayFlag so the caller knows whether a shot, pass, turnover, fast break
    ''' or free throws follow.
    ''' </summary>
    Private Sub ResolveDrive()
        Dim B6AA As Boolean
        Dim BE As Boolean
        Dim B11AA As Boolean = False
        BE = False
        Dim PlayerLoc As Boolean
        Dim OK1, B12AA As Short
        Dim EG As Short
        Dim BD, OK2, BF As Short
        Dim HelpLoc As Short
        Dim DriveResult As String
        '2-point shot or dunk
        BF = hec(hei.Possession, hei.PlayerWithBall).Rating_PrefDrive + hec(hei.Possession, hei.PlayerWithBall).Rating_PrefDunk
        ' This guards the division. If both preferences are 0, OK1 is 0 and OK2 is 100, so every
        ' roll from 1 to 100 sends a winning driver to spot 16. For example, PrefDrive 60 and
        ' PrefDunk 20 give BF 80, OK1 = Int(75) = 75 and OK2 = 25, which is a 25% chance of going
        ' to 16.
        If BF > 0 Then
            OK1 = Int(hec(hei.Possession, hei.PlayerWithBall).Rating_PrefDrive / BF * 100)
        Else
            OK1 = 0
        End If

        OK2 = 100 - OK1

        ' Rnd is drawn here before any foul check, so the random sequence advances by one on every
        ' drive. Moving this line changes every later roll under a fixed seed.
        B12AA = (Int(100 * Rnd())) + 1 'dunk or 2-point shot

        B6AA = CheckForOffenseFoul()

        ' The mistake check runs only when there was no offensive foul and no foul already
        ' flagged; otherwise BE stays False.
        If Not B6AA = True Then
            If hei.FoulOnPlay = False Then
                BE = CheckForOffenseMistake()
            End If
        End If

        ' BE can only become True when FoulOnPlay was False, so a foul together with a mistake
        ' never reaches the branches below. A foul flagged by CheckForOffFoul inside this branch
        ' is handled as a turnover at the end of the branch, not by the free-throw branch further
        ' down.
        If hei.FoulOnPlay = False And BE = False Then 'no foul offensively or defensively or mistake made
            If B6AA = False Then
                ' Drives start from spots below 12 or from 14. From the other spots the ball
                ' handler finishes at 16 in the Else branch.
                If hei.BallPosition < 12 Or hei.BallPosition = 14 Then
                    ' When DefenseSet is 1, the drive is contested through GetDriveOutcome.
                    ' Otherwise the handler just moves to a free spot, and neither the defenders
                    ' nor the help rotation move.
                    If B7AAA.DefenseSet = 1 Then
                        DriveResult = GetDriveOutcome()
                        ' A value of 0 means no defender is credited. The guard keeps index 0 out
                        ' of the stats array.
                        If B3AAA > 0 Then 'count the number of drives a competent defender has faced
                            hed(hei.Defenders, B3AAA).DrivesFaced = hed(hei.Defenders, B3AAA).DrivesFaced + 1
                        End If
                        If DriveResult = "Offense" Then
                            ' Odd spots are one side of the floor and even spots the other. An odd
                            ' side first tries 13 and an even side first tries 12. Spot 15 comes
                            ' next, and 16 is used when both are taken.
                            If hei.BallPosition Mod 2 = 1 Then
                                hei.OffenseLocation(hei.BallPosition) = 0
                                ' When the roll leads to 16, the handler is placed there without
                                ' checking whether the spot is occupied.
                                If B12AA <= OK2 Then
                                    hei.OffenseLocation(16) = hei.PlayerWithBall
                                    hei.BallPosition = 16
                                ElseIf hei.OffenseLocation(13) = 0 Then
                                    hei.OffenseLocation(13) = hei.PlayerWithBall
                                    hei.BallPosition = 13
                                ElseIf hei.OffenseLocation(15) = 0 Then
                                    hei.OffenseLocation(15) = hei.PlayerWithBall
                                    hei.BallPosition = 15
                                Else
                                    hei.OffenseLocation(16) = hei.PlayerWithBall
                                    hei.BallPosition = 16
                                End If
                            Else
                                hei.OffenseLocation(hei.BallPosition) = 0
                                If B12AA <= OK2 Then
                                    hei.OffenseLocation(16) = hei.PlayerWithBall
                                    hei.BallPosition = 16
                                ElseIf hei.OffenseLocation(12) = 0 Then
                                    hei.OffenseLocation(12) = hei.PlayerWithBall
                                    hei.BallPosition = 12
                                ElseIf hei.OffenseLocation(15) = 0 Then
                                    hei.OffenseLocation(15) = hei.PlayerWithBall
                                    hei.BallPosition = 15
                                Else
                                    hei.OffenseLocation(16) = hei.PlayerWithBall
                                    hei.BallPosition = 16
                                End If
                            End If
                            ' Help only rotates while no pass has already come off a drive in this
                            ' play.
                            If B7AAA.PassedOffDrive = False Then
                                If hei.BallPosition = 16 Then
                                    ' A helper qualifies with Block >= 35 or Defender >= 25. The
                                    ' spots are checked in order and the first one that qualifies
                                    ' helps. His old spot is cleared and HelpLoc keeps it as the
                                    ' pass target.
                                    If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(16) = hei.DefenseLocation(15)
                                        hei.DefenseLocation(15) = 0
                                        B11AA = True
                                        HelpLoc = 15
                                    ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(16) = hei.DefenseLocation(12)
                                        hei.DefenseLocation(12) = 0
                                        B11AA = True
                                        HelpLoc = 12
                                    ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(16) = hei.DefenseLocation(13)
                                        hei.DefenseLocation(13) = 0
                                        B11AA = True
                                        HelpLoc = 13
                                    End If
                                ElseIf hei.BallPosition = 15 Then
                                    If hei.DefenseLocation(16) > 0 And (hec(hei.Defenders, hei.DefenseLocation(16)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(16)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(15) = hei.DefenseLocation(16)
                                        hei.DefenseLocation(16) = 0
                                        B11AA = True
                                        HelpLoc = 16
                                    ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(15) = hei.DefenseLocation(12)
                                        hei.DefenseLocation(12) = 0
                                        B11AA = True
                                        HelpLoc = 12
                                    ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(15) = hei.DefenseLocation(13)
                                        hei.DefenseLocation(13) = 0
                                        B11AA = True
                                        HelpLoc = 13
                                    End If
                                ElseIf hei.BallPosition = 12 Then
                                    If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(12) = hei.DefenseLocation(15)
                                        hei.DefenseLocation(15) = 0
                                        B11AA = True
                                        HelpLoc = 15
                                    ElseIf hei.DefenseLocation(8) > 0 And (hec(hei.Defenders, hei.DefenseLocation(8)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(8)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(12) = hei.DefenseLocation(8)
                                        hei.DefenseLocation(8) = 0
                                        B11AA = True
                                        HelpLoc = 8
                                    ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(12) = hei.DefenseLocation(13)
                                        hei.DefenseLocation(13) = 0
                                        B11AA = True
                                        HelpLoc = 13
                                    End If
                                ElseIf hei.BallPosition = 13 Then
                                    If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(13) = hei.DefenseLocation(15)
                                        hei.DefenseLocation(15) = 0
                                        B11AA = True
                                        HelpLoc = 15
                                    ElseIf hei.DefenseLocation(9) > 0 And (hec(hei.Defenders, hei.DefenseLocation(9)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(9)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(13) = hei.DefenseLocation(9)
                                        hei.DefenseLocation(9) = 0
                                        B11AA = True
                                        HelpLoc = 9
                                    ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        hei.DefenseLocation(13) = hei.DefenseLocation(12)
                                        hei.DefenseLocation(12) = 0
                                        B11AA = True
                                        HelpLoc = 12
                                    End If
                                End If
                                ' The foul check after a win runs only when a help defender
                                ' actually arrived.
                                If B11AA Then
                                    hei.FoulOnPlay = CheckForOffFoul()
                                End If
                            End If
                        Else
                            'count the number of drives a competent defender has stopped
                            hed(hei.Defenders, B3AAA).DrivesStopped = hed(hei.Defenders, B3AAA).DrivesStopped + 1
                            ' When the drive is stopped, the foul check always runs. Any foul it
                            ' flags becomes a turnover at the end of the branch.
                            hei.FoulOnPlay = CheckForOffFoul()
                            PlayerLoc = False
                            ' The handler is pushed back out. His old spot is cleared for both
                            ' teams, and the loop keeps rolling until it lands on an empty spot
                            ' among five choices. His assigned defender, DefendedBy, moves with
                            ' him.
                            If hei.BallPosition Mod 2 = 1 Then
                                hei.OffenseLocation(hei.BallPosition) = 0
                                hei.DefenseLocation(hei.BallPosition) = 0
                                Do While Not PlayerLoc
                                    ' EG is uniform from 1 to 5, one value per candidate spot.
                                    EG = Int(5 * Rnd()) + 1
                                    If EG = 1 Then
                                        If hei.OffenseLocation(7) = 0 Then
                                            hei.OffenseLocation(7) = hei.PlayerWithBall
                                            hei.DefenseLocation(7) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 7
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 2 Then
                                        If hei.OffenseLocation(11) = 0 Then
                                            hei.OffenseLocation(11) = hei.PlayerWithBall
                                            hei.DefenseLocation(11) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 11
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 3 Then
                                        If hei.OffenseLocation(9) = 0 Then
                                            hei.OffenseLocation(9) = hei.PlayerWithBall
                                            hei.DefenseLocation(9) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 9
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 4 Then
                                        If hei.OffenseLocation(13) = 0 Then
                                            hei.OffenseLocation(13) = hei.PlayerWithBall
                                            hei.DefenseLocation(13) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 13
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 5 Then
                                        If hei.OffenseLocation(15) = 0 Then
                                            hei.OffenseLocation(15) = hei.PlayerWithBall
                                            hei.DefenseLocation(15) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 15
                                            PlayerLoc = True
                                        End If
                                    End If
                                Loop
                            Else
                                hei.OffenseLocation(hei.BallPosition) = 0
                                hei.DefenseLocation(hei.BallPosition) = 0
                                Do While Not PlayerLoc
                                    EG = Int(5 * Rnd()) + 1
                                    If EG = 1 Then
                                        If hei.OffenseLocation(6) = 0 Then
                                            hei.OffenseLocation(6) = hei.PlayerWithBall
                                            hei.DefenseLocation(6) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 6
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 2 Then
                                        If hei.OffenseLocation(10) = 0 Then
                                            hei.OffenseLocation(10) = hei.PlayerWithBall
                                            hei.DefenseLocation(10) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 10
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 3 Then
                                        If hei.OffenseLocation(8) = 0 Then
                                            hei.OffenseLocation(8) = hei.PlayerWithBall
                                            hei.DefenseLocation(8) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 8
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 4 Then
                                        If hei.OffenseLocation(12) = 0 Then
                                            hei.OffenseLocation(12) = hei.PlayerWithBall
                                            hei.DefenseLocation(12) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 12
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 5 Then
                                        If hei.OffenseLocation(15) = 0 Then
                                            hei.OffenseLocation(15) = hei.PlayerWithBall
                                            hei.DefenseLocation(15) = hec(hei.Possession, hei.PlayerWithBall).DefendedBy
                                            hei.BallPosition = 15
                                            PlayerLoc = True
                                        End If
                                    End If
                                Loop
                                ' In this branch help is recorded in DefenseLocation2 and the
                                ' Defender threshold is 30. The ball spot is one the loop above
                                ' picked, so only the 12 and 15 cases can match it.
                                If B7AAA.PassedOffDrive = False Then
                                    If hei.BallPosition = 16 Then
                                        If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(16) = hei.DefenseLocation(15)
                                            hei.DefenseLocation(15) = 0
                                            B11AA = True
                                            HelpLoc = 15
                                        ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(16) = hei.DefenseLocation(12)
                                            hei.DefenseLocation(12) = 0
                                            B11AA = True
                                            HelpLoc = 12
                                        ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(16) = hei.DefenseLocation(13)
                                            hei.DefenseLocation(13) = 0
                                            B11AA = True
                                            HelpLoc = 13
                                        End If
                                    ElseIf hei.BallPosition = 15 Then
                                        If hei.DefenseLocation(16) > 0 And (hec(hei.Defenders, hei.DefenseLocation(16)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(16)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(15) = hei.DefenseLocation(16)
                                            hei.DefenseLocation(16) = 0
                                            B11AA = True
                                            HelpLoc = 16
                                        ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(15) = hei.DefenseLocation(12)
                                            hei.DefenseLocation(12) = 0
                                            B11AA = True
                                            HelpLoc = 12
                                        ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(15) = hei.DefenseLocation(13)
                                            hei.DefenseLocation(13) = 0
                                            B11AA = True
                                            HelpLoc = 13
                                        End If
                                    ElseIf hei.BallPosition = 12 Then
                                        If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(12) = hei.DefenseLocation(15)
                                            hei.DefenseLocation(15) = 0
                                            B11AA = True
                                            HelpLoc = 15
                                        ElseIf hei.DefenseLocation(8) > 0 And (hec(hei.Defenders, hei.DefenseLocation(8)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(8)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(12) = hei.DefenseLocation(8)
                                            hei.DefenseLocation(8) = 0
                                            B11AA = True
                                            HelpLoc = 8
                                        ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(12) = hei.DefenseLocation(13)
                                            hei.DefenseLocation(13) = 0
                                            B11AA = True
                                            HelpLoc = 13
                                        End If
                                    ElseIf hei.BallPosition = 13 Then
                                        If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(13) = hei.DefenseLocation(15)
                                            hei.DefenseLocation(15) = 0
                                            B11AA = True
                                            HelpLoc = 15
                                        ElseIf hei.DefenseLocation(9) > 0 And (hec(hei.Defenders, hei.DefenseLocation(9)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(9)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(13) = hei.DefenseLocation(9)
                                            hei.DefenseLocation(9) = 0
                                            B11AA = True
                                            HelpLoc = 9
                                        ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            hei.DefenseLocation2(13) = hei.DefenseLocation(12)
                                            hei.DefenseLocation(12) = 0
                                            B11AA = True
                                            HelpLoc = 12
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' An uncontested drive moves only the handler, and the defense stays where
                        ' it is. From spot 1 there are five candidates, including 14; from either
                        ' side there are four.
                        PlayerLoc = False
                        If hei.BallPosition = 1 Then
                            hei.OffenseLocation(hei.BallPosition) = 0
                            Do While Not PlayerLoc
                                EG = Int(5 * Rnd()) + 1
                                If EG = 1 Then
                                    If hei.OffenseLocation(10) = 0 Then
                                        hei.OffenseLocation(10) = hei.PlayerWithBall
                                        hei.BallPosition = 10
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 2 Then
                                    If hei.OffenseLocation(11) = 0 Then
                                        hei.OffenseLocation(11) = hei.PlayerWithBall
                                        hei.BallPosition = 11
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 3 Then
                                    If hei.OffenseLocation(6) = 0 Then
                                        hei.OffenseLocation(6) = hei.PlayerWithBall
                                        hei.BallPosition = 6
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 4 Then
                                    If hei.OffenseLocation(7) = 0 Then
                                        hei.OffenseLocation(7) = hei.PlayerWithBall
                                        hei.BallPosition = 7
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 5 Then
                                    If hei.OffenseLocation(14) = 0 Then
                                        hei.OffenseLocation(14) = hei.PlayerWithBall
                                        hei.BallPosition = 14
                                        PlayerLoc = True
                                    End If
                                End If
                            Loop
                        ElseIf hei.BallPosition Mod 2 = 1 Then
                            hei.OffenseLocation(hei.BallPosition) = 0
                            Do While Not PlayerLoc
                                ' EG is uniform from 1 to 4, one value per candidate spot on the
                                ' odd side.
                                EG = Int(4 * Rnd()) + 1
                                If EG = 1 Then
                                    If hei.OffenseLocation(7) = 0 Then
                                        hei.OffenseLocation(7) = hei.PlayerWithBall
                                        hei.BallPosition = 7
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 2 Then
                                    If hei.OffenseLocation(11) = 0 Then
                                        hei.OffenseLocation(11) = hei.PlayerWithBall
                                        hei.BallPosition = 11
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 3 Then
                                    If hei.OffenseLocation(9) = 0 Then
                                        hei.OffenseLocation(9) = hei.PlayerWithBall
                                        hei.BallPosition = 9
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 4 Then
                                    If hei.OffenseLocation(14) = 0 Then
                                        hei.OffenseLocation(14) = hei.PlayerWithBall
                                        hei.BallPosition = 14
                                        PlayerLoc = True
                                    End If
                                End If
                            Loop
                        Else
                            hei.OffenseLocation(hei.BallPosition) = 0
                            Do While Not PlayerLoc
                                ' EG is uniform from 1 to 4, one value per candidate spot on the
                                ' even side.
                                EG = Int(4 * Rnd()) + 1
                                If EG = 1 Then
                                    If hei.OffenseLocation(6) = 0 Then
                                        hei.OffenseLocation(6) = hei.PlayerWithBall
                                        hei.BallPosition = 6
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 2 Then
                                    If hei.OffenseLocation(10) = 0 Then
                                        hei.OffenseLocation(10) = hei.PlayerWithBall
                                        hei.BallPosition = 10
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 3 Then
                                    If hei.OffenseLocation(8) = 0 Then
                                        hei.OffenseLocation(8) = hei.PlayerWithBall
                                        hei.BallPosition = 8
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 4 Then
                                    If hei.OffenseLocation(14) = 0 Then
                                        hei.OffenseLocation(14) = hei.PlayerWithBall
                                        hei.BallPosition = 14
                                        PlayerLoc = True
                                    End If
                                End If
                            Loop
                        End If
                    End If
                Else
                    ' The guard is needed because B3AAA indexes the ratings array below. Without a
                    ' set defense or a defender, no help moves at all.
                    If B7AAA.DefenseSet = 1 AndAlso B3AAA > 0 Then
                        EG = Int(Rnd() * 100) + 1
                        ' The on-ball defender follows to 16 with a chance of Defender - 10
                        ' percent. With Defender 60, rolls 1-50 follow. A rating of 10 or less
                        ' never follows.
                        If EG <= hec(hei.Defenders, B3AAA).Rating_Defender - 10 Then
                            hei.DefenseLocation(hei.BallPosition) = 0
                            hei.DefenseLocation(16) = B3AAA
                            If B7AAA.PassedOffDrive = False Then
                                ' This help goes to DefenseLocation2, because DefenseLocation(16)
                                ' was just given to the on-ball defender.
                                If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 30) Then
                                    hei.DefenseLocation2(16) = hei.DefenseLocation(15)
                                    hei.DefenseLocation(15) = 0
                                    B11AA = True
                                    HelpLoc = 15
                                ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 30) Then
                                    hei.DefenseLocation2(16) = hei.DefenseLocation(12)
                                    hei.DefenseLocation(12) = 0
                                    B11AA = True
                                    HelpLoc = 12
                                ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 30) Then
                                    hei.DefenseLocation2(16) = hei.DefenseLocation(13)
                                    hei.DefenseLocation(13) = 0
                                    B11AA = True
                                    HelpLoc = 13
                                End If
                            End If
                        ElseIf B7AAA.PassedOffDrive = False Then
                            ' The ball's current spot is excluded so the defender already guarding
                            ' the handler is not pulled in as help.
                            If hei.DefenseLocation(15) > 0 And (hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(15)).Rating_Defender >= 30) And hei.BallPosition <> 15 Then
                                hei.DefenseLocation(16) = hei.DefenseLocation(15)
                                hei.DefenseLocation(15) = 0
                                B11AA = True
                                HelpLoc = 15
                            ElseIf hei.DefenseLocation(12) > 0 And (hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(12)).Rating_Defender >= 30) And hei.BallPosition <> 12 Then
                                hei.DefenseLocation(16) = hei.DefenseLocation(12)
                                hei.DefenseLocation(12) = 0
                                B11AA = True
                                HelpLoc = 12
                            ElseIf hei.DefenseLocation(13) > 0 And (hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Block >= 35 Or hec(hei.Defenders, hei.DefenseLocation(13)).Rating_Defender >= 30) And hei.BallPosition <> 13 Then
                                hei.DefenseLocation(16) = hei.DefenseLocation(13)
                                hei.DefenseLocation(13) = 0
                                B11AA = True
                                HelpLoc = 13
                            End If
                        End If
                    End If
                    ' In this branch the handler always ends at 16.
                    hei.OffenseLocation(hei.BallPosition) = 0
                    hei.OffenseLocation(16) = hei.PlayerWithBall
                    hei.BallPosition = 16
                End If
                If hei.FoulOnPlay = False Then
                    ' Or does not short-circuit, so OffenseLocation(HelpLoc) is read even when no
                    ' help came and HelpLoc is still 0; index 0 of OffenseLocation must stay
                    ' valid. The handler shoots when no help arrived, his Passing is below 30,
                    ' nobody stands at the spot the helper left, or fewer than 5 seconds remain on
                    ' the shot clock.
                    If Not B11AA Or hec(hei.Possession, hei.PlayerWithBall).Rating_Passing < 30 Or hei.OffenseLocation(HelpLoc) = 0 Or hei.ShotClock < 5 Then
                        B1AAA(1)
                        B7AAA.PlayerDecision = "Shot"
                        B7AAA.PlayFlag = "CarryOutAction"
                    Else
                        EG = Int(100 * Rnd()) + 1
                        ' The pass chance is Passing / (Passing + Scoring), truncated to a
                        ' percent. With Passing 60 and Scoring 40 it is 60, so rolls 1-60 pass.
                        ' Passing is at least 30 here, so the divisor cannot be zero.
                        If EG <= Int(hec(hei.Possession, hei.PlayerWithBall).Rating_Passing / (hec(hei.Possession, hei.PlayerWithBall).Rating_Passing + hec(hei.Possession, hei.PlayerWithBall).Rating_Scoring) * 100) Then
                            ' Setting this stops help rotation on any later drive in the same
                            ' play, because every help block runs only while it is False.
                            B7AAA.PassedOffDrive = True
                            ' The pass goes to the offensive player left open at the spot the
                            ' helper vacated.
                            B7AAA.PassTarget = hei.OffenseLocation(HelpLoc)
                            B7AAA.PlayerDecision = "Pass"
                            B7AAA.PlayFlag = "CarryOutAction"
                        Else
                            B1AAA(1)
                            B7AAA.PlayerDecision = "Shot"
                            B7AAA.PlayFlag = "CarryOutAction"
                        End If
                    End If
                Else
                    ' A foul flagged during the drive ends the possession as a turnover, without a
                    ' fast-break roll.
                    RecordTurnover()
                    ChangePossession()
                    CheckForSubs()
                    B7AAA.PlayFlag = "ContinuePossession"
                End If
            Else
                ' An offensive foul is a turnover and may start a fast break.
                RecordTurnover()
                ChangePossession()
                BD = Int(100 * Rnd()) + 1
                ' BD runs from 1 to 100, so values 20 to 100 give an 81% fast-break chance, and
                ' only when the ball was at spots 1-3, 6 or 7. Otherwise play resets with the ball
                ' at spot 1.
                If BD >= 20 And (hei.BallPosition <= 3 Or hei.BallPosition = 6 Or hei.BallPosition = 7) Then
                    B7AAA.PlayFlag = "FastBreak"
                Else
                    hei.BallPosition = 1
                    B7AAA.PlayFlag = "ContinuePossession"
                End If
            End If
        ElseIf hei.FoulOnPlay = False And BE = True Then
            RecordTurnover()
            ChangePossession()
            ' After a mistake the ball is dead and is inbounded from position 0.
            hei.IsInbounds = False
            hei.BallPosition = 0
            CheckForSubs()
            B7AAA.PlayFlag = "ContinuePossession"
        ElseIf hei.FoulOnPlay = True And BE = False Then
            ' Defenders picks the fouling team's count: 0 reads the home fouls and 1 reads the
            ' away fouls. For any other value PlayFlag is left unchanged.
            hei.IsDeadball = True
            CheckForSubs()
            ' Free throws start at 7 team fouls, and the number of shots changes again at 10.
            ' Below 7 the possession simply continues.
            If hei.Defenders = 0 And hei.TeamFoulsHome >= 7 Then
                B7AAA.IsShootingFoul = True
                If hei.TeamFoulsHome < 10 Then
                    B7AAA.FoulShotsLeft = 11
                Else
                    B7AAA.FoulShotsLeft = 2
                End If
                B7AAA.PlayFlag = "ShootFreeThrow"
            ElseIf hei.Defenders = 0 And hei.TeamFoulsHome < 7 Then
                B7AAA.PlayFlag = "ContinuePossession"
            End If
            If hei.Defenders = 1 And hei.TeamFoulsAway >= 7 Then
                B7AAA.IsShootingFoul = True
                If hei.TeamFoulsAway < 10 Then
                    B7AAA.FoulShotsLeft = 11
                Else
                    B7AAA.FoulShotsLeft = 2
                End If
                B7AAA.PlayFlag = "ShootFreeThrow"
            ElseIf hei.Defenders = 1 And hei.TeamFoulsAway < 7 Then
                B7AAA.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub


End Class
