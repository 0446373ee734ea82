Partial Public Class CSimEngine

#Region "Special Block"
    ''' <summary>
    ''' Resolves one contested shot: runs the clock, books the shot, updates plus-minus, advances
    ''' the called play, then sets PlayFlag for the next step.
    ''' </summary>
    Private Sub RunSpecialBlock()
        Dim TempCheck As Boolean = False

        ' Cleared before the shot is resolved so a foul from an earlier action cannot leak into
        ' this shot's stats or the free-throw branch.
        hqk.FoulOnPlay = False

        TempCheck = CheckForOffenseMistake()

        If TempCheck = False Then
            hpe = GetShotResult()
            ' Positions 12, 13 and 15 and up use (1,2), positions below 6 use (2,3), and 6–11 and
            ' 14 use (1,3).
            If (hqk.BallPosition >= 12 And hqk.BallPosition <> 14) Then
                TakeTimeOff(GetTimeOffClock(1, 2))
            ElseIf (hqk.BallPosition < 6) Then
                TakeTimeOff(GetTimeOffClock(2, 3))
            Else
                TakeTimeOff(GetTimeOffClock(1, 3))
            End If

            ' A fouled shot counts as an attempt only when it goes in. A fouled miss leads to free
            ' throws and is not charged.
            If hqk.FoulOnPlay = False Or (hqk.FoulOnPlay = True And (hpe = "2 Points" Or hpe = "3 Points")) Then
                hqf(hqk.Possession, hqk.PlayerWithBall).FGA = hqf(hqk.Possession, hqk.PlayerWithBall).FGA + 1
                ' Positions 12, 13 and 15 and up count as inside shots, and 6–11 and 14 as jump
                ' shots. Positions 5 or below add to neither.
                If hqk.BallPosition = 12 Or hqk.BallPosition = 13 Or hqk.BallPosition >= 15 Then
                    hqf(hqk.Possession, hqk.PlayerWithBall).FGIA = hqf(hqk.Possession, hqk.PlayerWithBall).FGIA + 1
                ElseIf (hqk.BallPosition > 5 And hqk.BallPosition <> 16) Then
                    hqf(hqk.Possession, hqk.PlayerWithBall).FGJA = hqf(hqk.Possession, hqk.PlayerWithBall).FGJA + 1
                End If
                ' A hoy of 0 means no defender was assigned, so nothing is charged to the defense.
                If hoy > 0 Then
                    hqf(hqk.Defenders, hoy).ShotsFaced = hqf(hqk.Defenders, hoy).ShotsFaced + 1
                End If
            End If
            If hpe = "2 Points" Then
                hqf(hqk.Possession, hqk.PlayerWithBall).FGM = hqf(hqk.Possession, hqk.PlayerWithBall).FGM + 1
                hqf(hqk.Possession, hqk.PlayerWithBall).Points = hqf(hqk.Possession, hqk.PlayerWithBall).Points + 2
                hqf(hqk.Possession, hqk.PotentialAssistBy).Assists = hqf(hqk.Possession, hqk.PotentialAssistBy).Assists + 1
                If hqk.Possession = 0 Then
                    hqk.ScoreHome = hqk.ScoreHome + 2
                ElseIf hqk.Possession = 1 Then
                    hqk.ScoreAway = hqk.ScoreAway + 2
                End If
                ' Fast-break points are credited only when SecondsOff is at least 29.
                If hqk.SecondsOff >= 29 Then
                    hqg(hqk.Possession).FastBreakPoints = hqg(hqk.Possession).FastBreakPoints + 2
                End If
                SAS(2)
            ElseIf hpe = "3 Points" Then
                hqf(hqk.Possession, hqk.PlayerWithBall).FGM = hqf(hqk.Possession, hqk.PlayerWithBall).FGM + 1
                ' A made three always adds to FGA3 and FGM3, whatever the ball position.
                hqf(hqk.Possession, hqk.PlayerWithBall).FGA3 = hqf(hqk.Possession, hqk.PlayerWithBall).FGA3 + 1
                hqf(hqk.Possession, hqk.PlayerWithBall).FGM3 = hqf(hqk.Possession, hqk.PlayerWithBall).FGM3 + 1
                hqf(hqk.Possession, hqk.PlayerWithBall).Points = hqf(hqk.Possession, hqk.PlayerWithBall).Points + 3
                hqf(hqk.Possession, hqk.PotentialAssistBy).Assists = hqf(hqk.Possession, hqk.PotentialAssistBy).Assists + 1
                If hqk.Possession = 0 Then
                    hqk.ScoreHome = hqk.ScoreHome + 3
                ElseIf hqk.Possession = 1 Then
                    hqk.ScoreAway = hqk.ScoreAway + 3
                End If
                If hqk.SecondsOff >= 29 Then
                    hqg(hqk.Possession).FastBreakPoints = hqg(hqk.Possession).FastBreakPoints + 3
                End If
                SAS(3)
            ElseIf (hpe = "Miss" Or hpe = "Block") And hqk.BallPosition <= 5 And hqk.FoulOnPlay = False Then
                hqf(hqk.Possession, hqk.PlayerWithBall).FGA3 = hqf(hqk.Possession, hqk.PlayerWithBall).FGA3 + 1
            End If

            ' This stays 0 unless a basket was made, which skips the plus-minus update below.
            Dim JDNum3AAA As Short = 0

            If hpe = "2 Points" Or hpe = "3 Points" Then
                If hpe = "2 Points" Then
                    JDNum3AAA = 2
                Else
                    JDNum3AAA = 3
                End If

                If hqk.BallPosition = 12 Or hqk.BallPosition = 13 Or hqk.BallPosition >= 15 Then
                    hqf(hqk.Possession, hqk.PlayerWithBall).FGIM = hqf(hqk.Possession, hqk.PlayerWithBall).FGIM + 1
                ElseIf (hqk.BallPosition > 5 And hqk.BallPosition <> 16) Then
                    hqf(hqk.Possession, hqk.PlayerWithBall).FGJM = hqf(hqk.Possession, hqk.PlayerWithBall).FGJM + 1
                End If
                If hoy > 0 Then
                    hqf(hqk.Defenders, hoy).PointsAllowed = hqf(hqk.Defenders, hoy).PointsAllowed + JDNum3AAA
                End If
            End If

            If JDNum3AAA > 0 Then
                Dim JDNum1AAA As Short
                Dim JDNum2AAA As Short
                Dim JDBoolean As Boolean
                ' On-floor plus-minus: after a made three, each of the five scorers gains 3 and
                ' each of the five defenders loses 3.
                For JDNum1AAA = 1 To 5
                    hqf(hqk.Possession, JDNum1AAA).OnFloor = hqf(hqk.Possession, JDNum1AAA).OnFloor + JDNum3AAA
                    hqf(hqk.Defenders, JDNum1AAA).OnFloor = hqf(hqk.Defenders, JDNum1AAA).OnFloor - JDNum3AAA
                Next JDNum1AAA
                ' Each of the 12 roster slots whose PlayerID is not among the five on the floor
                ' gets the same amount in OffFloor: added for the scoring side and subtracted for
                ' the defense.
                For JDNum1AAA = 1 To 12
                    JDBoolean = False
                    For JDNum2AAA = 1 To 5
                        If hqh(hqk.Possession, JDNum1AAA).PlayerID = hqe(hqk.Possession, JDNum2AAA).PlayerID Then
                            JDBoolean = True
                        End If
                    Next JDNum2AAA
                    If JDBoolean = False Then
                        hql(hqk.Possession, JDNum1AAA).OffFloor = hql(hqk.Possession, JDNum1AAA).OffFloor + JDNum3AAA
                    End If
                    JDBoolean = False
                    For JDNum2AAA = 1 To 5
                        If hqh(hqk.Defenders, JDNum1AAA).PlayerID = hqe(hqk.Defenders, JDNum2AAA).PlayerID Then
                            JDBoolean = True
                        End If
                    Next JDNum2AAA
                    If JDBoolean = False Then
                        hql(hqk.Defenders, JDNum1AAA).OffFloor = hql(hqk.Defenders, JDNum1AAA).OffFloor - JDNum3AAA
                    End If
                Next JDNum1AAA
            End If

            ' Blocks are credited only when no foul was called. Block goes to hoy, and Block2 goes
            ' to B3AAA.
            If hpe = "Block" And hqk.FoulOnPlay = False Then
                hqf(hqk.Defenders, hoy).Blocks = hqf(hqk.Defenders, hoy).Blocks + 1
            ElseIf hpe = "Block2" And hqk.FoulOnPlay = False Then
                hqf(hqk.Defenders, B3AAA).Blocks = hqf(hqk.Defenders, B3AAA).Blocks + 1
            End If

            hqm.PlayResult = hpe
            If hpe = "2 Points" Then
                ShowDisplay("Made2")
            ElseIf hpe = "3 Points" Then
                ShowDisplay("Made3")
            ElseIf hpe = "Miss" Then
                ShowDisplay("Missed")
            ElseIf hpe = "Block" Then
                ShowDisplay("Blocked")
            ElseIf hpe = "Block2" Then
                ShowDisplay("Blocked2")
            End If
            ' The stage moves forward after every shot. The play ends once the stage passes that
            ' set's limit, which for sets 3–5 depends on PlayVersion.
            hqm.PlayStage = hqm.PlayStage + 1
            If hqm.OffenseSet = 1 Then
                If hqm.PlayStage > 3 Then
                    EndPlay(1)
                End If
            ElseIf hqm.OffenseSet = 2 Then
                If hqm.PlayStage > 5 Then
                    EndPlay(2)
                End If
            ElseIf hqm.OffenseSet = 3 Then
                If (hqm.PlayStage > 5 And hqm.PlayVersion <= 2) Then
                    EndPlay(3)
                ElseIf (hqm.PlayStage > 4 And hqm.PlayVersion > 2) Then
                    EndPlay(3)
                End If
            ElseIf hqm.OffenseSet = 4 Then
                If (hqm.PlayStage > 5 And (hqm.PlayVersion = 1 Or hqm.PlayVersion = 3)) Then
                    EndPlay(4)
                ElseIf (hqm.PlayStage > 6 And (hqm.PlayVersion = 2 Or hqm.PlayVersion = 4)) Then
                    EndPlay(4)
                End If
            ElseIf hqm.OffenseSet = 5 Then
                If (hqm.PlayStage > 6 And hqm.PlayVersion <= 2) Then
                    EndPlay(5)
                ElseIf (hqm.PlayStage > 7 And hqm.PlayVersion > 2) Then
                    EndPlay(5)
                End If
            ElseIf hqm.OffenseSet = 6 Then
                If hqm.PlayStage > 6 Then
                    EndPlay(6)
                End If
            ElseIf hqm.OffenseSet = 7 Then
                If hqm.PlayStage > 6 Then
                    EndPlay(7)
                End If
            End If

            ' A foul goes to free throws even after a make, so an and-one goes through
            ' CheckForSubs and ShootFreeThrow, not ContinuePossession.
            If (hpe = "Block" Or hpe = "Block2" Or hpe = "Miss") And hqk.FoulOnPlay = False Then
                hqm.PlayFlag = "ReboundBall"
            ElseIf hqk.FoulOnPlay = True Then
                CheckForSubs()
                hqm.PlayFlag = "ShootFreeThrow"
            Else
                hqk.BasketScored = True
                TurnoverBlock()
                hqm.PlayFlag = "ContinuePossession"
            End If
        Else
            ' After an offensive mistake the ball goes dead at position 0, out of bounds, and no
            ' shot or clock time is recorded.
            ResetPass()
            TurnoverBlock()
            hqk.IsInbounds = False
            hqk.BallPosition = 0
            CheckForSubs()
            hqm.PlayFlag = "ContinuePossession"
        End If
    End Sub
#End Region

End Class
