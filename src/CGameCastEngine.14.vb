' Handles the stoppages and per-play bookkeeping of the game cast engine: timeouts, fatigue and
' recovery, assist checks, play-caller state changes, and the halftime and final screens. TimeOut
' reads TimeOutTeam and TimeOutLength, which the caller must set first, and resets both flags when
' it finishes. TimeOut updates momentum and timeout counts in GameClock and writes to frmGameCast.
' It then syncs court players back into the roster, restores energy, and may pick the next play,
' shooter and receiver. courtPlayers and rosterPlayers are indexed by team (0 or 1) and slot, and
' teams(0/1) and CurrentPlay are shared with the rest of the engine.
Partial Public Class CGameCastEngine

    '******************************************************************************************************************************
    'This submodule executes all operations for a timeout
    '******************************************************************************************************************************
    Public Sub TimeOut()
        ' TimeOut branches on TimeOutTeam: -1 is a media timeout, 0 the home team and 1 the away
        ' team. Any other value skips the momentum, count and display changes but still runs the
        ' energy steps and the final reset.
        Dim x As Short
        Dim y As Short
        Dim i As Short

        ' SelRoll holds a roll from 1 to 100. The same variable is used first to choose the play
        ' type and then to choose the shooter slot.
        Dim SelRoll As Short
        Dim RatTotal As Short
        ' RatArr and PercArr are filled only at indexes 1 to 5, matching the five court slots;
        ' index 0 stays unused.
        Dim RatArr(5) As Short
        Dim PercArr(5) As Short

        'Enter ongoing play call
        ProcessSound("whistle")

        'Show Timeout ref
        frmGameCast.imgRef.Image = frmGameCast.imgRef_timeout.Image
        frmGameCast.imgRef.Visible = True

        'Game Cast Changes
        GameClock.IsNewPossession = True
        '***SPECIAL TIMEOUT CODE************************************************
        If TimeOutTeam = -1 Then
            'This is for Media Timeouts
            If GameClock.Momentum < 0 Then
                ' For a media timeout, negative momentum rises by 4 and is not clamped, so -6
                ' becomes -2 and -2 becomes +2. Positive momentum drops by 3 in a tournament and
                ' by 2 otherwise, so 5 becomes 2 or 3.
                GameClock.Momentum = GameClock.Momentum + 4
            ElseIf GameClock.Momentum > 0 Then
                If Tournament = True Then
                    GameClock.Momentum = GameClock.Momentum - 3
                Else
                    GameClock.Momentum = GameClock.Momentum - 2
                End If
            End If
            'Build the play-by-play
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & "Media Timeout"
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()

            ' The timeout leaves the ball dead, and IsNewPossession was already set above, for
            ' every branch.
            GameClock.IsDeadball = True

            'Game Cast Changes
            ScrollGameCast()
            ' A media timeout belongs to neither team, so the game cast shows no logo on a black
            ' panel.
            frmGameCast.imgGCLogo.Image = Nothing
            frmGameCast.fraPanel1.BackColor = Color.Black
            frmGameCast.labGCPlay1.Text = "Media Timeout"

        ElseIf TimeOutTeam = 0 Then
            'timeout was called by home team
            'mark the team as unable to call a timeout
            HomeCoachTimeoutLength = 0
            ' A TimeOutLength of exactly 60 uses a full timeout; any other length is taken from
            ' the 30-second supply.
            If TimeOutLength = 60 Then
                GameClock.HomeFullTimeOuts -= 1
            Else
                GameClock.Home30sTimeOuts -= 1
            End If
            ' Negative momentum rises by 7 for a full home timeout and by 3 for a short one. The
            ' next line then clamps anything positive to 0, so momentum is never above 0
            ' afterwards. For example, -5 with a full timeout becomes 2 and is then clamped to 0,
            ' and a starting +4 also ends at 0.
            If GameClock.Momentum < 0 Then
                If TimeOutLength = 60 Then
                    GameClock.Momentum = GameClock.Momentum + 7
                Else
                    GameClock.Momentum = GameClock.Momentum + 3
                End If
            End If
            If GameClock.Momentum > 0 Then GameClock.Momentum = 0
            GameClock.IsDeadball = True

            'Game Cast Changes
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & "Timeout called by " & teams(0).SchoolName & "."
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()
            ScrollGameCast()
            ' Image.FromFile throws if the joined logo path does not name a readable image file.
            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & teams(0).LogoPath)
            ' PrimeColor is read as an OLE color value, and FromOle converts it to a .NET Color.
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(0).PrimeColor)
            frmGameCast.labGCPlay1.Text = "Timeout - " & teams(0).SchoolName

        ElseIf TimeOutTeam = 1 Then
            'timeout was called by away team
            'mark the team as unable to call a timeout
            VisitorCoachTimeoutLength = 0
            If TimeOutLength = 60 Then
                GameClock.AwayFullTimeOuts -= 1
            Else
                GameClock.Away30sTimeOuts -= 1
            End If
            ' This mirrors the home rule. Positive momentum drops by 6 or 3 in a tournament and by
            ' 5 or 2 otherwise, and the clamp below lifts any negative result to 0. For example,
            ' +4 with a full non-tournament timeout gives -1, which becomes 0; the same +4 with a
            ' short timeout gives 2.
            If GameClock.Momentum > 0 Then
                If Tournament = True Then
                    If TimeOutLength = 60 Then
                        GameClock.Momentum = GameClock.Momentum - 6
                    Else
                        GameClock.Momentum = GameClock.Momentum - 3
                    End If
                Else
                    If TimeOutLength = 60 Then
                        GameClock.Momentum = GameClock.Momentum - 5
                    Else
                        GameClock.Momentum = GameClock.Momentum - 2

                    End If
                End If
            End If
            If GameClock.Momentum < 0 Then GameClock.Momentum = 0
            GameClock.IsDeadball = True

            'Game Cast Changes
            frmGameCast.txtPBP.Text = frmGameCast.txtPBP.Text & vbCrLf & vbCrLf & "Timeout called by " & teams(1).SchoolName & "."
            frmGameCast.txtPBP.Select(frmGameCast.txtPBP.Text.Length, 0)
            frmGameCast.txtPBP.ScrollToCaret()
            ScrollGameCast()
            frmGameCast.imgGCLogo.Image = Image.FromFile(League.GetLogoPath & teams(1).LogoPath)
            frmGameCast.fraPanel1.BackColor = ColorTranslator.FromOle(teams(1).PrimeColor)
            frmGameCast.labGCPlay1.Text = "Timeout - " & teams(1).SchoolName

        End If

        '************************************************************************

        frmTopBar.butPlay.Enabled = True
        frmTopBar.butFullTimeout0.Enabled = False
        frmTopBar.but30Timeout0.Enabled = False
        frmTopBar.butFullTimeout1.Enabled = False
        frmTopBar.but30Timeout1.Enabled = False

        'run maintain starting lineup ratings changes back to starters
        For x = 0 To 1
            ' Each court player's record and stats are copied into the roster slot with the same
            ' PlayerID. This gives the roster the current on-court state before the energy changes
            ' below are applied to the two arrays separately.
            For y = 1 To teams(x).NumPlayers
                For i = 1 To 5
                    If rosterPlayers(x, y).PlayerID = courtPlayers(x, i).PlayerID Then
                        rosterPlayers(x, y) = courtPlayers(x, i)
                        rosterPlayerStats(x, y) = courtPlayerStats(x, i)
                    End If
                Next
            Next
        Next

        'BLOCK RESTORED in Ver 2.4 on 8/29/06 after goofing it up in ver 2.3
        For x = 0 To 1
            For y = 1 To 5
                ' Energy gains 3% and is truncated by Int: 80 becomes Int(82.4) = 82, but 33
                ' becomes Int(33.99) = 33, so low values gain nothing. The result is then capped
                ' at MaxHealth.
                courtPlayers(x, y).Rating_CurrentEnergy = Int(courtPlayers(x, y).Rating_CurrentEnergy * 1.03)
                If courtPlayers(x, y).Rating_CurrentEnergy > courtPlayers(x, y).Rating_MaxHealth Then courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_MaxHealth
            Next
        Next

        For x = 0 To 1
            For y = 1 To teams(x).NumPlayers
                ' The same 3% gain and MaxHealth cap are applied to every roster slot, including
                ' players whose court record just got its own gain.
                rosterPlayers(x, y).Rating_CurrentEnergy = Int(rosterPlayers(x, y).Rating_CurrentEnergy * 1.03)
                If rosterPlayers(x, y).Rating_CurrentEnergy > rosterPlayers(x, y).Rating_MaxHealth Then rosterPlayers(x, y).Rating_CurrentEnergy = rosterPlayers(x, y).Rating_MaxHealth
            Next
        Next

        'account for condition cap on energy
        For x = 0 To 1
            For y = 1 To 5
                If courtPlayers(x, y).InjuryID > 0 Then
                    If courtPlayers(x, y).Rating_CurrentEnergy > courtPlayers(x, y).Rating_MaxHealth Then courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_MaxHealth
                End If
                ' Only roster slots 1 to 5 are clamped into the range 0 to 100 here.
                If rosterPlayers(x, y).Rating_CurrentEnergy > 100 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = 100
                ElseIf rosterPlayers(x, y).Rating_CurrentEnergy < 0 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = 0
                End If
            Next
        Next

        For x = 0 To 1
            For y = 1 To teams(x).NumPlayers
                ' Injured roster players are held at or below MaxHealth.
                If rosterPlayers(x, y).InjuryID > 0 Then
                    If rosterPlayers(x, y).Rating_CurrentEnergy > rosterPlayers(x, y).Rating_MaxHealth Then rosterPlayers(x, y).Rating_CurrentEnergy = rosterPlayers(x, y).Rating_MaxHealth
                End If
            Next
        Next

        'Determine an offensive play if the timeout was called by a team
        If TimeOutTeam >= 0 And Not GameClock.FoulOnPlay Then
            ' Rnd returns a value in [0, 1), so this gives an integer from 1 to 100.
            SelRoll = Int(100 * Rnd()) + 1

            'if home timed out
            If HomeControl = 0 Then      'Home coach

                If GameClock.Possession = 0 Then
                    ' The late-game rules apply only when Minutes is 0 and Seconds is under 30.
                    If GameClock.Minutes = 0 And GameClock.Seconds < 30 Then
                        ' The trailing test is on the team with the ball: Possession is 0 here, so
                        ' the check is whether away leads by 3. A checked ShootThreesBoxes box forces play 3 in
                        ' the last 30 seconds whatever the score.
                        If (GameClock.ScoreAway - GameClock.ScoreHome) = 3 Or ShootThreesBoxes(0).CheckState = CheckState.Checked Then
                            'if trailing by three, go for a three pointer every time
                            teams(0).PlayCalled = 3
                        ElseIf (GameClock.ScoreAway - GameClock.ScoreHome) = 2 Then
                            ' if trailing by exactly 2, call both outside plays 50% of the time
                            If SelRoll > 50 Then
                                teams(0).PlayCalled = 1
                            Else
                                teams(0).PlayCalled = 2
                            End If
                        Else
                            ' The default split is rolls 61–100 for play 1 (40%), 21–60 for play 2
                            ' (40%) and 1–20 for play 3 (20%); a roll of 45 gives play 2.
                            If SelRoll > 60 Then
                                teams(0).PlayCalled = 1
                            ElseIf SelRoll > 20 Then
                                teams(0).PlayCalled = 2
                            Else
                                teams(0).PlayCalled = 3
                            End If
                        End If
                    Else
                        'otherwise just randomly select a play
                        If SelRoll > 60 Then
                            teams(0).PlayCalled = 1
                        ElseIf SelRoll > 20 Then
                            teams(0).PlayCalled = 2
                        Else
                            teams(0).PlayCalled = 3
                        End If
                    End If


                Else


                    ' Here Possession is 1, so a home lead of exactly 3 means the away team
                    ' holding the ball trails by 3.
                    If GameClock.Minutes = 0 And GameClock.Seconds < 30 Then
                        If (GameClock.ScoreHome - GameClock.ScoreAway) = 3 Or ShootThreesBoxes(0).CheckState = CheckState.Checked Then
                            'if trailing by three, go for a three pointer every time
                            teams(0).PlayCalled = 3
                        ElseIf (GameClock.ScoreHome - GameClock.ScoreAway) = 2 Then
                            'if trailing by exactly 2, call both outside plays 50% of the time
                            If SelRoll > 50 Then
                                teams(0).PlayCalled = 1
                            Else
                                teams(0).PlayCalled = 2
                            End If
                        Else
                            If SelRoll > 60 Then
                                teams(0).PlayCalled = 1
                            ElseIf SelRoll > 20 Then
                                teams(0).PlayCalled = 2
                            Else
                                teams(0).PlayCalled = 3
                            End If
                        End If
                    Else
                        'otherwise just randomly select a play
                        If SelRoll > 60 Then
                            teams(0).PlayCalled = 1
                        ElseIf SelRoll > 20 Then
                            teams(0).PlayCalled = 2
                        Else
                            teams(0).PlayCalled = 3
                        End If
                    End If

                End If

                ' A fresh roll picks the shooter slot. Plays 1 and 2 weight the slots by
                ' Rating_Scoring, and play 3 weights them by Rating_PrefPerim.
                RatTotal = 0
                SelRoll = Int(100 * Rnd()) + 1

                If teams(0).PlayCalled < 3 Then
                    For x = 1 To 5
                        RatArr(x) = courtPlayers(GameClock.Possession, x).Rating_Scoring
                        RatTotal = RatTotal + RatArr(x)
                    Next
                Else
                    For x = 1 To 5
                        RatArr(x) = courtPlayers(GameClock.Possession, x).Rating_PrefPerim
                        RatTotal = RatTotal + RatArr(x)
                    Next
                End If
                ' Forcing a zero total to 1 avoids dividing by zero. Every share is then 0, so the
                ' selection falls through to slot 5.
                If RatTotal = 0 Then RatTotal = 1
                For x = 1 To 5
                    ' Ratings 60, 50, 40, 30 and 20 (total 200) give shares of 30, 25, 20, 15 and
                    ' 10, with running sums of 30, 55, 75 and 90. A roll of 62 therefore picks
                    ' slot 3. Int truncation can leave the shares summing below 100, and any roll
                    ' above the fourth running sum goes to slot 5.
                    PercArr(x) = Int((RatArr(x) / RatTotal) * 100)
                Next
                If SelRoll <= PercArr(1) Then
                    teams(0).PlayerCalled(2) = 1
                ElseIf SelRoll <= PercArr(1) + PercArr(2) Then
                    teams(0).PlayerCalled(2) = 2
                ElseIf SelRoll <= PercArr(1) + PercArr(2) + PercArr(3) Then
                    teams(0).PlayerCalled(2) = 3
                ElseIf SelRoll <= PercArr(1) + PercArr(2) + PercArr(3) + PercArr(4) Then
                    teams(0).PlayerCalled(2) = 4
                Else
                    teams(0).PlayerCalled(2) = 5

                End If

                'determine receiver
                Dim y2 As Short
                ' The receiver is the slot with the highest Rating_Passing among the other four.
                ' Because the test is a strict >, a tie keeps the earlier slot. PlayerCalled(2)
                ' still holds a slot number at this point, which is why the conversion to PlayerID
                ' comes after this loop.
                Dim y2Val As Short
                y2 = 0
                y2Val = 0
                For x = 1 To 5
                    If courtPlayers(GameClock.Possession, x).Rating_Passing > y2 And x <> teams(0).PlayerCalled(2) Then
                        y2 = courtPlayers(GameClock.Possession, x).Rating_Passing
                        y2Val = x
                    End If
                Next
                ' Both picks are turned from slot numbers into PlayerIDs: PlayerCalled(1) is the
                ' receiver and PlayerCalled(2) is the shooter.
                teams(0).PlayerCalled(1) = courtPlayers(GameClock.Possession, y2Val).PlayerID
                teams(0).PlayerCalled(2) = courtPlayers(GameClock.Possession, teams(0).PlayerCalled(2)).PlayerID
            End If

            'if visitors called a timeout
            If VisitorControl = 0 Then      'Visiting Coach

                ' This block mirrors the home block, using teams(1) and ShootThreesBoxes(1), and
                ' runs whenever VisitorControl is 0, so both blocks can run in one call. Its play
                ' choice uses SelRoll as it stands. When the home block also ran, that value is
                ' the home team's shooter roll rather than a new roll.
                If GameClock.Possession = 0 Then
                    If GameClock.Minutes = 0 And GameClock.Seconds < 30 Then
                        If (GameClock.ScoreAway - GameClock.ScoreHome) = 3 Or ShootThreesBoxes(1).CheckState = CheckState.Checked Then
                            'if trailing by three, go for a three pointer every time
                            teams(1).PlayCalled = 3
                        ElseIf (GameClock.ScoreAway - GameClock.ScoreHome) = 2 Then
                            'if trailing by exactly 2, call both outside plays 50% of the time
                            If SelRoll > 50 Then
                                teams(1).PlayCalled = 1
                            Else
                                teams(1).PlayCalled = 2
                            End If
                        Else
                            If SelRoll > 60 Then
                                teams(1).PlayCalled = 1
                            ElseIf SelRoll > 20 Then
                                teams(1).PlayCalled = 2
                            Else
                                teams(1).PlayCalled = 3
                            End If
                        End If
                    Else 'otherwise just randomly select a play
                        If SelRoll > 60 Then
                            teams(1).PlayCalled = 1
                        ElseIf SelRoll > 20 Then
                            teams(1).PlayCalled = 2
                        Else
                            teams(1).PlayCalled = 3
                        End If
                    End If
                Else
                    If GameClock.Minutes = 0 And GameClock.Seconds < 30 Then
                        If (GameClock.ScoreHome - GameClock.ScoreAway) = 3 Or ShootThreesBoxes(1).CheckState = CheckState.Checked Then
                            'if trailing by three, go for a three pointer every time
                            teams(1).PlayCalled = 3
                        ElseIf (GameClock.ScoreHome - GameClock.ScoreAway) = 2 Then
                            'if trailing by exactly 2, call both outside plays 50% of the time
                            If SelRoll > 50 Then
                                teams(1).PlayCalled = 1
                            Else
                                teams(1).PlayCalled = 2
                            End If
                        Else
                            If SelRoll > 60 Then
                                teams(1).PlayCalled = 1
                            ElseIf SelRoll > 20 Then
                                teams(1).PlayCalled = 2
                            Else
                                teams(1).PlayCalled = 3
                            End If
                        End If
                    Else 'otherwise just randomly select a play
                        If SelRoll > 60 Then
                            teams(1).PlayCalled = 1
                        ElseIf SelRoll > 20 Then
                            teams(1).PlayCalled = 2
                        Else
                            teams(1).PlayCalled = 3
                        End If
                    End If
                End If
                RatTotal = 0
                ' A fresh roll is drawn for the visitors' shooter pick, weighted the same way as
                ' for home.
                SelRoll = Int(100 * Rnd()) + 1
                If teams(1).PlayCalled < 3 Then
                    For x = 1 To 5
                        RatArr(x) = courtPlayers(GameClock.Possession, x).Rating_Scoring
                        RatTotal = RatTotal + RatArr(x)
                    Next
                Else
                    For x = 1 To 5
                        RatArr(x) = courtPlayers(GameClock.Possession, x).Rating_PrefPerim
                        RatTotal = RatTotal + RatArr(x)
                    Next
                End If
                ' This is the same zero-total guard; with all shares at 0, slot 5 is chosen.
                If RatTotal = 0 Then RatTotal = 1
                For x = 1 To 5
                    PercArr(x) = Int((RatArr(x) / RatTotal) * 100)
                Next

                If SelRoll <= PercArr(1) Then
                    teams(1).PlayerCalled(2) = 1
                ElseIf SelRoll <= PercArr(1) + PercArr(2) Then
                    teams(1).PlayerCalled(2) = 2
                ElseIf SelRoll <= PercArr(1) + PercArr(2) + PercArr(3) Then
                    teams(1).PlayerCalled(2) = 3
                ElseIf SelRoll <= PercArr(1) + PercArr(2) + PercArr(3) + PercArr(4) Then
                    teams(1).PlayerCalled(2) = 4
                Else
                    teams(1).PlayerCalled(2) = 5

                End If

                'determine receiver
                Dim y2 As Short
                Dim y2Val As Short
                y2 = 0
                y2Val = 0
                For x = 1 To 5
                    ' The receiver is again the best passer other than the shooter slot, and ties
                    ' keep the earlier slot.
                    If courtPlayers(GameClock.Possession, x).Rating_Passing > y2 And x <> teams(1).PlayerCalled(2) Then
                        y2 = courtPlayers(GameClock.Possession, x).Rating_Passing
                        y2Val = x
                    End If
                Next
                teams(1).PlayerCalled(1) = courtPlayers(GameClock.Possession, y2Val).PlayerID
                teams(1).PlayerCalled(2) = courtPlayers(GameClock.Possession, teams(1).PlayerCalled(2)).PlayerID
            End If

        End If

        'reset the timeout flag
        TimeOutTeam = -1
        ' The flags are reset only after play selection, because that step reads TimeOutTeam. A
        ' later call made without setting TimeOutTeam again takes the media-timeout path.
        TimeOutFlag = False

    End Sub

    ''' <summary>
    ''' PercThresh is the percent chance that the pending assist credit in
    ''' GameClock.PotentialAssistBy is dropped, banded by the passer's Rating_Passing. playType 1
    ''' uses the higher table. playType is passed ByRef but is never changed.
    ''' </summary>
    Private Sub CheckPotentialAssist(ByRef playType As Short)
        'Determine if the potential assist by the ball handler on a drive play results in an assist
        Dim RndNumb As Short
        Dim PercThresh As Short

        'If play is designed for driving inside to a post player give a significant advantage
        If playType = 1 Then
            ' A passer rated 65 on play type 1 has a 25% chance of losing the assist. At 90 or
            ' above the threshold is 0, and since the roll is at least 1, the assist is never
            ' lost.
            Select Case courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).Rating_Passing
                Case Is >= 90
                    PercThresh = 0
                Case Is >= 80
                    PercThresh = 15
                Case Is >= 70
                    PercThresh = 20
                Case Is >= 60
                    PercThresh = 25
                Case Is >= 50
                    PercThresh = 30
                Case Is >= 40
                    PercThresh = 35
                Case Else
                    PercThresh = 40
            End Select
        Else        'play is designed for outside shooter post up player
            ' For any other play type the chances are lower: 80 or above never loses the assist,
            ' and a 65 passer has an 8% chance.
            Select Case courtPlayers(GameClock.Possession, GameClock.PotentialAssistBy).Rating_Passing
                Case Is >= 90
                    PercThresh = 0
                Case Is >= 80
                    PercThresh = 0
                Case Is >= 70
                    PercThresh = 4
                Case Is >= 60
                    PercThresh = 8
                Case Is >= 50
                    PercThresh = 13
                Case Is >= 40
                    PercThresh = 17
                Case Else
                    PercThresh = 26
            End Select
        End If

        'determine if the potential assist pops off
        RndNumb = Int((Rnd() * 100)) + 1
        ' A roll from 1 to 100 at or below the threshold clears the credit by setting
        ' PotentialAssistBy to 0.
        If RndNumb <= PercThresh Then
            GameClock.PotentialAssistBy = 0
        End If
    End Sub

    ''' <summary>
    ''' AdjustFatigue drains energy for the ten court players after each play and then restores
    ''' energy for every roster slot, clamping and applying the injury cap.
    ''' </summary>
    Private Sub AdjustFatigue()
        'this sub handles all shared changes to energy ratings for all players
        Dim x As Short
        Dim y As Short

        'adjust current energy for fatigue
        For x = 0 To 1
            ' In VB, And binds tighter than Or. This test is therefore true for the team with the
            ' ball, or for the defenders when DefensePressure is below 4. Defenders at pressure 4
            ' or higher use the Else branch and its larger multipliers.
            If x = GameClock.Possession Or x = GameClock.Defenders And CurrentPlay.DefensePressure < 4 Then
                For y = 1 To 5
                    ' Players with Rating_Scoring above 30 use smaller drain multipliers than
                    ' those at 30 or below.
                    If courtPlayers(x, y).Rating_Scoring > 30 Then
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            ' With energy 80 and endurance 75: 80×75/150000 = 0.04, 0.075 − 0.04 =
                            ' 0.035, ×9 = 0.315, and ×1.66 ≈ 0.52 for DefenseSet 6 to 9, or ×1.15
                            ' ≈ 0.36 otherwise. The loss shrinks as energy×endurance approaches
                            ' 11250 and becomes a gain above that.
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 1.66)
                        Else
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 1.15)
                        End If
                        ' Energy is floored at 0 after each drain.
                        If courtPlayers(x, y).Rating_CurrentEnergy < 0 Then courtPlayers(x, y).Rating_CurrentEnergy = 0
                    Else
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 1.92)
                        Else
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 1.41)
                        End If
                        If courtPlayers(x, y).Rating_CurrentEnergy < 0 Then courtPlayers(x, y).Rating_CurrentEnergy = 0
                    End If
                Next
            Else
                ' These are the heavier multipliers. For DefenseSet 6 to 9 they are 3.07 and 3.71;
                ' otherwise they are 1.54 and 1.92.
                For y = 1 To 5
                    If courtPlayers(x, y).Rating_Scoring > 30 Then
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 3.07)
                        Else
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 1.54)
                        End If
                        If courtPlayers(x, y).Rating_CurrentEnergy < 0 Then courtPlayers(x, y).Rating_CurrentEnergy = 0
                    Else
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 3.71)
                        Else
                            courtPlayers(x, y).Rating_CurrentEnergy = courtPlayers(x, y).Rating_CurrentEnergy - (9 * (0.075 - (courtPlayers(x, y).Rating_CurrentEnergy * courtPlayers(x, y).Rating_Endurance / 150000)) * 1.92)
                        End If
                        If courtPlayers(x, y).Rating_CurrentEnergy < 0 Then courtPlayers(x, y).Rating_CurrentEnergy = 0
                    End If
                Next
            End If
        Next

        'recover energy for the roster
        For x = 0 To 1
            ' Recovery runs over every roster slot, including players who are also on court,
            ' because the roster and court arrays are updated separately. With energy 50 and
            ' endurance 60: 50×60/150000 = 0.02, and (0.075 − 0.02)×9×2 ≈ 0.99 gained when Scoring
            ' is above 30.
            For y = 1 To teams(x).NumPlayers
                If rosterPlayers(x, y).Rating_Scoring > 30 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = rosterPlayers(x, y).Rating_CurrentEnergy + (9 * (0.075 - (rosterPlayers(x, y).Rating_CurrentEnergy * rosterPlayers(x, y).Rating_Endurance / 150000)) * 2)
                Else
                    rosterPlayers(x, y).Rating_CurrentEnergy = rosterPlayers(x, y).Rating_CurrentEnergy + (9 * (0.075 - (rosterPlayers(x, y).Rating_CurrentEnergy * rosterPlayers(x, y).Rating_Endurance / 150000)) * 1.2)
                End If

                ' Energy is clamped into the range 0 to 100.
                If rosterPlayers(x, y).Rating_CurrentEnergy > 100 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = 100
                ElseIf rosterPlayers(x, y).Rating_CurrentEnergy < 0 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = 0
                End If
            Next
        Next

        'account for condition cap on energy
        For x = 0 To 1
            For y = 1 To teams(x).NumPlayers
                ' Injured players are held at MaxHealth before the final clamp to the range 0 to
                ' 100.
                If rosterPlayers(x, y).InjuryID > 0 Then
                    If rosterPlayers(x, y).Rating_CurrentEnergy > rosterPlayers(x, y).Rating_MaxHealth Then rosterPlayers(x, y).Rating_CurrentEnergy = rosterPlayers(x, y).Rating_MaxHealth
                End If
                If rosterPlayers(x, y).Rating_CurrentEnergy > 100 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = 100
                ElseIf rosterPlayers(x, y).Rating_CurrentEnergy < 0 Then
                    rosterPlayers(x, y).Rating_CurrentEnergy = 0
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' changeType selects how CurrentPlay's OffenseSet, PlayStage and PlayVersion move. Any
    ''' changeType other than 1 to 7 leaves all three unchanged.
    ''' </summary>
    Private Sub UpdatePlayCaller(ByVal changeType As Short)
        'this sub controls all changes to the playcalling variables

        If changeType = 1 Then
            ' Type 1 sets OffenseSet to 0 and puts the play at stage 1; type 7 below does the
            ' same.
            CurrentPlay.OffenseSet = 0
            CurrentPlay.PlayStage = 1
        ElseIf changeType = 2 Then

            CurrentPlay.PlayStage = 1

            ' Type 2 returns to stage 1 and swaps versions within the pairs 1↔2 and 3↔4. Any other
            ' version value is left as it is.
            If CurrentPlay.PlayVersion = 1 Then
                CurrentPlay.PlayVersion = 2
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayVersion = 1

                'mix version added 4/12/06 to help combat reversions to first play
                'only after a foul, especially inbounds fouls.
            ElseIf CurrentPlay.PlayVersion = 3 Then
                CurrentPlay.PlayVersion = 4
            ElseIf CurrentPlay.PlayVersion = 4 Then
                CurrentPlay.PlayVersion = 3
            End If

        ElseIf changeType = 3 Then
            ' Type 3 swaps versions 1 and 2 and moves to stage 2. Versions 3, 4 or anything else
            ' instead set OffenseSet to 0 at stage 1.
            If CurrentPlay.PlayVersion = 1 Then
                CurrentPlay.PlayStage = 2
                CurrentPlay.PlayVersion = 2
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayStage = 2
                CurrentPlay.PlayVersion = 1
            Else
                CurrentPlay.OffenseSet = 0
                CurrentPlay.PlayStage = 1
            End If

        ElseIf changeType = 4 Then

            ' Type 4 cycles the version 1→2→3→4→1 while the stage alternates 1, 2, 1, 2. For
            ' example, version 2 becomes version 3 at stage 2.
            If CurrentPlay.PlayVersion = 1 Then
                CurrentPlay.PlayStage = 1
                CurrentPlay.PlayVersion = 2
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayStage = 2
                CurrentPlay.PlayVersion = 3
            ElseIf CurrentPlay.PlayVersion = 3 Then
                CurrentPlay.PlayStage = 1
                CurrentPlay.PlayVersion = 4
            ElseIf CurrentPlay.PlayVersion = 4 Then
                CurrentPlay.PlayStage = 2
                CurrentPlay.PlayVersion = 1
            End If

        ElseIf changeType = 5 Then
            ' Type 5 keeps version 1 or 2 and returns to stage 1. Any other version sets
            ' OffenseSet to 0.
            If CurrentPlay.PlayVersion = 1 Then
                CurrentPlay.PlayStage = 1
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayStage = 1
            Else
                CurrentPlay.OffenseSet = 0
                CurrentPlay.PlayStage = 1
            End If


        ElseIf changeType = 6 Then     'reset to a random version of play (1 to 4)
            CurrentPlay.PlayStage = 1
            Dim newVersion As Short
            ' This draws a version from 1 to 4; OffenseSet is left unchanged.
            newVersion = Int(4 * Rnd()) + 1
            CurrentPlay.PlayVersion = newVersion

        ElseIf changeType = 7 Then     'reset to zero (rare usage)
            ' Type 7 sets OffenseSet to 0 and returns to stage 1, the same as type 1.
            CurrentPlay.OffenseSet = 0
            CurrentPlay.PlayStage = 1
        End If


    End Sub

    ''' <summary>
    ''' ShowHalftime fills the halftime view, then runs the shared DisplayConclusion step, and only
    ''' then shows the form.
    ''' </summary>
    Public Sub ShowHalftime()
        'Do We Show the halftime screen here
        frmPostGame.DisplayHalf()
        DisplayConclusion()
        frmPostGame.Visible = True
    End Sub

    ''' <summary>
    ''' ShowPostGame follows the same order as halftime, but uses DisplayEnd for the final view.
    ''' </summary>
    Public Sub ShowPostGame()
        'Do we need to init the final screen once the game is final
        frmPostGame.DisplayEnd()
        DisplayConclusion()
        frmPostGame.Visible = True

    End Sub


End Class
