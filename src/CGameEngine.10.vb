Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class CGameEngine

    Private Sub hmd()

        'THIS SUB CONTROLS THE FLOW OF A SHOT ON THE FLOOR

        Dim FoulResult As Boolean
        Dim i As Short
        Dim chk As Short
        Dim pt As Short
        Dim pLoc As Short
        Dim FloorCheck As Boolean
        Dim ShotResult As String

        FoulResult = False

        ' Cleared before every shot so a foul from an earlier shot cannot carry over. The stat,
        ' score and play-flag checks below all read FoulOnPlay after GetShotResult.
        hjn.FoulOnPlay = False

        '****** CHECK FOR FOUL ON SHOT ATTEMPT **************
        FoulResult = CheckForOffenseMistake()

        If (FoulResult = False) Then

            '****** GET THE SHOT RESULT *********************
            ShotResult = GetShotResult()

            '****** SET THE LOCATION ON THE COURT **********
            '****** SO WE CAN TAKE TIME OFF CORRECTLY *******
            If (hjn.BallPosition >= 12) And hjn.BallPosition <> 14 Then
                ' Positions 12, 13 and 15 and up use range 1 to 2. Positions below 6 use 2 to 3,
                ' and the rest use 1 to 3. This runs before any stat or score change.
                pLoc = GetTimeOffClock(1, 2)
            ElseIf hjn.BallPosition < 6 Then
                pLoc = GetTimeOffClock(2, 3)
            Else
                pLoc = GetTimeOffClock(1, 3)
            End If

            '****** TAKE TIME OFF *****************************
            TakeTimeOff(pLoc)

            '***** INCREMENT FG INSIDE THE ARC, OUTSIDE THE ARC, OR IN THE JUMP ZONE **************
            '***** ONLY IF NO FOUL OR FOUL AND MADE A SHOT**********************************
            If hjn.FoulOnPlay = False Or (hjn.FoulOnPlay = True And (ShotResult = "2 Points" Or ShotResult = "3 Points")) Then
                ' A fouled miss is not a field goal attempt. Only a foul with a made shot still
                ' counts, so the line is no foul, or foul and make.
                hjk(hjn.Possession, hjn.PlayerWithBall).FGA = (hjk(hjn.Possession, hjn.PlayerWithBall).FGA) + 1

                ' Positions 12, 13 and 15 and up are inside attempts. Positions 6 to 11 and 14 are
                ' jump-zone attempts. Positions 0 to 5 touch neither counter.
                If (hjn.BallPosition = 12) Or (hjn.BallPosition = 13) Or (hjn.BallPosition >= 15) Then
                    hjk(hjn.Possession, hjn.PlayerWithBall).FGIA = hjk(hjn.Possession, hjn.PlayerWithBall).FGIA + 1
                ElseIf (hjn.BallPosition > 5) And (hjn.BallPosition <> 16) Then
                    hjk(hjn.Possession, hjn.PlayerWithBall).FGJA = hjk(hjn.Possession, hjn.PlayerWithBall).FGJA + 1
                End If

                ' ShotsFaced and PointsAllowed are credited only when hib is above zero.
                If hib > 0 Then
                    hjk(hjn.Defenders, hib).ShotsFaced = (hjk(hjn.Defenders, hib).ShotsFaced) + 1
                End If

            End If

            '****** GET THE MADE SHOT ATTEMPTS **********
            If ShotResult = "2 Points" Then

                hjk(hjn.Possession, hjn.PlayerWithBall).FGM = hjk(hjn.Possession, hjn.PlayerWithBall).FGM + 1
                hjk(hjn.Possession, hjn.PlayerWithBall).Points = hjk(hjn.Possession, hjn.PlayerWithBall).Points + 2
                hjk(hjn.Possession, hjn.PotentialAssistBy).Assists = hjk(hjn.Possession, hjn.PotentialAssistBy).Assists + 1

                If hjn.Possession = 0 Then
                    hjn.ScoreHome = hjn.ScoreHome + 2
                ElseIf hjn.Possession = 1 Then
                    hjn.ScoreAway = hjn.ScoreAway + 2
                End If

                ' A basket counts as fast-break points only when SecondsOff is 29 or more, for
                ' both twos and threes.
                If hjn.SecondsOff >= 29 Then
                    B7AAA(hjn.Possession).FastBreakPoints = B7AAA(hjn.Possession).FastBreakPoints + 2
                End If

                hlq((2))

                ' Points and FGM are read after this shot's increments, so the popup already
                ' includes this basket.
                frmGameScreen.labPopUp1.Text = hjj(hjn.Possession, hjn.PlayerWithBall).PlayerName & " (" & B7AAA(hjn.Possession).TeamAbbrev & ") - " & hjk(hjn.Possession, hjn.PlayerWithBall).Points & " PTS - " & hjk(hjn.Possession, hjn.PlayerWithBall).FGM & "/" & hjk(hjn.Possession, hjn.PlayerWithBall).FGA & " FG"
                ' Image.FromFile throws if the logo file is missing, which would stop the rest of
                ' this shot's handling.
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & B7AAA(hjn.Possession).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True


            ElseIf ShotResult = "3 Points" Then
                hjk(hjn.Possession, hjn.PlayerWithBall).FGM = hjk(hjn.Possession, hjn.PlayerWithBall).FGM + 1
                ' A made three adds FGA3 whether or not there was a foul.
                hjk(hjn.Possession, hjn.PlayerWithBall).FGA3 = hjk(hjn.Possession, hjn.PlayerWithBall).FGA3 + 1
                hjk(hjn.Possession, hjn.PlayerWithBall).FGM3 = hjk(hjn.Possession, hjn.PlayerWithBall).FGM3 + 1
                hjk(hjn.Possession, hjn.PlayerWithBall).Points = hjk(hjn.Possession, hjn.PlayerWithBall).Points + 3
                hjk(hjn.Possession, hjn.PotentialAssistBy).Assists = hjk(hjn.Possession, hjn.PotentialAssistBy).Assists + 1

                If hjn.Possession = 0 Then
                    hjn.ScoreHome = hjn.ScoreHome + 3
                ElseIf hjn.Possession = 1 Then
                    hjn.ScoreAway = hjn.ScoreAway + 3
                End If

                If hjn.SecondsOff >= 29 Then
                    B7AAA(hjn.Possession).FastBreakPoints = B7AAA(hjn.Possession).FastBreakPoints + 3
                End If

                hlq((3))

                frmGameScreen.labPopUp1.Text = hjj(hjn.Possession, hjn.PlayerWithBall).PlayerName & " (" & B7AAA(hjn.Possession).TeamAbbrev & ") - " & hjk(hjn.Possession, hjn.PlayerWithBall).Points & " PTS - " & hjk(hjn.Possession, hjn.PlayerWithBall).FGM3 & "/" & hjk(hjn.Possession, hjn.PlayerWithBall).FGA3 & " 3P"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & B7AAA(hjn.Possession).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True

                '********** IF IT WAS A THREE MISSED - STILL GET INTO THEIR THREE POINT ATTEMPTS **********
            ElseIf (ShotResult = "Miss" Or ShotResult = "Block") And hjn.BallPosition <= 5 And hjn.FoulOnPlay = False Then
                ' A missed or blocked shot from positions 0 to 5 still counts toward FGA3. With a
                ' foul it does not, the same rule as for FGA.
                hjk(hjn.Possession, hjn.PlayerWithBall).FGA3 = hjk(hjn.Possession, hjn.PlayerWithBall).FGA3 + 1
            End If

            '********* INCREMENT THE ON THE FLOOR STATISTICS ******************************************
            chk = 0
            ' chk holds the points scored, 2 or 3. It stays 0 on any miss or block, which skips
            ' the on-floor block below.
            If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                If ShotResult = "2 Points" Then
                    chk = 2
                Else
                    chk = 3
                End If

                '***** INCREMENT FG INSIDE THE ARC, OUTSIDE THE ARC, OR IN THE JUMP ZONE **************
                If (hjn.BallPosition = 12) Or (hjn.BallPosition = 13) Or (hjn.BallPosition >= 15) Then
                    hjk(hjn.Possession, hjn.PlayerWithBall).FGIM = hjk(hjn.Possession, hjn.PlayerWithBall).FGIM + 1
                ElseIf (hjn.BallPosition > 5) And (hjn.BallPosition <> 16) Then
                    hjk(hjn.Possession, hjn.PlayerWithBall).FGJM = hjk(hjn.Possession, hjn.PlayerWithBall).FGJM + 1
                End If

                If hib > 0 Then
                    hjk(hjn.Defenders, hib).PointsAllowed = hjk(hjn.Defenders, hib).PointsAllowed + chk
                End If
            End If

            If chk > 0 Then
                '***** INCREMENT ON THE FLOOR STATISTICS ******************************************
                For i = 1 To 5
                    ' Plus/minus for a made shot: on a 3, each of the five scorers gains 3 and
                    ' each of the five defenders loses 3.
                    hjk(hjn.Possession, i).OnFloor = hjk(hjn.Possession, i).OnFloor + chk
                    hjk(hjn.Defenders, i).OnFloor = hjk(hjn.Defenders, i).OnFloor - chk
                Next i
                ' Roster slots 1 to 12 are matched by PlayerID against the five players on the
                ' floor. Every unmatched player moves the other way in OffFloor. Example: with 12
                ' rostered and 5 playing, 7 per team change, +chk for the scoring bench and -chk
                ' for the defending bench.
                For i = 1 To 12
                    FloorCheck = False
                    For pt = 1 To 5
                        If C7AA1(hjn.Possession, i).PlayerID = hjj(hjn.Possession, pt).PlayerID Then
                            FloorCheck = True
                        End If
                    Next pt
                    If FloorCheck = False Then
                        hjo(hjn.Possession, i).OffFloor = hjo(hjn.Possession, i).OffFloor + chk
                    End If

                    FloorCheck = False
                    For pt = 1 To 5
                        If C7AA1(hjn.Defenders, i).PlayerID = hjj(hjn.Defenders, pt).PlayerID Then
                            FloorCheck = True
                        End If
                    Next pt
                    If FloorCheck = False Then
                        hjo(hjn.Defenders, i).OffFloor = hjo(hjn.Defenders, i).OffFloor - chk
                    End If
                Next i
            End If

            '******* NO OFFENSE MISTAKE *********************************************************

            '********************** NO FOUL **************************************
            '****IF THERE WAS A BLOCK, POSSESSION CONTINUES - REBOUND BALL **********
            If ShotResult = "Block" And hjn.FoulOnPlay = False Then

                ' Block credits hib and Block2 credits hic, the second defender.
                hjk(hjn.Defenders, hib).Blocks = hjk(hjn.Defenders, hib).Blocks + 1

                frmGameScreen.labPopUp1.Text = hjj(hjn.Defenders, hib).PlayerName & " (" & B7AAA(hjn.Defenders).TeamAbbrev & ") - " & hjk(hjn.Defenders, hib).Blocks & " BLKS"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & B7AAA(hjn.Defenders).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True

            ElseIf ShotResult = "Block2" And hjn.FoulOnPlay = False Then

                hjk(hjn.Defenders, hic).Blocks = hjk(hjn.Defenders, hic).Blocks + 1

                frmGameScreen.labPopUp1.Text = hjj(hjn.Defenders, hic).PlayerName & " (" & B7AAA(hjn.Defenders).TeamAbbrev & ") - " & hjk(hjn.Defenders, hic).Blocks & " BLKS"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & B7AAA(hjn.Defenders).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If


            '****** SET THE PLAY RESULT FOR THE ANNOUNCERS ***
            hjp.PlayResult = ShotResult

            If ShotResult = "2 Points" Then

                hnh("Made2")

            ElseIf ShotResult = "3 Points" Then

                hnh("Made3")

            ElseIf ShotResult = "Miss" Then

                hnh("Missed")

            ElseIf ShotResult = "Block" Then

                hnh("Blocked")

            ElseIf ShotResult = "Block2" Then

                hnh("Blocked2")

            End If

            '****** INCREMENT THE PLAY STAGE SO THAT MOVEMENT WILL CONTINUE TO THE NEXT POSITION ***
            hjp.PlayStage = hjp.PlayStage + 1

            '***** CHECK IF PLAY IS FINISHED AFTER THIS MOVEMENT **
            If hjp.OffenseSet = 1 Then
                ' PlayStage has already been advanced. Set 1 ends after 3 stages. Set 2 ends after
                ' 5. Set 3 ends after 5 for versions 1 and 2, or after 4 for later versions. Set 4
                ' ends after 5 for versions 1 and 3, or after 6 for 2 and 4. Set 5 ends after 6
                ' for versions up to 2, or after 7 above that. Sets 6 and 7 end after 6.
                If hjp.PlayStage > 3 Then
                    hmn((1))
                End If
            ElseIf hjp.OffenseSet = 2 Then
                If hjp.PlayStage > 5 Then
                    hmn((2))
                End If
            ElseIf hjp.OffenseSet = 3 Then
                If (hjp.PlayStage > 5 And hjp.PlayVersion <= 2) Then
                    hmn((3))
                ElseIf hjp.PlayStage > 4 And hjp.PlayVersion > 2 Then
                    hmn((3))
                End If
            ElseIf hjp.OffenseSet = 4 Then
                If (hjp.PlayStage > 5) And ((hjp.PlayVersion = 1) Or (hjp.PlayVersion = 3)) Then
                    hmn((4))
                ElseIf (hjp.PlayStage > 6) And ((hjp.PlayVersion = 2) Or (hjp.PlayVersion = 4)) Then
                    hmn((4))
                End If
            ElseIf hjp.OffenseSet = 5 Then
                If (hjp.PlayStage > 6) And (hjp.PlayVersion <= 2) Then
                    hmn((5))
                ElseIf (hjp.PlayStage > 7) And (hjp.PlayVersion > 2) Then
                    hmn((5))
                End If
            ElseIf hjp.OffenseSet = 6 Then
                If hjp.PlayStage > 6 Then
                    hmn((6))
                End If
            ElseIf hjp.OffenseSet = 7 Then
                If hjp.PlayStage > 6 Then
                    hmn((7))
                End If
            End If

            '************  SET THE PLAY FLAG IS BLOCK OR MISS OR SHOOTING FOUL **
            If (ShotResult = "Block" Or ShotResult = "Block2" Or ShotResult = "Miss") And hjn.FoulOnPlay = False Then
                'IF IT WAS A BLOCK, POSSESSION CONTNUES - REBOUND BALL

                hjp.PlayFlag = "ReboundBall"

                '***** SET THE MOVEMENT TYPE FOR THE GRAPHICS FUNCTION ********
                If ShotResult = "Miss" Then
                    ' Only a plain miss starts the move animation here. Blocked shots start none.
                    hig = "ShotMiss"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            ElseIf hjn.FoulOnPlay = True Then
                ' Substitutions are checked before the free throws are set up.
                Call CheckForSubs()
                '**** SET THE PLAY FLAG TO SHOOT FREE THROWS IF WE HAD A FOUL ON THE SHOT ATTEMPT ***
                hjp.PlayFlag = "ShootFreeThrow"

                '***** SET THE MOVEMENT TYPE FOR THE GRAPHICS FUNCTION ********
                If ShotResult = "Miss" Then
                    hig = "ShotMiss"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                    ' A fouled made shot uses ShotMake2. A fouled block starts no animation.
                    hig = "ShotMake2"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            Else
                '***** SET THE POSSESSION FLAG BECAUSE SHOT WAS MADE ********
                hjn.BasketScored = True

                '******** CALL THE INACTIVATE FUNCTION TO GET CLOCK MOVING ********
                Call hlu()

                '***** SET THE PLAY FLAG IF NO FOUL ON MADE SHOT ********
                hjp.PlayFlag = "ContinuePossession"

                '***** SET THE MOVEMENT TYPE FOR THE GRAPHICS FUNCTION - ONLY IF A CONDITION WAS NOT SET IN GETSHOTRESULTS
                hig = "ShotMake"
                ' This branch is reached with no foul and a result other than Miss, Block or
                ' Block2. It marks the basket and ends the possession flow.
                frmGameScreen.MoveTimer.Enabled = True

            End If

        Else
            '********************************************************
            '******* THERE WAS AN OFFENSE MISTAKE ON THE SHOT ATTEMPT

            '**** DO ALL STATISTICS ASSOCIATED WITH THIS ******
            Call hml()

            ' On an offensive mistake no time comes off and no shot stats change. hml handles that
            ' bookkeeping.
            Call hlu()

            hjn.IsInbounds = False

            ' The ball is dead and reset to position 0, with a substitution check before the
            ' possession continues.
            hjn.BallPosition = 0

            Call CheckForSubs()

            '***** SET THE PLAY FLAG IF NO FOUL ON MADE SHOT ********
            hjp.PlayFlag = "ContinuePossession"

        End If

    End Sub

End Class
