' Resolves a shot in the live game cast. Unless the offense commits a mistake first, it draws a
' shot result and runs time off the clock. It then updates the shooter's, the defenders' and the
' lineup plus-minus stats and the score, and shows a popup and a court marker. State is shared
' through GameClock, CurrentPlay, the court and roster stat arrays indexed by team (0 home, 1
' away) and slot, and the form frmGameCast. ShotBlocker1 and ShotBlocker2 are read here as
' defending court slots, and the PlayFlag left at the end ("ReboundBall", "ShootFreeThrow" or
' "ContinuePossession") records which step follows.
Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Defending court slot charged with shots faced and points allowed, and credited with a
    ''' "Block"; a value of 0 skips the shots-faced and points-allowed charges.
    ''' </summary>
    Private ShotBlocker1 As Int16 'shot blocker 1
    ''' <summary>
    ''' Defending court slot credited with the block, read only when the result is "Block2".
    ''' </summary>
    Private ShotBlocker2 As Int16 'shot blocker 2

    ''' <summary>
    ''' Stats, score, popup, play text and marker all use the current Possession and BallPosition,
    ''' which are read before NewPossession is called in the last step.
    ''' </summary>
    Private Sub DetermineShotResult()
        'determine shot result
        'determine the result of the shot

        Dim MistakeOccurred As Boolean = False
        ' Seconds to run off, chosen by ball position below.
        Dim TimeIncrement As Int16
        ' Compared as exact strings throughout: "2 Points", "3 Points", "Miss", "Block" and
        ' "Block2".
        Dim ShotResult As String
        ' i walks team slots (1 to 5 on court, 1 to 12 on the roster); k walks the five court
        ' slots.
        Dim i As Int16
        Dim k As Int16
        ' Stays 0 unless the shot is made, which skips the points-allowed and plus-minus updates.
        Dim PointsScored As Int16
        ' FoundPlayer and OnLineup mark whether roster slot i is on the court, for offense and
        ' defense respectively.
        Dim FoundPlayer As Boolean
        Dim OnLineup As Boolean

        ' Cleared before the mistake check and the shot draw so the foul tests below describe this
        ' shot, not an earlier play.
        GameClock.FoulOnPlay = False

        'by offensive player with intent to score
        MistakeOccurred = CheckForOffenseMistake()

        ' A mistake skips the shot entirely; the Else branch at the end handles it.
        If MistakeOccurred = False Then
            ShotResult = GetShotResult()

            'take off time
            If GameClock.BallPosition >= 12 And GameClock.BallPosition <> 14 Then
                ' Positions 12, 13 and 15 and up use GetTimeOffClock(1, 2); position 14 falls to
                ' the last case because it is not below 6.
                TimeIncrement = GetTimeOffClock(1, 2)
            ElseIf GameClock.BallPosition < 6 Then
                ' Positions 0 to 5, where a miss counts as a three-point attempt below.
                TimeIncrement = GetTimeOffClock(2, 3)
            Else
                ' Positions 6 to 11 and 14.
                TimeIncrement = GetTimeOffClock(1, 3)
            End If

            ' Time comes off whether the shot is made, missed or blocked.
            TakeTimeOff(TimeIncrement)

            'count attempts and makes

            If GameClock.FoulOnPlay = False Or (GameClock.FoulOnPlay = True And (ShotResult = "2 Points" Or ShotResult = "3 Points")) Then
                ' An attempt is counted unless a foul came with a miss or block. A fouled make
                ' still counts: a fouled 2-pointer adds FGA and FGM, then goes to free throws.
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA + 1

                ' Attempts are split by position: 12, 13 and 15 and up count as FGIA, 6 to 11 and
                ' 14 as FGJA, and 0 to 5 as neither. FGIM and FGJM use the same split below, so
                ' each make in a bucket has a matching attempt.
                If GameClock.BallPosition = 12 Or GameClock.BallPosition = 13 Or GameClock.BallPosition >= 15 Then
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIA + 1
                ElseIf GameClock.BallPosition > 5 And GameClock.BallPosition <> 16 Then
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGJA = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGJA + 1
                End If

                'player shot faced
                If ShotBlocker1 > 0 Then
                    ' Only the first blocker is charged with a faced shot.
                    courtPlayerStats(GameClock.Defenders, ShotBlocker1).ShotsFaced = courtPlayerStats(GameClock.Defenders, ShotBlocker1).ShotsFaced + 1
                End If
            End If

            If ShotResult = "2 Points" Then
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM + 1
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points + 2
                ' The assist goes to whichever slot GameClock.PotentialAssistBy holds, on every
                ' make.
                courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Assists = courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Assists + 1

                'add the points (2) to the teams score, and to team fb points
                If GameClock.Possession = 0 Then
                    ' Possession 0 scores for the home side, 1 for the away side.
                    GameClock.ScoreHome = GameClock.ScoreHome + 2
                ElseIf GameClock.Possession = 1 Then
                    GameClock.ScoreAway = GameClock.ScoreAway + 2
                End If

                ' The make counts as fast-break points when SecondsOff is 29 or more; for example,
                ' 31 adds the 2 to FastBreakPoints and 28 adds nothing.
                If GameClock.SecondsOff >= 29 Then
                    teams(GameClock.Possession).FastBreakPoints = teams(GameClock.Possession).FastBreakPoints + 2
                End If

                'show popup
                UpdateGameStats(2)
                ' Built from the totals just updated, reading like "Name (ABB) - 14 PTS - 6/11
                ' FG", so it must follow the increments above.
                frmGameCast.labPopUp1.Text = CourtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & teams(GameClock.Possession).TeamAbbrev & ") - " & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points & " PTS - " & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM & "/" & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA & " FG"
                ' The logo is loaded from disk on each popup by joining League.GetLogoPath() with
                ' the team's LogoPath; Image.FromFile throws if that file is missing.
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf ShotResult = "3 Points" Then
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM + 1
                ' A made three adds to both FGA3 and FGM3 here. A missed three only adds FGA3 in
                ' the branch below, and only at positions 0 to 5.
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA3 = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA3 + 1
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM3 = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM3 + 1
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points + 3
                courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Assists = courtPlayerStats(GameClock.Possession, GameClock.PotentialAssistBy).Assists + 1

                'add the points (3) to the teams score, and to team fb points
                If GameClock.Possession = 0 Then
                    GameClock.ScoreHome = GameClock.ScoreHome + 3
                ElseIf GameClock.Possession = 1 Then
                    GameClock.ScoreAway = GameClock.ScoreAway + 3
                End If
                If GameClock.SecondsOff >= 29 Then
                    teams(GameClock.Possession).FastBreakPoints = teams(GameClock.Possession).FastBreakPoints + 3
                End If

                'show popup
                UpdateGameStats(3)
                ' The three-point popup shows 3P makes over 3P attempts instead of all field
                ' goals.
                frmGameCast.labPopUp1.Text = CourtPlayers(GameClock.Possession, GameClock.PlayerWithBall).PlayerName & " (" & teams(GameClock.Possession).TeamAbbrev & ") - " & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).Points & " PTS - " & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGM3 & "/" & courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA3 & " 3P"
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Possession).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf (ShotResult = "Miss" Or ShotResult = "Block" Or ShotResult = "Block2") And GameClock.BallPosition <= 5 And GameClock.FoulOnPlay = False Then
                ' A miss or block counts as a three-point attempt only from positions 0 to 5 and
                ' only without a foul; a fouled miss gets no attempt of any kind.
                courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA3 = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGA3 + 1
            End If


            'add points to individual guy AND the lineup
            PointsScored = 0

            If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                If ShotResult = "2 Points" Then
                    PointsScored = 2
                Else
                    PointsScored = 3
                End If

                If GameClock.BallPosition = 12 Or GameClock.BallPosition = 13 Or GameClock.BallPosition >= 15 Then
                    ' Same position split as the attempts above.
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGIM + 1
                ElseIf GameClock.BallPosition > 5 And GameClock.BallPosition <> 16 Then
                    courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGJM = courtPlayerStats(GameClock.Possession, GameClock.PlayerWithBall).FGJM + 1
                End If

                'points allowed
                If ShotBlocker1 > 0 Then
                    ' ShotBlocker1 is charged the full 2 or 3 points.
                    courtPlayerStats(GameClock.Defenders, ShotBlocker1).PointsAllowed = courtPlayerStats(GameClock.Defenders, ShotBlocker1).PointsAllowed + PointsScored
                End If
            End If

            If PointsScored > 0 Then

                ' Each of the scoring side's five court slots gains the points in OnFloor and each
                ' defender loses them, so a made 3 moves all ten players by 3.
                For i = 1 To 5
                    courtPlayerStats(GameClock.Possession, i).OnFloor = courtPlayerStats(GameClock.Possession, i).OnFloor + PointsScored
                    courtPlayerStats(GameClock.Defenders, i).OnFloor = courtPlayerStats(GameClock.Defenders, i).OnFloor - PointsScored
                Next i

                ' Roster slots 1 to 12 are matched to court players by PlayerID, and anyone not
                ' found gets OffFloor instead. With twelve roster players and five distinct
                ' players on court, a made 2 adds 2 to each of the scorer's seven bench players
                ' and takes 2 from each of the other side's seven.
                For i = 1 To 12
                    ' Reset for each roster slot; the inner loop only ever sets it to True.
                    FoundPlayer = False
                    For k = 1 To 5
                        If RosterPlayers(GameClock.Possession, i).PlayerID = CourtPlayers(GameClock.Possession, k).PlayerID Then
                            FoundPlayer = True
                        End If
                    Next k

                    If FoundPlayer = False Then
                        rosterPlayerStats(GameClock.Possession, i).OffFloor = rosterPlayerStats(GameClock.Possession, i).OffFloor + PointsScored
                    End If

                    ' Same membership test for the defending roster.
                    OnLineup = False
                    For k = 1 To 5
                        If RosterPlayers(GameClock.Defenders, i).PlayerID = CourtPlayers(GameClock.Defenders, k).PlayerID Then
                            OnLineup = True
                        End If
                    Next k

                    If OnLineup = False Then
                        rosterPlayerStats(GameClock.Defenders, i).OffFloor = rosterPlayerStats(GameClock.Defenders, i).OffFloor - PointsScored
                    End If
                Next i
            End If


            ' Block credit and its popup are given only without a foul, so a fouled block counts
            ' neither a block nor an attempt.
            If ShotResult = "Block" And GameClock.FoulOnPlay = False Then
                courtPlayerStats(GameClock.Defenders, ShotBlocker1).Blocks = courtPlayerStats(GameClock.Defenders, ShotBlocker1).Blocks + 1
                frmGameCast.labPopUp1.Text = CourtPlayers(GameClock.Defenders, ShotBlocker1).PlayerName & " (" & teams(GameClock.Defenders).TeamAbbrev & ") - " & courtPlayerStats(GameClock.Defenders, ShotBlocker1).Blocks & " BLKS"
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            ElseIf ShotResult = "Block2" And GameClock.FoulOnPlay = False Then
                ' Block2 credits ShotBlocker2, while shots faced above still went to ShotBlocker1.
                courtPlayerStats(GameClock.Defenders, ShotBlocker2).Blocks = courtPlayerStats(GameClock.Defenders, ShotBlocker2).Blocks + 1
                frmGameCast.labPopUp1.Text = CourtPlayers(GameClock.Defenders, ShotBlocker2).PlayerName & " (" & teams(GameClock.Defenders).TeamAbbrev & ") - " & courtPlayerStats(GameClock.Defenders, ShotBlocker2).Blocks & " BLKS"
                frmGameCast.imgPopupLogo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & teams(GameClock.Defenders).LogoPath)
                frmGameCast.PopupTimer.Enabled = True
            End If


            'make player shoot the ball!

            CurrentPlay.PlayResult = ShotResult

            ' Each result string maps to its own play-text key.
            If ShotResult = "2 Points" Then
                'made 2
                doPlayText("Made2")
            ElseIf ShotResult = "3 Points" Then
                'made 3
                doPlayText("Made3")
            ElseIf ShotResult = "Miss" Then
                'missed
                doPlayText("Missed")
            ElseIf ShotResult = "Block" Then
                'blocked
                doPlayText("Blocked")
            ElseIf ShotResult = "Block2" Then
                'blocked another way!
                doPlayText("Blocked2")
            End If

            'show a circle where this shot is taken

            'get the current spot that this live possession is at
            With frmGameCast
                ' All four markers are hidden first, so only the shooting team's spot and one
                ' result marker stay visible.
                .imgHome.Visible = False
                .imgAway.Visible = False
                .picMissedShot.Visible = False
                .picMadeShot.Visible = False

                If GameClock.Possession = 0 Then
                    ' The spot comes from the half and the ball position, so it marks where the
                    ' shot was taken.
                    .imgHome.Left = GetLeftCord(GameClock.Half, GameClock.BallPosition, 0, GameClock.Possession)
                    .imgHome.Top = GetTopCord(GameClock.Half, GameClock.BallPosition, 0, GameClock.Possession)
                    .imgHome.Visible = True

                    If ShotResult = "2 Points" Or ShotResult = "3 Points" Then
                        ' The result marker sits 3 pixels up and left of the team image; an image
                        ' at (120, 80) puts the marker at (117, 77).
                        .picMadeShot.Left = .imgHome.Left - 3
                        .picMadeShot.Top = .imgHome.Top - 3
                        .picMadeShot.Visible = True
                    Else
                        ' Misses and both kinds of block use the missed marker.
                        .picMissedShot.Left = .imgHome.Left - 3
                        .picMissedShot.Top = .imgHome.Top - 3
                        .picMissedShot.Visible = True
                    End If
                Else
                    .imgAway.Left = GetLeftCord(GameClock.Half, GameClock.BallPosition, 1, GameClock.Possession)
                    .imgAway.Top = GetTopCord(GameClock.Half, GameClock.BallPosition, 1, GameClock.Possession)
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

            ' PlayStage advances once per shot, and the live play call fires only after it passes
            ' a threshold set by OffenseSet and PlayVersion.
            CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1

            ' For example, set 1 calls from stage 4, and set 3 from stage 6 for versions 1 and 2
            ' but from stage 5 for higher versions. Sets outside 1 to 7 never call
            ' UpdatePlayCaller.
            If CurrentPlay.OffenseSet = 1 Then
                If CurrentPlay.PlayStage > 3 Then
                    'make live call
                    UpdatePlayCaller(1)
                End If
            ElseIf CurrentPlay.OffenseSet = 2 Then
                If CurrentPlay.PlayStage > 5 Then
                    'make live call
                    UpdatePlayCaller(2)
                End If
            ElseIf CurrentPlay.OffenseSet = 3 Then
                If CurrentPlay.PlayStage > 5 And CurrentPlay.PlayVersion <= 2 Then
                    'make live call
                    UpdatePlayCaller(3)
                ElseIf CurrentPlay.PlayStage > 4 And CurrentPlay.PlayVersion > 2 Then
                    'make live call
                    UpdatePlayCaller(3)
                End If
            ElseIf CurrentPlay.OffenseSet = 4 Then
                ' Versions 1 and 3 call from stage 6, versions 2 and 4 from stage 7; other
                ' versions never call.
                If CurrentPlay.PlayStage > 5 And (CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3) Then
                    'make live call
                    UpdatePlayCaller(4)
                ElseIf CurrentPlay.PlayStage > 6 And (CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4) Then
                    'make live call
                    UpdatePlayCaller(4)
                End If
            ElseIf CurrentPlay.OffenseSet = 5 Then
                ' Versions up to 2 call from stage 7, higher versions from stage 8.
                If CurrentPlay.PlayStage > 6 And CurrentPlay.PlayVersion <= 2 Then
                    'make live call
                    UpdatePlayCaller(5)
                ElseIf CurrentPlay.PlayStage > 7 And CurrentPlay.PlayVersion > 2 Then
                    'make live call
                    UpdatePlayCaller(5)
                End If
            ElseIf CurrentPlay.OffenseSet = 6 Then
                If CurrentPlay.PlayStage > 6 Then
                    'make live call
                    UpdatePlayCaller(6)
                End If
            ElseIf CurrentPlay.OffenseSet = 7 Then
                If CurrentPlay.PlayStage > 6 Then
                    'make live call
                    UpdatePlayCaller(7)
                End If
            End If

            ' An unfouled miss or block goes to the rebound, and any foul, made or missed, goes to
            ' free throws. Any other unfouled result, a make, ends the possession.
            If (ShotResult = "Block" Or ShotResult = "Block2" Or ShotResult = "Miss") And GameClock.FoulOnPlay = False Then
                CurrentPlay.PlayFlag = "ReboundBall"
            ElseIf GameClock.FoulOnPlay = True Then
                ' Subs are checked before the free throws are set up.
                CheckForSubs()
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            Else
                ' BasketScored is set before NewPossession is called.
                GameClock.BasketScored = True
                NewPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If

        Else
            ' A mistake ends the possession with no shot, no time off and no stat change here. The
            ' interior pass is set up, a new possession starts, and the ball is reset.
            SetupInteriorPass()
            NewPossession()

            ' Set after NewPossession, so these values hold for the next possession whatever
            ' NewPossession left.
            GameClock.IsInbounds = False
            GameClock.BallPosition = 0

            ' Subs are checked before the possession continues.
            CheckForSubs()

            CurrentPlay.PlayFlag = "ContinuePossession"
        End If

    End Sub

End Class
