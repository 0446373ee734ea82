' Resolves one shot at the current stage of a set play and applies every effect it has on the game
' state. CheckForOffenseMistake picks between two paths: a charge, or a shot whose outcome comes
' from GetShotResult. The shot path runs the clock by court position and updates the shooter's and
' defenders' box-score lines, the team score and fast-break points. It also updates on-floor and
' off-floor plus/minus for both rosters and writes a log phrase. Finally it advances
' CurrentPlay.PlayStage and leaves CurrentPlay.PlayFlag set to the next step: rebound, free throw
' or a new possession.
Partial Public Class CSimEngine

#Region "Special Block"
    Private Sub RunSpecialBlock()
        Dim TempCheck As Boolean = False

        ' The flag is cleared before the shot is resolved, so every later check on FoulOnPlay
        ' reflects only this shot and not an earlier step.
        GameStatus.FoulOnPlay = False

        ' A True result skips the whole shot and takes the charge branch at the end of the method.
        TempCheck = CheckForOffenseMistake()

        If TempCheck = False Then
            ' LeadPassStealAttempt is reused here to hold the shot outcome as text. The values
            ' checked below are "2 Points", "3 Points", "Miss", "Block" and "Block2".
            LeadPassStealAttempt = GetShotResult()
            ' Clock bands by position. Positions 12, 13 and 15 and up use GetTimeOffClock(1, 2).
            ' Positions 0–5 use (2, 3). Positions 6–11 and 14 fall through to (1, 3).
            If (GameStatus.BallPosition >= 12 And GameStatus.BallPosition <> 14) Then
                TakeTimeOff(GetTimeOffClock(1, 2))
            ElseIf (GameStatus.BallPosition < 6) Then
                TakeTimeOff(GetTimeOffClock(2, 3))
            Else
                TakeTimeOff(GetTimeOffClock(1, 3))
            End If

            ' A fouled miss is not counted as a field-goal attempt, but a fouled make (an and-one)
            ' is.
            If GameStatus.FoulOnPlay = False Or (GameStatus.FoulOnPlay = True And (LeadPassStealAttempt = "2 Points" Or LeadPassStealAttempt = "3 Points")) Then
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA + 1
                ' Positions 12, 13 and 15 and up count as inside attempts. Positions 6–11 and 14
                ' count as jump shots, since 16 is already caught by the first test. Positions 0–5
                ' get neither counter.
                If GameStatus.BallPosition = 12 Or GameStatus.BallPosition = 13 Or GameStatus.BallPosition >= 15 Then
                    OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIA + 1
                ElseIf (GameStatus.BallPosition > 5 And GameStatus.BallPosition <> 16) Then
                    OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGJA = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGJA + 1
                End If
                ' HelpNeeded is the defender's slot; 0 means no defender is charged with the shot.
                If HelpNeeded > 0 Then
                    OnCourtStats(GameStatus.Defenders, HelpNeeded).ShotsFaced = OnCourtStats(GameStatus.Defenders, HelpNeeded).ShotsFaced + 1
                End If
            End If
            If LeadPassStealAttempt = "2 Points" Then
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM + 1
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points + 2
                ' Every make credits an assist to PotentialAssistBy with no check on whether a
                ' passer was set.
                OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Assists = OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Assists + 1
                ' Possession 0 scores for the home side and 1 for the away side.
                If GameStatus.Possession = 0 Then
                    GameStatus.ScoreHome = GameStatus.ScoreHome + 2
                ElseIf GameStatus.Possession = 1 Then
                    GameStatus.ScoreAway = GameStatus.ScoreAway + 2
                End If
                ' A make counts toward fast-break points when SecondsOff is 29 or more.
                If GameStatus.SecondsOff >= 29 Then
                    GameTeams(GameStatus.Possession).FastBreakPoints = GameTeams(GameStatus.Possession).FastBreakPoints + 2
                End If
                RecordPointsScored(2)
            ElseIf LeadPassStealAttempt = "3 Points" Then
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM + 1
                ' A made three adds to FGA3 here whatever the position, while a missed three is
                ' only counted by position further down.
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA3 = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA3 + 1
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM3 = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGM3 + 1
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).Points + 3
                OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Assists = OnCourtStats(GameStatus.Possession, GameStatus.PotentialAssistBy).Assists + 1
                If GameStatus.Possession = 0 Then
                    GameStatus.ScoreHome = GameStatus.ScoreHome + 3
                ElseIf GameStatus.Possession = 1 Then
                    GameStatus.ScoreAway = GameStatus.ScoreAway + 3
                End If
                If GameStatus.SecondsOff >= 29 Then
                    GameTeams(GameStatus.Possession).FastBreakPoints = GameTeams(GameStatus.Possession).FastBreakPoints + 3
                End If
                RecordPointsScored(3)
            ElseIf (LeadPassStealAttempt = "Miss" Or LeadPassStealAttempt = "Block" Or LeadPassStealAttempt = "Block2") And GameStatus.BallPosition <= 5 And GameStatus.FoulOnPlay = False Then
                OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA3 = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGA3 + 1
            End If

            ' Holds the points scored on this shot (2, 3, or 0 when nothing went in). A value of 0
            ' skips the plus/minus update below.
            Dim JDNum3AAA As Short = 0

            If LeadPassStealAttempt = "2 Points" Or LeadPassStealAttempt = "3 Points" Then
                If LeadPassStealAttempt = "2 Points" Then
                    JDNum3AAA = 2
                Else
                    JDNum3AAA = 3
                End If

                If GameStatus.BallPosition = 12 Or GameStatus.BallPosition = 13 Or GameStatus.BallPosition >= 15 Then
                    OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGIM + 1
                ElseIf (GameStatus.BallPosition > 5 And GameStatus.BallPosition <> 16) Then
                    OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGJM = OnCourtStats(GameStatus.Possession, GameStatus.PlayerWithBall).FGJM + 1
                End If
                If HelpNeeded > 0 Then
                    ' The same defender who was charged with ShotsFaced is also charged with the
                    ' points allowed.
                    OnCourtStats(GameStatus.Defenders, HelpNeeded).PointsAllowed = OnCourtStats(GameStatus.Defenders, HelpNeeded).PointsAllowed + JDNum3AAA
                End If
            End If

            If JDNum3AAA > 0 Then
                Dim JDNum1AAA As Short
                Dim JDNum2AAA As Short
                Dim JDBoolean As Boolean
                ' Plus/minus for the five on court. On a made three, each offensive slot gains 3
                ' OnFloor and each defensive slot loses 3.
                For JDNum1AAA = 1 To 5
                    OnCourtStats(GameStatus.Possession, JDNum1AAA).OnFloor = OnCourtStats(GameStatus.Possession, JDNum1AAA).OnFloor + JDNum3AAA
                    OnCourtStats(GameStatus.Defenders, JDNum1AAA).OnFloor = OnCourtStats(GameStatus.Defenders, JDNum1AAA).OnFloor - JDNum3AAA
                Next JDNum1AAA
                ' Each of the 12 roster slots on both teams whose PlayerID is not among that
                ' team's five OnCourt IDs gets the same swing in OffFloor. For a made two, the
                ' offensive bench gains 2 and the defensive bench loses 2.
                For JDNum1AAA = 1 To 12
                    JDBoolean = False
                    For JDNum2AAA = 1 To 5
                        If GamePlayers(GameStatus.Possession, JDNum1AAA).PlayerID = OnCourt(GameStatus.Possession, JDNum2AAA).PlayerID Then
                            JDBoolean = True
                        End If
                    Next JDNum2AAA
                    If JDBoolean = False Then
                        GamePlayerStats(GameStatus.Possession, JDNum1AAA).OffFloor = GamePlayerStats(GameStatus.Possession, JDNum1AAA).OffFloor + JDNum3AAA
                    End If
                    JDBoolean = False
                    For JDNum2AAA = 1 To 5
                        If GamePlayers(GameStatus.Defenders, JDNum1AAA).PlayerID = OnCourt(GameStatus.Defenders, JDNum2AAA).PlayerID Then
                            JDBoolean = True
                        End If
                    Next JDNum2AAA
                    If JDBoolean = False Then
                        GamePlayerStats(GameStatus.Defenders, JDNum1AAA).OffFloor = GamePlayerStats(GameStatus.Defenders, JDNum1AAA).OffFloor - JDNum3AAA
                    End If
                Next JDNum1AAA
            End If

            ' A "Block" is credited to the HelpNeeded defender and a "Block2" to the Blocker slot.
            ' A foul on the play cancels the block credit.
            If LeadPassStealAttempt = "Block" And GameStatus.FoulOnPlay = False Then
                OnCourtStats(GameStatus.Defenders, HelpNeeded).Blocks = OnCourtStats(GameStatus.Defenders, HelpNeeded).Blocks + 1
            ElseIf LeadPassStealAttempt = "Block2" And GameStatus.FoulOnPlay = False Then
                OnCourtStats(GameStatus.Defenders, Blocker).Blocks = OnCourtStats(GameStatus.Defenders, Blocker).Blocks + 1
            End If

            ' The raw outcome text is stored on the play before the matching log phrase is
            ' written.
            CurrentPlay.PlayResult = LeadPassStealAttempt
            If LeadPassStealAttempt = "2 Points" Then
                WriteGameLogPhrase("Made2")
            ElseIf LeadPassStealAttempt = "3 Points" Then
                WriteGameLogPhrase("Made3")
            ElseIf LeadPassStealAttempt = "Miss" Then
                WriteGameLogPhrase("Missed")
            ElseIf LeadPassStealAttempt = "Block" Then
                WriteGameLogPhrase("Blocked")
            ElseIf LeadPassStealAttempt = "Block2" Then
                WriteGameLogPhrase("Blocked2")
            End If
            ' The stage advances after every shot. Each offense set has its own last stage, and
            ' going past it calls HandleTransition for that set. For example, set 4 with version 2
            ' or 4 transitions once the stage reaches 7, while versions 1 and 3 transition at 6.
            CurrentPlay.PlayStage = CurrentPlay.PlayStage + 1
            If CurrentPlay.OffenseSet = 1 Then
                If CurrentPlay.PlayStage > 3 Then
                    HandleTransition(1)
                End If
            ElseIf CurrentPlay.OffenseSet = 2 Then
                If CurrentPlay.PlayStage > 5 Then
                    HandleTransition(2)
                End If
            ElseIf CurrentPlay.OffenseSet = 3 Then
                If (CurrentPlay.PlayStage > 5 And CurrentPlay.PlayVersion <= 2) Then
                    HandleTransition(3)
                ElseIf (CurrentPlay.PlayStage > 4 And CurrentPlay.PlayVersion > 2) Then
                    HandleTransition(3)
                End If
            ElseIf CurrentPlay.OffenseSet = 4 Then
                If (CurrentPlay.PlayStage > 5 And (CurrentPlay.PlayVersion = 1 Or CurrentPlay.PlayVersion = 3)) Then
                    HandleTransition(4)
                ElseIf (CurrentPlay.PlayStage > 6 And (CurrentPlay.PlayVersion = 2 Or CurrentPlay.PlayVersion = 4)) Then
                    HandleTransition(4)
                End If
            ElseIf CurrentPlay.OffenseSet = 5 Then
                If (CurrentPlay.PlayStage > 6 And CurrentPlay.PlayVersion <= 2) Then
                    HandleTransition(5)
                ElseIf (CurrentPlay.PlayStage > 7 And CurrentPlay.PlayVersion > 2) Then
                    HandleTransition(5)
                End If
            ElseIf CurrentPlay.OffenseSet = 6 Then
                If CurrentPlay.PlayStage > 6 Then
                    HandleTransition(6)
                End If
            ElseIf CurrentPlay.OffenseSet = 7 Then
                If CurrentPlay.PlayStage > 6 Then
                    HandleTransition(7)
                End If
            End If

            ' Picks the next step. An unfouled miss or block goes to a rebound. Any foul, on a
            ' make or a miss, checks substitutions and then goes to free throws. Otherwise the
            ' basket is marked scored, the possession ends and play continues.
            If (LeadPassStealAttempt = "Block" Or LeadPassStealAttempt = "Block2" Or LeadPassStealAttempt = "Miss") And GameStatus.FoulOnPlay = False Then
                CurrentPlay.PlayFlag = "ReboundBall"
            ElseIf GameStatus.FoulOnPlay = True Then
                CheckForSubs()
                CurrentPlay.PlayFlag = "ShootFreeThrow"
            Else
                GameStatus.BasketScored = True
                EndPossession()
                CurrentPlay.PlayFlag = "ContinuePossession"
            End If
        Else
            ' Charge path: after the charge is handled and the possession ends, the ball is reset
            ' to out of bounds at position 0. Substitutions are checked before play continues.
            HandleCharge()
            EndPossession()
            GameStatus.IsInbounds = False
            GameStatus.BallPosition = 0
            CheckForSubs()
            CurrentPlay.PlayFlag = "ContinuePossession"
        End If
    End Sub
#End Region

End Class
