' Resolves one shot attempt in a simulated possession. It first checks for an offensive mistake;
' otherwise it gets a result string ("2 Points", "3 Points", "Miss", "Block" or "Block2"), runs
' the clock, and updates the shooter, defender, score and plus-minus totals. That string and
' Game.FoulOnPlay, which is cleared first and read again after the shot has been resolved, drive
' the later branches. The code then shows a popup, sends a play-by-play key and advances the play
' stage, ending the play through TransitionPlay when the stage passes a limit. Finally it sets
' PlayCall.PlayFlag and the graphics move that tell the engine what comes next.
Option Strict Off
Option Explicit On

Imports System.Math
Imports VB = Microsoft.VisualBasic

Partial Public Class CGameEngine

    ''' <summary>
    ''' Works on shared state only (Game, PlayCall, CourtStats, BoxScores, CourtPlayers,
    ''' TeamRosters, DefSpot, PlayerWithThird), so the current shooter, defender and play must be
    ''' set before it runs.
    ''' </summary>
    Private Sub DetermineShotResult()

        'THIS SUB CONTROLS THE FLOW OF A SHOT ON THE FLOOR

        Dim FoulResult As Boolean
        Dim i As Short
        Dim chk As Short
        Dim pt As Short
        Dim pLoc As Short
        Dim FloorCheck As Boolean
        Dim ShotResult As String

        FoulResult = False

        ' The flag is cleared so that every later check of Game.FoulOnPlay reflects only this
        ' shot, as left by the calls that follow.
        Game.FoulOnPlay = False

        '****** CHECK FOR FOUL ON SHOT ATTEMPT **************
        FoulResult = CheckForOffenseMistake()

        ' When CheckForOffenseMistake returns True, the whole shot branch is skipped: no clock
        ' run-off here, no field goal attempt and no points.
        If (FoulResult = False) Then

            '****** GET THE SHOT RESULT *********************
            ShotResult = GetShotResult()

            '****** SET THE LOCATION ON THE COURT **********
            '****** SO WE CAN TAKE TIME OFF CORRECTLY *******
            If (Game.BallPosition >= 12) And Game.BallPosition <> 14 Then
                ' The time-off range depends on court zone: positions 12, 13 and 15 and up pass
                ' (1, 2), positions 0 to 5 pass (2, 3), and positions 6 to 11 and 14 pass (1, 3).
                pLoc = GetTimeOffClock(1, 2)
            ElseIf Game.BallPosition < 6 Then
                pLoc = GetTimeOffClock(2, 3)
            Else
                pLoc = GetTimeOffClock(1, 3)
            End If

            '****** TAKE TIME OFF *****************************
            TakeTimeOff(pLoc)

            '***** INCREMENT FG INSIDE THE ARC, OUTSIDE THE ARC, OR IN THE JUMP ZONE **************
            '***** ONLY IF NO FOUL OR FOUL AND MADE A SHOT**********************************
            If Game.FoulOnPlay = False Or (Game.FoulOnPlay = True And (ShotResult = "2 Points" Or ShotResult = "3 Points")) Then
                ' An attempt is charged when there was no foul, or when the shooter was fouled but
                ' still scored; a fouled miss adds no attempt.
                CourtStats(Game.Possession, Game.PlayerWithBall).FGA = (CourtStats(Game.Possession, Game.PlayerWithBall).FGA) + 1

                ' Positions 12, 13 and 15 and up count as inside shots, positions 6 to 11 and 14
                ' as jump-zone shots, and positions 0 to 5 as neither, since they are treated as
                ' threes below.
                If (Game.BallPosition = 12) Or (Game.BallPosition = 13) Or (Game.BallPosition >= 15) Then
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIA = CourtStats(Game.Possession, Game.PlayerWithBall).FGIA + 1
                ElseIf (Game.BallPosition > 5) And (Game.BallPosition <> 16) Then
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGJA = CourtStats(Game.Possession, Game.PlayerWithBall).FGJA + 1
                End If

                ' The defender is credited only when DefSpot is positive, so zero means no
                ' individual defender is charged.
                If DefSpot > 0 Then
                    CourtStats(Game.Defenders, DefSpot).ShotsFaced = (CourtStats(Game.Defenders, DefSpot).ShotsFaced) + 1
                End If

            End If

            '****** GET THE MADE SHOT ATTEMPTS **********
            If ShotResult = "2 Points" Then

                CourtStats(Game.Possession, Game.PlayerWithBall).FGM = CourtStats(Game.Possession, Game.PlayerWithBall).FGM + 1
                CourtStats(Game.Possession, Game.PlayerWithBall).Points = CourtStats(Game.Possession, Game.PlayerWithBall).Points + 2
                ' The assist goes to whichever slot PotentialAssistBy holds; this method does not
                ' check it further.
                CourtStats(Game.Possession, Game.PotentialAssistBy).Assists = CourtStats(Game.Possession, Game.PotentialAssistBy).Assists + 1

                ' Possession 0 scores for the home side and 1 for the away side; any other value
                ' changes neither score.
                If Game.Possession = 0 Then
                    Game.ScoreHome = Game.ScoreHome + 2
                ElseIf Game.Possession = 1 Then
                    Game.ScoreAway = Game.ScoreAway + 2
                End If

                ' A made shot counts as fast-break points when Game.SecondsOff is 29 or more.
                If Game.SecondsOff >= 29 Then
                    Teams(Game.Possession).FastBreakPoints = Teams(Game.Possession).FastBreakPoints + 2
                End If

                UpdateStats((2))

                frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Points & " PTS - " & CourtStats(Game.Possession, Game.PlayerWithBall).FGM & "/" & CourtStats(Game.Possession, Game.PlayerWithBall).FGA & " FG"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(Game.Possession).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True


            ElseIf ShotResult = "3 Points" Then
                CourtStats(Game.Possession, Game.PlayerWithBall).FGM = CourtStats(Game.Possession, Game.PlayerWithBall).FGM + 1
                ' A made three adds to both FGA3 and FGM3 here, whatever the ball position, while
                ' a made two touches neither.
                CourtStats(Game.Possession, Game.PlayerWithBall).FGA3 = CourtStats(Game.Possession, Game.PlayerWithBall).FGA3 + 1
                CourtStats(Game.Possession, Game.PlayerWithBall).FGM3 = CourtStats(Game.Possession, Game.PlayerWithBall).FGM3 + 1
                CourtStats(Game.Possession, Game.PlayerWithBall).Points = CourtStats(Game.Possession, Game.PlayerWithBall).Points + 3
                CourtStats(Game.Possession, Game.PotentialAssistBy).Assists = CourtStats(Game.Possession, Game.PotentialAssistBy).Assists + 1

                If Game.Possession = 0 Then
                    Game.ScoreHome = Game.ScoreHome + 3
                ElseIf Game.Possession = 1 Then
                    Game.ScoreAway = Game.ScoreAway + 3
                End If

                If Game.SecondsOff >= 29 Then
                    Teams(Game.Possession).FastBreakPoints = Teams(Game.Possession).FastBreakPoints + 3
                End If

                UpdateStats((3))

                frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Possession, Game.PlayerWithBall).PlayerName & " (" & Teams(Game.Possession).TeamAbbrev & ") - " & CourtStats(Game.Possession, Game.PlayerWithBall).Points & " PTS - " & CourtStats(Game.Possession, Game.PlayerWithBall).FGM3 & "/" & CourtStats(Game.Possession, Game.PlayerWithBall).FGA3 & " 3P"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(Game.Possession).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True

                '********** IF IT WAS A THREE MISSED - STILL GET INTO THEIR THREE POINT ATTEMPTS **********
            ElseIf (ShotResult = "Miss" Or ShotResult = "Block" Or ShotResult = "Block2") And Game.BallPosition <= 5 And Game.FoulOnPlay = False Then
                ' Only unfouled misses and blocks from positions 0 to 5 add a three-point attempt.
                ' For example, a miss at position 4 counts, but a miss at position 7 or a fouled
                ' miss at position 4 does not.
                CourtStats(Game.Possession, Game.PlayerWithBall).FGA3 = CourtStats(Game.Possession, Game.PlayerWithBall).FGA3 + 1
            End If

            '********* INCREMENT THE ON THE FLOOR STATISTICS ******************************************
            chk = 0
            ' chk holds the points scored (2 or 3) and stays 0 for any other result, which skips
            ' the points-allowed and plus-minus updates.
            If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                If ShotResult = "2 Points" Then
                    chk = 2
                Else
                    chk = 3
                End If

                '***** INCREMENT FG INSIDE THE ARC, OUTSIDE THE ARC, OR IN THE JUMP ZONE **************
                If (Game.BallPosition = 12) Or (Game.BallPosition = 13) Or (Game.BallPosition >= 15) Then
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGIM = CourtStats(Game.Possession, Game.PlayerWithBall).FGIM + 1
                ElseIf (Game.BallPosition > 5) And (Game.BallPosition <> 16) Then
                    CourtStats(Game.Possession, Game.PlayerWithBall).FGJM = CourtStats(Game.Possession, Game.PlayerWithBall).FGJM + 1
                End If

                If DefSpot > 0 Then
                    ' The defender's PointsAllowed grows by the same 2 or 3, again only when
                    ' DefSpot is positive.
                    CourtStats(Game.Defenders, DefSpot).PointsAllowed = CourtStats(Game.Defenders, DefSpot).PointsAllowed + chk
                End If
            End If

            If chk > 0 Then
                '***** INCREMENT ON THE FLOOR STATISTICS ******************************************
                For i = 1 To 5
                    ' Plus-minus for the five players on court: after a made three, each offensive
                    ' player gains 3 and each defender loses 3.
                    CourtStats(Game.Possession, i).OnFloor = CourtStats(Game.Possession, i).OnFloor + chk
                    CourtStats(Game.Defenders, i).OnFloor = CourtStats(Game.Defenders, i).OnFloor - chk
                Next i
                ' For each of the 12 roster slots, a player is on court if his PlayerID matches
                ' any of the five court players. Bench players get the same swing in OffFloor, so
                ' an offensive bench player gains 3 and a defensive bench player loses 3 on a made
                ' three.
                For i = 1 To 12
                    FloorCheck = False
                    For pt = 1 To 5
                        If TeamRosters(Game.Possession, i).PlayerID = CourtPlayers(Game.Possession, pt).PlayerID Then
                            FloorCheck = True
                        End If
                    Next pt
                    If FloorCheck = False Then
                        BoxScores(Game.Possession, i).OffFloor = BoxScores(Game.Possession, i).OffFloor + chk
                    End If

                    FloorCheck = False
                    For pt = 1 To 5
                        If TeamRosters(Game.Defenders, i).PlayerID = CourtPlayers(Game.Defenders, pt).PlayerID Then
                            FloorCheck = True
                        End If
                    Next pt
                    If FloorCheck = False Then
                        BoxScores(Game.Defenders, i).OffFloor = BoxScores(Game.Defenders, i).OffFloor - chk
                    End If
                Next i
            End If

            '******* NO OFFENSE MISTAKE *********************************************************

            '********************** NO FOUL **************************************
            '****IF THERE WAS A BLOCK, POSSESSION CONTINUES - REBOUND BALL **********
            If ShotResult = "Block" And Game.FoulOnPlay = False Then

                ' A "Block" is credited to the matched defender in DefSpot, and "Block2" below to
                ' PlayerWithThird. Neither counts when there was a foul on the play.
                CourtStats(Game.Defenders, DefSpot).Blocks = CourtStats(Game.Defenders, DefSpot).Blocks + 1

                frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Defenders, DefSpot).PlayerName & " (" & Teams(Game.Defenders).TeamAbbrev & ") - " & CourtStats(Game.Defenders, DefSpot).Blocks & " BLKS"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(Game.Defenders).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True

            ElseIf ShotResult = "Block2" And Game.FoulOnPlay = False Then

                CourtStats(Game.Defenders, PlayerWithThird).Blocks = CourtStats(Game.Defenders, PlayerWithThird).Blocks + 1

                frmGameScreen.labPopUp1.Text = CourtPlayers(Game.Defenders, PlayerWithThird).PlayerName & " (" & Teams(Game.Defenders).TeamAbbrev & ") - " & CourtStats(Game.Defenders, PlayerWithThird).Blocks & " BLKS"
                frmGameScreen.imgPopupLogo.Image = Image.FromFile(League.GetLogoPath() & Teams(Game.Defenders).LogoPath)
                frmGameScreen.PopupTimer.Enabled = True
            End If


            '****** SET THE PLAY RESULT FOR THE ANNOUNCERS ***
            PlayCall.PlayResult = ShotResult

            ' The play-by-play key mirrors the result string; any other string sends nothing.
            If ShotResult = "2 Points" Then

                PBP_BallHandling("Made2")

            ElseIf ShotResult = "3 Points" Then

                PBP_BallHandling("Made3")

            ElseIf ShotResult = "Miss" Then

                PBP_BallHandling("Missed")

            ElseIf ShotResult = "Block" Then

                PBP_BallHandling("Blocked")

            ElseIf ShotResult = "Block2" Then

                PBP_BallHandling("Blocked2")

            End If

            '****** INCREMENT THE PLAY STAGE SO THAT MOVEMENT WILL CONTINUE TO THE NEXT POSITION ***
            PlayCall.PlayStage = PlayCall.PlayStage + 1

            '***** CHECK IF PLAY IS FINISHED AFTER THIS MOVEMENT **
            If PlayCall.OffenseSet = 1 Then
                ' Each offense set has its own final stage, sometimes varying by PlayVersion. Set
                ' 1 ends after stage 3, set 2 after 5, set 3 after 5 (versions up to 2) or 4
                ' (later versions), set 4 after 5 (versions 1 and 3) or 6 (versions 2 and 4), set
                ' 5 after 6 or 7, and sets 6 and 7 after 6.
                If PlayCall.PlayStage > 3 Then
                    TransitionPlay((1))
                End If
            ElseIf PlayCall.OffenseSet = 2 Then
                If PlayCall.PlayStage > 5 Then
                    TransitionPlay((2))
                End If
            ElseIf PlayCall.OffenseSet = 3 Then
                ' With PlayStage already incremented, a set 3 play at version 3 reaching stage 5
                ' ends here, while at version 1 it needs stage 6.
                If (PlayCall.PlayStage > 5 And PlayCall.PlayVersion <= 2) Then
                    TransitionPlay((3))
                ElseIf PlayCall.PlayStage > 4 And PlayCall.PlayVersion > 2 Then
                    TransitionPlay((3))
                End If
            ElseIf PlayCall.OffenseSet = 4 Then
                If (PlayCall.PlayStage > 5) And ((PlayCall.PlayVersion = 1) Or (PlayCall.PlayVersion = 3)) Then
                    TransitionPlay((4))
                ElseIf (PlayCall.PlayStage > 6) And ((PlayCall.PlayVersion = 2) Or (PlayCall.PlayVersion = 4)) Then
                    TransitionPlay((4))
                End If
            ElseIf PlayCall.OffenseSet = 5 Then
                If (PlayCall.PlayStage > 6) And (PlayCall.PlayVersion <= 2) Then
                    TransitionPlay((5))
                ElseIf (PlayCall.PlayStage > 7) And (PlayCall.PlayVersion > 2) Then
                    TransitionPlay((5))
                End If
            ElseIf PlayCall.OffenseSet = 6 Then
                If PlayCall.PlayStage > 6 Then
                    TransitionPlay((6))
                End If
            ElseIf PlayCall.OffenseSet = 7 Then
                If PlayCall.PlayStage > 6 Then
                    TransitionPlay((7))
                End If
            End If

            '************  SET THE PLAY FLAG IS BLOCK OR MISS OR SHOOTING FOUL **
            If (ShotResult = "Block" Or ShotResult = "Block2" Or ShotResult = "Miss") And Game.FoulOnPlay = False Then
                'IF IT WAS A BLOCK, POSSESSION CONTNUES - REBOUND BALL

                PlayCall.PlayFlag = "ReboundBall"

                '***** SET THE MOVEMENT TYPE FOR THE GRAPHICS FUNCTION ********
                If ShotResult = "Miss" Then
                    ' Only a plain miss starts the ShotMiss animation; a block sets the rebound
                    ' flag without starting a move.
                    MoveName = "ShotMiss"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            ElseIf Game.FoulOnPlay = True Then
                ' Substitutions are checked before free throws are set up. A fouled block sets
                ' ShootFreeThrow but starts no animation.
                Call CheckForSubs()
                '**** SET THE PLAY FLAG TO SHOOT FREE THROWS IF WE HAD A FOUL ON THE SHOT ATTEMPT ***
                PlayCall.PlayFlag = "ShootFreeThrow"

                '***** SET THE MOVEMENT TYPE FOR THE GRAPHICS FUNCTION ********
                If ShotResult = "Miss" Then
                    MoveName = "ShotMiss"
                    frmGameScreen.MoveTimer.Enabled = True
                ElseIf ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                    ' A fouled made shot uses the ShotMake2 move, not ShotMake, presumably because
                    ' free throws follow.
                    MoveName = "ShotMake2"
                    frmGameScreen.MoveTimer.Enabled = True
                End If
            Else
                '***** SET THE POSSESSION FLAG BECAUSE SHOT WAS MADE ********
                Game.BasketScored = True

                '******** CALL THE INACTIVATE FUNCTION TO GET CLOCK MOVING ********
                Call StartNewPeriod()

                '***** SET THE PLAY FLAG IF NO FOUL ON MADE SHOT ********
                PlayCall.PlayFlag = "ContinuePossession"

                '***** SET THE MOVEMENT TYPE FOR THE GRAPHICS FUNCTION - ONLY IF A CONDITION WAS NOT SET IN GETSHOTRESULTS
                MoveName = "ShotMake"
                ' This branch is reached only with no foul and a result that is neither a miss nor
                ' a block, which for the strings handled above means a made shot. It marks the
                ' basket, restarts the clock through StartNewPeriod and keeps the possession flow
                ' going.
                frmGameScreen.MoveTimer.Enabled = True

            End If

        Else
            '********************************************************
            '******* THERE WAS AN OFFENSE MISTAKE ON THE SHOT ATTEMPT

            '**** DO ALL STATISTICS ASSOCIATED WITH THIS ******
            Call HandleFoulOnPlay()

            ' After the mistake's statistics are recorded, the clock is restarted and the ball is
            ' taken out of bounds at position 0.
            Call StartNewPeriod()

            Game.IsInbounds = False

            ' Position 0 resets the ball location, so the next movement starts from there.
            Game.BallPosition = 0

            ' Substitutions are checked during the dead ball before play continues.
            Call CheckForSubs()

            '***** SET THE PLAY FLAG IF NO FOUL ON MADE SHOT ********
            PlayCall.PlayFlag = "ContinuePossession"

        End If

    End Sub

End Class
