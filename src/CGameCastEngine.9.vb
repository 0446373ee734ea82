' Simulates one drive to the basket by the ball handler and leaves the court and play state ready
' for what happens next. It splits the handler's drive and dunk preferences into odds, then calls
' CheckForOffFoul, CheckForOffenseMistake and CheckDriveResult, in that order, to pick the
' outcome. Depending on that outcome it moves the handler between numbered slots in
' GameClock.OffenseLocation and DefenseLocation, and it can pull a help defender off another slot.
' It then picks a shot or a pass off the drive, or, after a turnover or foul, starts a new
' possession or free throws. All of its state lives in GameClock, CurrentPlay, courtPlayers,
' courtPlayerStats and ShotBlocker1, and the route through the method is recorded in
' CurrentPlay.PlayerDecision and CurrentPlay.PlayFlag.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class CGameCastEngine


    ''' <summary>
    ''' Reads the handler at courtPlayers(Possession, PlayerWithBall) and the defense at
    ''' courtPlayers(Defenders, …). Each slot array maps a slot number to a player index, with 0
    ''' meaning empty, so every move clears the old slot before it fills the new one. In the
    ''' branches shown, PlayFlag ends as CarryOutAction, ContinuePossession, FastBreak or
    ''' ShootFreeThrow.
    ''' </summary>
    Private Sub ResolveDrive()
        ' B6AA keeps the result of the first CheckForOffFoul call; when it is True and FoulOnPlay
        ' is still False, the play becomes a turnover with a possible fast break.
        Dim B6AA As Boolean
        ' BE is set only when the first foul check returned False and FoulOnPlay was False, so a
        ' mistake is only looked for on a play with no foul.
        Dim BE As Boolean
        ' B11AA becomes True once a help defender rotates, and HelpLoc records the slot that
        ' defender left; both feed the shot-or-pass choice near the end.
        Dim B11AA As Boolean = False
        BE = False
        ' Loop flag for the random relocations: each loop keeps drawing until it lands on an empty
        ' slot.
        Dim PlayerLoc As Boolean
        ' OK1 is the handler's percent share of drive over dunk preference, and B12AA is the 1–100
        ' roll checked against the dunk share OK2.
        Dim OK1, B12AA As Short
        ' EG is reused for several unrelated rolls: relocation picks, the step-over roll and the
        ' pass roll.
        Dim EG As Short
        ' BD is the fast-break roll; BF is the sum of the two preference ratings.
        Dim BD, OK2, BF As Short
        Dim HelpLoc As Short
        Dim DriveResult As String
        '2-point shot or dunk
        BF = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDrive + courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDunk
        ' Guards the division: when both preferences are 0, OK1 stays 0, OK2 becomes 100, and
        ' every roll of B12AA sends a successful drive to slot 16.
        If BF > 0 Then
            ' Int truncates the percentage, and Option Strict Off lets the Double go into a Short.
            ' Example: PrefDrive 60 and PrefDunk 20 give BF 80 and 60/80*100 = 75.
            OK1 = Int(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_PrefDrive / BF * 100)
        Else
            OK1 = 0
        End If

        ' OK2 is the chance, out of 100, that a successful drive ends at slot 16; in the example
        ' above it is 25.
        OK2 = 100 - OK1

        ' Rnd is in [0,1), so this roll is 1 to 100 inclusive. It is only used if CheckDriveResult
        ' returns "Offense".
        B12AA = (Int(100 * Rnd())) + 1 'dunk or 2-point shot

        ' The first foul check runs before the mistake check and the drive result, and its Boolean
        ' steers the turnover branch further down.
        B6AA = CheckForOffFoul()

        ' The mistake check is skipped when either kind of foul already applies, so a play gets at
        ' most one of foul and mistake here.
        If Not B6AA = True Then
            If GameClock.FoulOnPlay = False Then
                BE = CheckForOffenseMistake()
            End If
        End If

        ' Three-way dispatch: a clean play is resolved as a drive, a mistake becomes a turnover
        ' and inbound, and a foul with no mistake goes to team-foul handling.
        If GameClock.FoulOnPlay = False And BE = False Then 'no foul offensively or defensively or mistake made
            ' B6AA False is the live-drive path; True falls to the turnover with a fast-break
            ' roll.
            If B6AA = False Then
                ' A ball outside slots 12, 13, 15 and 16 (any slot below 12, or 14) still has
                ' ground to cover. From 12, 13, 15, 16 or higher the branch near the end sends the
                ' handler straight to 16.
                If GameClock.BallPosition < 12 Or GameClock.BallPosition = 14 Then
                    ' With DefenseSet 1 the drive is contested and can be stopped. Any other value
                    ' lets the handler move without contest in the relocation branch.
                    If CurrentPlay.DefenseSet = 1 Then
                        ' Only the exact string "Offense" counts as a successful drive; any other
                        ' return is handled as a stopped drive.
                        DriveResult = CheckDriveResult()
                        ' DrivesFaced is counted only when ShotBlocker1 names a defender
                        ' (nonzero).
                        If ShotBlocker1 > 0 Then 'count the number of drives a competent defender has faced
                            courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesFaced = courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesFaced + 1
                        End If
                        If DriveResult = "Offense" Then
                            ' The parity of the starting slot picks the side. Odd slots drive to
                            ' 13 or 15 and even slots to 12 or 15, with 16 reachable from both.
                            ' Example: from slot 7 with OK2 25, a roll of 10 goes to 16, and a
                            ' roll of 50 goes to 13 if it is empty.
                            If GameClock.BallPosition Mod 2 = 1 Then
                                ' The old slot is cleared first so the handler never appears in
                                ' two OffenseLocation slots.
                                GameClock.OffenseLocation(GameClock.BallPosition) = 0
                                ' A roll at or under the dunk share goes straight to 16 without
                                ' checking whether 16 is occupied.
                                If B12AA <= OK2 Then
                                    GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 16
                                ElseIf GameClock.OffenseLocation(13) = 0 Then
                                    GameClock.OffenseLocation(13) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 13
                                ElseIf GameClock.OffenseLocation(15) = 0 Then
                                    GameClock.OffenseLocation(15) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 15
                                Else
                                    GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 16
                                End If
                            Else
                                GameClock.OffenseLocation(GameClock.BallPosition) = 0
                                If B12AA <= OK2 Then
                                    GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 16
                                ElseIf GameClock.OffenseLocation(12) = 0 Then
                                    GameClock.OffenseLocation(12) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 12
                                ElseIf GameClock.OffenseLocation(15) = 0 Then
                                    GameClock.OffenseLocation(15) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 15
                                Else
                                    GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
                                    GameClock.BallPosition = 16
                                End If
                            End If
                            If CurrentPlay.PassedOffDrive = False Then
                                ' For each landing slot, three candidate slots are tried in a
                                ' fixed order, and only the first qualifying defender moves. A
                                ' defender qualifies with Block 35 or more or Defender 25 or more.
                                ' Example: ball at 16, defender at 15 with Block 20 and Defender
                                ' 30 qualifies, so 12 and 13 are never checked.
                                If GameClock.BallPosition = 16 Then
                                    If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        ' The helper overwrites DefenseLocation at the ball's slot
                                        ' and his old slot is emptied, which leaves a teammate at
                                        ' HelpLoc possibly open.
                                        GameClock.DefenseLocation(16) = GameClock.DefenseLocation(15)
                                        GameClock.DefenseLocation(15) = 0
                                        B11AA = True
                                        HelpLoc = 15
                                    ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(16) = GameClock.DefenseLocation(12)
                                        GameClock.DefenseLocation(12) = 0
                                        B11AA = True
                                        HelpLoc = 12
                                    ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(16) = GameClock.DefenseLocation(13)
                                        GameClock.DefenseLocation(13) = 0
                                        B11AA = True
                                        HelpLoc = 13
                                    End If
                                ElseIf GameClock.BallPosition = 15 Then
                                    If GameClock.DefenseLocation(16) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(16)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(16)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(15) = GameClock.DefenseLocation(16)
                                        GameClock.DefenseLocation(16) = 0
                                        B11AA = True
                                        HelpLoc = 16
                                    ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(15) = GameClock.DefenseLocation(12)
                                        GameClock.DefenseLocation(12) = 0
                                        B11AA = True
                                        HelpLoc = 12
                                    ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(15) = GameClock.DefenseLocation(13)
                                        GameClock.DefenseLocation(13) = 0
                                        B11AA = True
                                        HelpLoc = 13
                                    End If
                                ElseIf GameClock.BallPosition = 12 Then
                                    If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(12) = GameClock.DefenseLocation(15)
                                        GameClock.DefenseLocation(15) = 0
                                        B11AA = True
                                        HelpLoc = 15
                                    ElseIf GameClock.DefenseLocation(8) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(8)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(8)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(12) = GameClock.DefenseLocation(8)
                                        GameClock.DefenseLocation(8) = 0
                                        B11AA = True
                                        HelpLoc = 8
                                    ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(12) = GameClock.DefenseLocation(13)
                                        GameClock.DefenseLocation(13) = 0
                                        B11AA = True
                                        HelpLoc = 13
                                    End If
                                ElseIf GameClock.BallPosition = 13 Then
                                    If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(13) = GameClock.DefenseLocation(15)
                                        GameClock.DefenseLocation(15) = 0
                                        B11AA = True
                                        HelpLoc = 15
                                    ElseIf GameClock.DefenseLocation(9) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(9)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(9)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(13) = GameClock.DefenseLocation(9)
                                        GameClock.DefenseLocation(9) = 0
                                        B11AA = True
                                        HelpLoc = 9
                                    ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 25) Then
                                        GameClock.DefenseLocation(13) = GameClock.DefenseLocation(12)
                                        GameClock.DefenseLocation(12) = 0
                                        B11AA = True
                                        HelpLoc = 12
                                    End If
                                End If
                                If B11AA Then
                                    GameClock.FoulOnPlay = CheckForOffFoul()
                                End If
                            End If
                        Else
                            'count the number of drives a competent defender has stopped
                            courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesStopped = courtPlayerStats(GameClock.Defenders, ShotBlocker1).DrivesStopped + 1
                            ' After a stopped drive, FoulOnPlay is overwritten by a fresh foul
                            ' check before the handler is pushed back out.
                            GameClock.FoulOnPlay = CheckForOffFoul()
                            PlayerLoc = False
                            ' A stopped drive sends the handler back out on his own side: odd
                            ' slots to 7, 11, 9, 13 or 15, even slots to 6, 10, 8, 12 or 15. His
                            ' defender goes with him.
                            If GameClock.BallPosition Mod 2 = 1 Then
                                ' Both arrays are cleared at the old slot because the defender
                                ' moves along with the handler.
                                GameClock.OffenseLocation(GameClock.BallPosition) = 0
                                GameClock.DefenseLocation(GameClock.BallPosition) = 0
                                ' Each pass of the loop draws one of five slots with equal odds
                                ' and stops only on an empty one, so at least one of the five must
                                ' be free.
                                Do While Not PlayerLoc
                                    EG = Int(5 * Rnd()) + 1
                                    If EG = 1 Then
                                        If GameClock.OffenseLocation(7) = 0 Then
                                            GameClock.OffenseLocation(7) = GameClock.PlayerWithBall
                                            ' DefendedBy of the handler is written to the new
                                            ' slot, so the matchup follows him.
                                            GameClock.DefenseLocation(7) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 7
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 2 Then
                                        If GameClock.OffenseLocation(11) = 0 Then
                                            GameClock.OffenseLocation(11) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(11) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 11
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 3 Then
                                        If GameClock.OffenseLocation(9) = 0 Then
                                            GameClock.OffenseLocation(9) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(9) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 9
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 4 Then
                                        If GameClock.OffenseLocation(13) = 0 Then
                                            GameClock.OffenseLocation(13) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(13) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 13
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 5 Then
                                        If GameClock.OffenseLocation(15) = 0 Then
                                            GameClock.OffenseLocation(15) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(15) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 15
                                            PlayerLoc = True
                                        End If
                                    End If
                                Loop
                            Else
                                GameClock.OffenseLocation(GameClock.BallPosition) = 0
                                GameClock.DefenseLocation(GameClock.BallPosition) = 0
                                Do While Not PlayerLoc
                                    EG = Int(5 * Rnd()) + 1
                                    If EG = 1 Then
                                        If GameClock.OffenseLocation(6) = 0 Then
                                            GameClock.OffenseLocation(6) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(6) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 6
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 2 Then
                                        If GameClock.OffenseLocation(10) = 0 Then
                                            GameClock.OffenseLocation(10) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(10) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 10
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 3 Then
                                        If GameClock.OffenseLocation(8) = 0 Then
                                            GameClock.OffenseLocation(8) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(8) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 8
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 4 Then
                                        If GameClock.OffenseLocation(12) = 0 Then
                                            GameClock.OffenseLocation(12) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(12) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 12
                                            PlayerLoc = True
                                        End If
                                    ElseIf EG = 5 Then
                                        If GameClock.OffenseLocation(15) = 0 Then
                                            GameClock.OffenseLocation(15) = GameClock.PlayerWithBall
                                            GameClock.DefenseLocation(15) = courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).DefendedBy
                                            GameClock.BallPosition = 15
                                            PlayerLoc = True
                                        End If
                                    End If
                                Loop
                                ' On the even side only, a stopped drive can still draw help. Here
                                ' the helper goes into DefenseLocation2 rather than
                                ' DefenseLocation, so the original defender keeps the ball slot,
                                ' and the Defender threshold is 30 instead of 25.
                                If CurrentPlay.PassedOffDrive = False Then
                                    If GameClock.BallPosition = 16 Then
                                        If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(16) = GameClock.DefenseLocation(15)
                                            GameClock.DefenseLocation(15) = 0
                                            B11AA = True
                                            HelpLoc = 15
                                        ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(16) = GameClock.DefenseLocation(12)
                                            GameClock.DefenseLocation(12) = 0
                                            B11AA = True
                                            HelpLoc = 12
                                        ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(16) = GameClock.DefenseLocation(13)
                                            GameClock.DefenseLocation(13) = 0
                                            B11AA = True
                                            HelpLoc = 13
                                        End If
                                    ElseIf GameClock.BallPosition = 15 Then
                                        If GameClock.DefenseLocation(16) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(16)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(16)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(15) = GameClock.DefenseLocation(16)
                                            GameClock.DefenseLocation(16) = 0
                                            B11AA = True
                                            HelpLoc = 16
                                        ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(15) = GameClock.DefenseLocation(12)
                                            GameClock.DefenseLocation(12) = 0
                                            B11AA = True
                                            HelpLoc = 12
                                        ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(15) = GameClock.DefenseLocation(13)
                                            GameClock.DefenseLocation(13) = 0
                                            B11AA = True
                                            HelpLoc = 13
                                        End If
                                    ElseIf GameClock.BallPosition = 12 Then
                                        If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(12) = GameClock.DefenseLocation(15)
                                            GameClock.DefenseLocation(15) = 0
                                            B11AA = True
                                            HelpLoc = 15
                                        ElseIf GameClock.DefenseLocation(8) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(8)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(8)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(12) = GameClock.DefenseLocation(8)
                                            GameClock.DefenseLocation(8) = 0
                                            B11AA = True
                                            HelpLoc = 8
                                        ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(12) = GameClock.DefenseLocation(13)
                                            GameClock.DefenseLocation(13) = 0
                                            B11AA = True
                                            HelpLoc = 13
                                        End If
                                    ElseIf GameClock.BallPosition = 13 Then
                                        If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(13) = GameClock.DefenseLocation(15)
                                            GameClock.DefenseLocation(15) = 0
                                            B11AA = True
                                            HelpLoc = 15
                                        ElseIf GameClock.DefenseLocation(9) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(9)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(9)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(13) = GameClock.DefenseLocation(9)
                                            GameClock.DefenseLocation(9) = 0
                                            B11AA = True
                                            HelpLoc = 9
                                        ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 30) Then
                                            GameClock.DefenseLocation2(13) = GameClock.DefenseLocation(12)
                                            GameClock.DefenseLocation(12) = 0
                                            B11AA = True
                                            HelpLoc = 12
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' With no set defense, the handler drifts to a new slot, and the defense
                        ' arrays are left as they are. B11AA stays False, so this path always ends
                        ' in a shot if there is no foul.
                        PlayerLoc = False
                        ' Slot 1 is tested before parity because it is odd but has its own five
                        ' choices: 10, 11, 6, 7 and 14.
                        If GameClock.BallPosition = 1 Then
                            GameClock.OffenseLocation(GameClock.BallPosition) = 0
                            Do While Not PlayerLoc
                                EG = Int(5 * Rnd()) + 1
                                If EG = 1 Then
                                    If GameClock.OffenseLocation(10) = 0 Then
                                        GameClock.OffenseLocation(10) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 10
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 2 Then
                                    If GameClock.OffenseLocation(11) = 0 Then
                                        GameClock.OffenseLocation(11) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 11
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 3 Then
                                    If GameClock.OffenseLocation(6) = 0 Then
                                        GameClock.OffenseLocation(6) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 6
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 4 Then
                                    If GameClock.OffenseLocation(7) = 0 Then
                                        GameClock.OffenseLocation(7) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 7
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 5 Then
                                    If GameClock.OffenseLocation(14) = 0 Then
                                        GameClock.OffenseLocation(14) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 14
                                        PlayerLoc = True
                                    End If
                                End If
                            Loop
                        ElseIf GameClock.BallPosition Mod 2 = 1 Then
                            GameClock.OffenseLocation(GameClock.BallPosition) = 0
                            Do While Not PlayerLoc
                                ' Int(4*Rnd())+1 gives 1 to 4 with equal odds. Odd slots choose
                                ' among 7, 11, 9 and 14.
                                EG = Int(4 * Rnd()) + 1
                                If EG = 1 Then
                                    If GameClock.OffenseLocation(7) = 0 Then
                                        GameClock.OffenseLocation(7) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 7
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 2 Then
                                    If GameClock.OffenseLocation(11) = 0 Then
                                        GameClock.OffenseLocation(11) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 11
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 3 Then
                                    If GameClock.OffenseLocation(9) = 0 Then
                                        GameClock.OffenseLocation(9) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 9
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 4 Then
                                    If GameClock.OffenseLocation(14) = 0 Then
                                        GameClock.OffenseLocation(14) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 14
                                        PlayerLoc = True
                                    End If
                                End If
                            Loop
                        Else
                            GameClock.OffenseLocation(GameClock.BallPosition) = 0
                            Do While Not PlayerLoc
                                ' Even slots choose among 6, 10, 8 and 14, and again the loop
                                ' stops only on an empty slot.
                                EG = Int(4 * Rnd()) + 1
                                If EG = 1 Then
                                    If GameClock.OffenseLocation(6) = 0 Then
                                        GameClock.OffenseLocation(6) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 6
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 2 Then
                                    If GameClock.OffenseLocation(10) = 0 Then
                                        GameClock.OffenseLocation(10) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 10
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 3 Then
                                    If GameClock.OffenseLocation(8) = 0 Then
                                        GameClock.OffenseLocation(8) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 8
                                        PlayerLoc = True
                                    End If
                                ElseIf EG = 4 Then
                                    If GameClock.OffenseLocation(14) = 0 Then
                                        GameClock.OffenseLocation(14) = GameClock.PlayerWithBall
                                        GameClock.BallPosition = 14
                                        PlayerLoc = True
                                    End If
                                End If
                            Loop
                        End If
                    End If
                Else
                    ' The ball is already inside. With a set defense and a known ShotBlocker1, the
                    ' blocker steps over when a 1–100 roll is at most his Defender rating minus
                    ' 10. Example: Defender 55 gives 45 in 100, and a rating of 10 or less never
                    ' steps over.
                    If CurrentPlay.DefenseSet = 1 AndAlso ShotBlocker1 > 0 Then
                        EG = Int(Rnd() * 100) + 1
                        If EG <= courtPlayers(GameClock.Defenders, ShotBlocker1).Rating_Defender - 10 Then
                            ' The blocker takes slot 16, and the defender at the ball's current
                            ' slot is cleared. Help then goes into DefenseLocation2(16) so the
                            ' blocker keeps slot 16 in DefenseLocation.
                            GameClock.DefenseLocation(GameClock.BallPosition) = 0
                            GameClock.DefenseLocation(16) = ShotBlocker1
                            If CurrentPlay.PassedOffDrive = False Then
                                If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 30) Then
                                    GameClock.DefenseLocation2(16) = GameClock.DefenseLocation(15)
                                    GameClock.DefenseLocation(15) = 0
                                    B11AA = True
                                    HelpLoc = 15
                                ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 30) Then
                                    GameClock.DefenseLocation2(16) = GameClock.DefenseLocation(12)
                                    GameClock.DefenseLocation(12) = 0
                                    B11AA = True
                                    HelpLoc = 12
                                ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 30) Then
                                    GameClock.DefenseLocation2(16) = GameClock.DefenseLocation(13)
                                    GameClock.DefenseLocation(13) = 0
                                    B11AA = True
                                    HelpLoc = 13
                                End If
                            End If
                        ElseIf CurrentPlay.PassedOffDrive = False Then
                            If GameClock.DefenseLocation(15) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(15)).Rating_Defender >= 30) And GameClock.BallPosition <> 15 Then
                                GameClock.DefenseLocation(16) = GameClock.DefenseLocation(15)
                                GameClock.DefenseLocation(15) = 0
                                B11AA = True
                                HelpLoc = 15
                            ElseIf GameClock.DefenseLocation(12) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(12)).Rating_Defender >= 30) And GameClock.BallPosition <> 12 Then
                                GameClock.DefenseLocation(16) = GameClock.DefenseLocation(12)
                                GameClock.DefenseLocation(12) = 0
                                B11AA = True
                                HelpLoc = 12
                            ElseIf GameClock.DefenseLocation(13) > 0 And (courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Block >= 35 Or courtPlayers(GameClock.Defenders, GameClock.DefenseLocation(13)).Rating_Defender >= 30) And GameClock.BallPosition <> 13 Then
                                GameClock.DefenseLocation(16) = GameClock.DefenseLocation(13)
                                GameClock.DefenseLocation(13) = 0
                                B11AA = True
                                HelpLoc = 13
                            End If
                        End If
                    End If
                    ' The handler moves to 16 only after the help checks, because those checks
                    ' read the old BallPosition.
                    GameClock.OffenseLocation(GameClock.BallPosition) = 0
                    GameClock.OffenseLocation(16) = GameClock.PlayerWithBall
                    GameClock.BallPosition = 16
                End If
                ' FoulOnPlay here is either the value from a later foul check or the one held
                ' since entry.
                If GameClock.FoulOnPlay = False Then
                    ' The handler shoots unless help came, his Passing is at least 30, a teammate
                    ' stands at HelpLoc, and at least 5 remain on the shot clock.
                    If Not B11AA Or courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Passing < 30 Or GameClock.OffenseLocation(HelpLoc) = 0 Or GameClock.ShotClock < 5 Then
                        ' CheckPotentialAssist(1) runs before the shot is handed on with PlayFlag
                        ' CarryOutAction.
                        CheckPotentialAssist(1)
                        CurrentPlay.PlayerDecision = "Shot"
                        CurrentPlay.PlayFlag = "CarryOutAction"
                    Else
                        EG = Int(100 * Rnd()) + 1
                        ' The pass chance is Passing divided by Passing plus Scoring, as a
                        ' truncated percent. Example: Passing 60 and Scoring 40 give 60, so rolls
                        ' 1–60 pass.
                        If EG <= Int(courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Passing / (courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Passing + courtPlayers(GameClock.Possession, GameClock.PlayerWithBall).Rating_Scoring) * 100) Then
                            ' Setting PassedOffDrive blocks every help rotation in later calls.
                            ' The target is the teammate at the slot the help defender left.
                            CurrentPlay.PassedOffDrive = True
                            CurrentPlay.PassTarget = GameClock.OffenseLocation(HelpLoc)
                            CurrentPlay.PlayerDecision = "Pass"
                            CurrentPlay.PlayFlag = "CarryOutAction"
                        Else
                            CheckPotentialAssist(1)
                            CurrentPlay.PlayerDecision = "Shot"
                            CurrentPlay.PlayFlag = "CarryOutAction"
                        End If
                    End If
                Else
                    ' A foul found during the drive restarts play: interior pass setup, a new
                    ' possession and a substitution check, then ContinuePossession.
                    SetupInteriorPass()
                    NewPossession()
                    CheckForSubs()
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
            Else
                ' A True first foul check with no foul on play becomes a turnover. The fast-break
                ' test reads BallPosition as it stands after NewPossession.
                SetupInteriorPass()
                NewPossession()
                BD = Int(100 * Rnd()) + 1
                ' BD of 20 or more happens 81 times in 100. A fast break also needs slot 3 or
                ' lower, 6 or 7.
                If BD >= 20 And (GameClock.BallPosition <= 3 Or GameClock.BallPosition = 6 Or GameClock.BallPosition = 7) Then
                    CurrentPlay.PlayFlag = "FastBreak"
                Else
                    ' Otherwise the new possession starts from slot 1.
                    GameClock.BallPosition = 1
                    CurrentPlay.PlayFlag = "ContinuePossession"
                End If
            End If
        ElseIf GameClock.FoulOnPlay = False And BE = True Then
            ' A mistake becomes a dead-ball restart: IsInbounds False and BallPosition 0 before
            ' the substitution check.
            SetupInteriorPass()
            NewPossession()
            GameClock.IsInbounds = False
            GameClock.BallPosition = 0
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        ElseIf GameClock.FoulOnPlay = True And BE = False Then
            ' On a foul, play stops as a dead ball. Defenders 0 reads TeamFoulsHome and 1 reads
            ' TeamFoulsAway.
            GameClock.IsDeadball = True
            CheckForSubs()
            ' Seven or more team fouls mean free throws: FoulShotsLeft is 11 for 7 to 9 fouls and
            ' 2 from 10 on. Fewer than 7 means no shots. Example: 8 fouls give 11.
            If GameClock.Defenders = 0 And GameClock.TeamFoulsHome >= 7 Then
                CurrentPlay.IsShootingFoul = True
                If GameClock.TeamFoulsHome < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            ElseIf GameClock.Defenders = 0 And GameClock.TeamFoulsHome < 7 Then
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
            ' This is a separate If, but Defenders cannot be both 0 and 1, so at most one of the
            ' two blocks acts. Any other Defenders value sets no flag here.
            If GameClock.Defenders = 1 And GameClock.TeamFoulsAway >= 7 Then
                CurrentPlay.IsShootingFoul = True
                If GameClock.TeamFoulsAway < 10 Then
                    CurrentPlay.FoulShotsLeft = 11
                Else
                    CurrentPlay.FoulShotsLeft = 2
                End If
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            ElseIf GameClock.Defenders = 1 And GameClock.TeamFoulsAway < 7 Then
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        End If
    End Sub


End Class
