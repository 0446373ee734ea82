Partial Public Class CGameCastEngine

    Private ShotBlocker1 As Int16 'shot blocker 1
    Private ShotBlocker2 As Int16 'shot blocker 2
    Private CourtStats(,) As PlayerStatLine 'game performance statistics for each player on the floor
    Private GameVars As GameState 'basketball in game variables
    Private RosterStats(,) As PlayerStatLine 'game statistics for each roster player
    Private PlayCall As PlayCallState 'playcall engine variables

    Private Sub DetermineShotResult()
        'determine shot result
        'determine the result of the shot

        Dim MistakeOccurred As Boolean = False
        Dim TimeIncrement As Int16
        Dim ShotResult As String
        Dim i As Int16
        Dim k As Int16
        Dim PointsScored As Int16
        Dim FoundPlayer As Boolean
        Dim OnLineup As Boolean

        ' Cleared before the attempt so that only a foul raised while resolving this shot sends
        ' play to free throws below.
        GameVars.FoulOnPlay = False

        'by offensive player with intent to score
        MistakeOccurred = CheckForOffenseMistake()

        ' When the offense commits a mistake, no shot is taken and no shot, score or margin
        ' statistics change.
        If MistakeOccurred = False Then
            ShotResult = GetShotResult()

            'take off time
            If GameVars.BallPosition >= 12 And GameVars.BallPosition <> 14 Then
                TimeIncrement = GetTimeOffClock(1, 2)
            ElseIf GameVars.BallPosition < 6 Then
                TimeIncrement = GetTimeOffClock(2, 3)
            Else
                TimeIncrement = GetTimeOffClock(1, 3)
            End If

            TakeTimeOff(TimeIncrement)

            'count attempts and makes

            If GameVars.FoulOnPlay = False Or (GameVars.FoulOnPlay = True And (ShotResult = "2 Points" Or ShotResult = "3 Points")) Then
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA + 1

                ' Positions 12, 13 and 15 and up are inside shots, and 6 to 11 and 14 are jumpers.
                ' Positions 0 to 5 are three-point spots and count as neither.
                If GameVars.BallPosition = 12 Or GameVars.BallPosition = 13 Or GameVars.BallPosition >= 15 Then
                    CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGIA = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGIA + 1
                ElseIf GameVars.BallPosition > 5 And GameVars.BallPosition <> 16 Then
                    CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGJA = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGJA + 1
                End If

                'player shot faced
                If ShotBlocker1 > 0 Then
                    CourtStats(GameVars.Defenders, ShotBlocker1).ShotsFaced = CourtStats(GameVars.Defenders, ShotBlocker1).ShotsFaced + 1
                End If
            End If

            If ShotResult = "2 Points" Then
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM + 1
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).Points = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).Points + 2
                CourtStats(GameVars.Possession, GameVars.PotentialAssistBy).Assists = CourtStats(GameVars.Possession, GameVars.PotentialAssistBy).Assists + 1

                'add the points (2) to the teams score, and to team fb points
                If GameVars.Possession = 0 Then
                    GameVars.ScoreHome = GameVars.ScoreHome + 2
                ElseIf GameVars.Possession = 1 Then
                    GameVars.ScoreAway = GameVars.ScoreAway + 2
                End If

                ' Points count as fast-break points only when SecondsOff is 29 or more.
                If GameVars.SecondsOff >= 29 Then
                    TeamStats(GameVars.Possession).FastBreakPoints = TeamStats(GameVars.Possession).FastBreakPoints + 2
                End If

                'show popup
                ShowPointsPopup(2)
                ' Built after the stat updates so the line already includes this basket, for
                ' example "... - 12 PTS - 5/9 FG".
                frmGameCast.labPopUp1.Text = CourtPlayers(GameVars.Possession, GameVars.PlayerWithBall).PlayerName & " (" & TeamStats(GameVars.Possession).TeamAbbrev & ") - " & CourtStats(GameVars.Possession, GameVars.PlayerWithBall).Points & " PTS - " & CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM & "/" & CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA & " FG"
                ' Image.FromFile throws if the logo file is missing, which would stop the play
                ' here.
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamStats(GameVars.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf ShotResult = "3 Points" Then
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM + 1
                ' A made three adds to FGA3 here, and a missed or blocked one adds to FGA3 below,
                ' so FGA3 is counted once per attempt.
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA3 = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA3 + 1
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM3 = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM3 + 1
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).Points = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).Points + 3
                CourtStats(GameVars.Possession, GameVars.PotentialAssistBy).Assists = CourtStats(GameVars.Possession, GameVars.PotentialAssistBy).Assists + 1

                'add the points (3) to the teams score, and to team fb points
                If GameVars.Possession = 0 Then
                    GameVars.ScoreHome = GameVars.ScoreHome + 3
                ElseIf GameVars.Possession = 1 Then
                    GameVars.ScoreAway = GameVars.ScoreAway + 3
                End If
                If GameVars.SecondsOff >= 29 Then
                    TeamStats(GameVars.Possession).FastBreakPoints = TeamStats(GameVars.Possession).FastBreakPoints + 3
                End If

                'show popup
                ShowPointsPopup(3)
                frmGameCast.labPopUp1.Text = CourtPlayers(GameVars.Possession, GameVars.PlayerWithBall).PlayerName & " (" & TeamStats(GameVars.Possession).TeamAbbrev & ") - " & CourtStats(GameVars.Possession, GameVars.PlayerWithBall).Points & " PTS - " & CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGM3 & "/" & CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA3 & " 3P"
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamStats(GameVars.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf (ShotResult = "Miss" Or ShotResult = "Block") And GameVars.BallPosition <= 5 And GameVars.FoulOnPlay = False Then
                CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA3 = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGA3 + 1
            End If


            'add points to individual guy AND the lineup
            PointsScored = 0

            If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                If ShotResult = "2 Points" Then
                    PointsScored = 2
                Else
                    PointsScored = 3
                End If

                If GameVars.BallPosition = 12 Or GameVars.BallPosition = 13 Or GameVars.BallPosition >= 15 Then
                    CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGIM = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGIM + 1
                ElseIf GameVars.BallPosition > 5 And GameVars.BallPosition <> 16 Then
                    CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGJM = CourtStats(GameVars.Possession, GameVars.PlayerWithBall).FGJM + 1
                End If

                'points allowed
                If ShotBlocker1 > 0 Then
                    CourtStats(GameVars.Defenders, ShotBlocker1).PointsAllowed = CourtStats(GameVars.Defenders, ShotBlocker1).PointsAllowed + PointsScored
                End If
            End If

            ' Plus/minus: each of the five court slots for the scoring team gains the points, and
            ' each defender slot loses them. For example, a three gives +3 to each offensive
            ' player and -3 to each defender.
            If PointsScored > 0 Then

                For i = 1 To 5
                    CourtStats(GameVars.Possession, i).OnFloor = CourtStats(GameVars.Possession, i).OnFloor + PointsScored
                    CourtStats(GameVars.Defenders, i).OnFloor = CourtStats(GameVars.Defenders, i).OnFloor - PointsScored
                Next i

                ' Roster slots 1 to 12 are matched to the court by PlayerID. Players not on the
                ' floor get the same swing in OffFloor, so a basket moves both on-court and
                ' off-court margins.
                For i = 1 To 12
                    FoundPlayer = False
                    For k = 1 To 5
                        If RosterPlayers(GameVars.Possession, i).PlayerID = CourtPlayers(GameVars.Possession, k).PlayerID Then
                            FoundPlayer = True
                        End If
                    Next k

                    If FoundPlayer = False Then
                        RosterStats(GameVars.Possession, i).OffFloor = RosterStats(GameVars.Possession, i).OffFloor + PointsScored
                    End If

                    OnLineup = False
                    For k = 1 To 5
                        If RosterPlayers(GameVars.Defenders, i).PlayerID = CourtPlayers(GameVars.Defenders, k).PlayerID Then
                            OnLineup = True
                        End If
                    Next k

                    If OnLineup = False Then
                        RosterStats(GameVars.Defenders, i).OffFloor = RosterStats(GameVars.Defenders, i).OffFloor - PointsScored
                    End If
                Next i
            End If


            ' The block popup replaces the text and logo of any earlier popup. "Block" credits
            ' ShotBlocker1 and "Block2" credits ShotBlocker2.
            If ShotResult = "Block" And GameVars.FoulOnPlay = False Then
                CourtStats(GameVars.Defenders, ShotBlocker1).Blocks = CourtStats(GameVars.Defenders, ShotBlocker1).Blocks + 1
                frmGameCast.labPopUp1.Text = CourtPlayers(GameVars.Defenders, ShotBlocker1).PlayerName & " (" & TeamStats(GameVars.Defenders).TeamAbbrev & ") - " & CourtStats(GameVars.Defenders, ShotBlocker1).Blocks & " BLKS"
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamStats(GameVars.Defenders).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf ShotResult = "Block2" And GameVars.FoulOnPlay = False Then
                CourtStats(GameVars.Defenders, ShotBlocker2).Blocks = CourtStats(GameVars.Defenders, ShotBlocker2).Blocks + 1
                frmGameCast.labPopUp1.Text = CourtPlayers(GameVars.Defenders, ShotBlocker2).PlayerName & " (" & TeamStats(GameVars.Defenders).TeamAbbrev & ") - " & CourtStats(GameVars.Defenders, ShotBlocker2).Blocks & " BLKS"
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & TeamStats(GameVars.Defenders).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            End If


            'make player shoot the ball!

            PlayCall.PlayResult = ShotResult

            If ShotResult = "2 Points" Then
                'made 2
                ShowShotResult("Made2")
            ElseIf ShotResult = "3 Points" Then
                'made 3
                ShowShotResult("Made3")
            ElseIf ShotResult = "Miss" Then
                'missed
                ShowShotResult("Missed")
            ElseIf ShotResult = "Block" Then
                'blocked
                ShowShotResult("Blocked")
            ElseIf ShotResult = "Block2" Then
                'blocked another way!
                ShowShotResult("Blocked2")
            End If

            'show a circle where this shot is taken

            'get the current spot that this live possession is at
            With frmGameCast
                ' All markers are hidden first so that markers from the previous shot do not stay
                ' on the court next to this one.
                .imgHome.Visible = False
                .imgAway.Visible = False
                .picMissedShot.Visible = False
                .picMadeShot.Visible = False

                If GameVars.Possession = 0 Then
                    .imgHome.Left = GetLeftCord(GameVars.Half, GameVars.BallPosition, 0, GameVars.Possession)
                    .imgHome.Top = GetTopCord(GameVars.Half, GameVars.BallPosition, 0, GameVars.Possession)
                    .imgHome.Visible = True

                    If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                        ' The result marker is drawn 3 pixels up and left of the team image at the
                        ' shot spot.
                        .picMadeShot.Left = .imgHome.Left - 3
                        .picMadeShot.Top = .imgHome.Top - 3
                        .picMadeShot.Visible = True
                    Else
                        .picMissedShot.Left = .imgHome.Left - 3
                        .picMissedShot.Top = .imgHome.Top - 3
                        .picMissedShot.Visible = True
                    End If
                Else
                    .imgAway.Left = GetLeftCord(GameVars.Half, GameVars.BallPosition, 1, GameVars.Possession)
                    .imgAway.Top = GetTopCord(GameVars.Half, GameVars.BallPosition, 1, GameVars.Possession)
                    .imgAway.Visible = True

                    If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                        .picMadeShot.Left = .imgAway.Left - 3
                        .picMadeShot.Top = .imgAway.Top - 3
                        .picMadeShot.Visible = True
                    Else
                        .picMissedShot.Left = .imgAway.Left - 3
                        .picMissedShot.Top = .imgAway.Top - 3
                        .picMissedShot.Visible = True
                    End If
                End If
            End With

            ' Each offensive set has its own stage threshold, and some also depend on PlayVersion.
            ' Once the set passes its threshold, MakeLiveCall takes over the play calling.
            PlayCall.PlayStage = PlayCall.PlayStage + 1

            If PlayCall.OffenseSet = 1 Then
                If PlayCall.PlayStage > 3 Then
                    'make live call
                    MakeLiveCall(1)
                End If
            ElseIf PlayCall.OffenseSet = 2 Then
                If PlayCall.PlayStage > 5 Then
                    'make live call
                    MakeLiveCall(2)
                End If
            ElseIf PlayCall.OffenseSet = 3 Then
                If PlayCall.PlayStage > 5 And PlayCall.PlayVersion <= 2 Then
                    'make live call
                    MakeLiveCall(3)
                ElseIf PlayCall.PlayStage > 4 And PlayCall.PlayVersion > 2 Then
                    'make live call
                    MakeLiveCall(3)
                End If
            ElseIf PlayCall.OffenseSet = 4 Then
                If PlayCall.PlayStage > 5 And PlayCall.PlayVersion = 1 Or PlayCall.PlayVersion = 3 Then
                    'make live call
                    MakeLiveCall(4)
                ElseIf PlayCall.PlayStage > 6 And PlayCall.PlayVersion = 2 Or PlayCall.PlayVersion = 4 Then
                    'make live call
                    MakeLiveCall(4)
                End If
            ElseIf PlayCall.OffenseSet = 5 Then
                If PlayCall.PlayStage > 6 And PlayCall.PlayVersion <= 2 Then
                    'make live call
                    MakeLiveCall(5)
                ElseIf PlayCall.PlayStage > 7 And PlayCall.PlayVersion > 2 Then
                    'make live call
                    MakeLiveCall(5)
                End If
            ElseIf PlayCall.OffenseSet = 6 Then
                If PlayCall.PlayStage > 6 Then
                    'make live call
                    MakeLiveCall(6)
                End If
            ElseIf PlayCall.OffenseSet = 7 Then
                If PlayCall.PlayStage > 6 Then
                    'make live call
                    MakeLiveCall(7)
                End If
            End If

            ' Unfouled misses and blocks go to a rebound. Any foul, including one on a made shot,
            ' goes through substitutions and then to free throws, and in that case BasketScored is
            ' not set. Only an unfouled make sets BasketScored and inbounds the ball.
            If (ShotResult = "Block" Or ShotResult = "Block2" Or ShotResult = "Miss") And GameVars.FoulOnPlay = False Then
                PlayCall.PlayFlag = "ReboundBall"
            ElseIf GameVars.FoulOnPlay = True Then
                CheckForSubs()
                PlayCall.PlayFlag = "ShootFreeThrow"
            Else
                GameVars.BasketScored = True
                InBounds()
                PlayCall.PlayFlag = "ContinuePossession"
            End If

        Else
            MissPass()
            InBounds()

            ' These are set after InBounds, so the ball always restarts at position 0 and not
            ' inbounded, whatever InBounds left behind.
            GameVars.IsInbounds = False
            GameVars.BallPosition = 0

            CheckForSubs()

            PlayCall.PlayFlag = "ContinuePossession"
        End If

    End Sub

End Class
