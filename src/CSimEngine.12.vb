' Handles timeouts, assist credit, per-tick energy and play-stage transitions, all through the
' shared GameStatus, CurrentPlay, OnCourt and GamePlayers state. AddTimeOuts reads TimeOutTeam (-1
' media, 0 home, 1 visitor), and TimeOutLength for team timeouts. It adjusts momentum and
' remaining timeouts, copies on-court records back into the roster arrays, restores energy, may
' pick plays for computer-controlled teams, and ends by resetting TimeOutTeam and TimeOutFlag.
' CheckAssist can void a pending assist by clearing GameStatus.PotentialAssistBy. ChangeEnergy
' drains the on-court records and separately recovers every roster record. In this file the only
' copy between the two is the refresh in AddTimeOuts. HandleTransition rewrites only CurrentPlay's
' OffenseSet, PlayStage and PlayVersion according to a subtype code.
Option Strict Off
Option Explicit On

Imports System.Math
Partial Public Class CSimEngine

	'Code to control the Time Outs
    Private Sub AddTimeOuts()

        Dim i As Short
        Dim j As Short
        Dim k As Short
        ' Slots 1 to 5 of TOPlayerArray hold a weight for each on-court position, and slot 0 holds
        ' their sum. TOPlayerCatch(1 to 5) holds each position's truncated percentage share of
        ' that sum.
        Dim TOPlayerArray(5) As Short
        Dim TOPlayerCatch(5) As Short

        ' Set on every path, media timeouts included, before any branch runs.
        GameStatus.IsNewPossession = True

        ''Determine if it's a Real Timeout (not a MediaTimeOut (when TimeOutTeam = -1))
        If TimeOutTeam = -1 Then
            ' A media timeout pulls momentum toward zero but never clamps it. Negative values gain
            ' 4, so -2 becomes 2. Positive values lose 3 in a tournament and 2 otherwise, so 5
            ' becomes 3 outside a tournament.
            If GameStatus.Momentum < 0 Then
                GameStatus.Momentum = GameStatus.Momentum + 4
            ElseIf GameStatus.Momentum > 0 Then
                If Tournament Then
                    GameStatus.Momentum = GameStatus.Momentum - 3
                Else
                    GameStatus.Momentum = GameStatus.Momentum - 2
                End If
            End If

            GameLog.WriteLine("*** Media Timeout ***")

            GameStatus.IsDeadball = True
            ' Each team branch ends in a jump to bypass, so at most one branch runs. A TimeOutTeam
            ' outside -1 to 1 skips all three branches.
            GoTo bypass
        End If

        'If TimeOutTeam = 0, then its the home team that's calling the timeout
        If TimeOutTeam = 0 Then
            MediaTOClock = 0
            ' Only a length of exactly 60 uses a full timeout; any other length uses a 30-second
            ' one.
            If TimeOutLength = 60 Then
                GameStatus.HomeFullTimeOuts = GameStatus.HomeFullTimeOuts - 1
            Else
                GameStatus.Home30sTimeOuts = GameStatus.Home30sTimeOuts - 1
            End If

            ' A home timeout only raises negative momentum, by 7 for a 60-second timeout or 3
            ' otherwise. The result is then capped at 0. For example, -10 with a full timeout
            ' becomes -3, while -2 becomes 5 and is clamped to 0. Momentum that was already
            ' positive is set straight to 0.
            If GameStatus.Momentum < 0 Then
                If TimeOutLength = 60 Then
                    GameStatus.Momentum = GameStatus.Momentum + 7
                Else
                    GameStatus.Momentum = GameStatus.Momentum + 3
                End If
            End If
            If GameStatus.Momentum > 0 Then
                GameStatus.Momentum = 0
            End If

            GameLog.WriteLine(TimeOutLength & " second timeout called by " & GameTeams(0).SchoolName & ".")
            GameStatus.IsDeadball = True
            GoTo bypass
        End If

        'If TimeOutTeam = 1, then its the visitor that's calling the timeout
        If TimeOutTeam = 1 Then
            AdvancedClock = 0
            If TimeOutLength = 60 Then
                GameStatus.AwayFullTimeOuts = GameStatus.AwayFullTimeOuts - 1
            Else
                GameStatus.Away30sTimeOuts = GameStatus.Away30sTimeOuts - 1
            End If
            ' This mirrors the home branch. Positive momentum drops by 6 or 3 in a tournament and
            ' by 5 or 2 otherwise, and any negative result is raised to 0. For example, 4 with a
            ' tournament full timeout gives -2, which becomes 0.
            If GameStatus.Momentum > 0 Then
                If Tournament Then
                    If TimeOutLength = 60 Then
                        GameStatus.Momentum = GameStatus.Momentum - 6
                    Else
                        GameStatus.Momentum = GameStatus.Momentum - 3
                    End If
                Else
                    If TimeOutLength = 60 Then
                        GameStatus.Momentum = GameStatus.Momentum - 5
                    Else
                        GameStatus.Momentum = GameStatus.Momentum - 2
                    End If
                End If
            End If

            If GameStatus.Momentum < 0 Then
                GameStatus.Momentum = 0
            End If

            GameLog.WriteLine(TimeOutLength & " second timeout called by " & GameTeams(1).SchoolName & ".")
            GameStatus.IsDeadball = True
            GoTo bypass
        End If

' Every TimeOutTeam value reaches this point, so the sync, energy and reset steps below run for
' media and team timeouts alike.
bypass:

        'Because substitutions may have been made after one team called a TimeOut,
        'Loop through and refresh the current players that match a starter
        For i = 0 To 1
            ' Players are matched by PlayerID, and the matching roster slot receives a copy of the
            ' on-court record and stats. Roster players not on court keep their values. This must
            ' run before the roster recovery loop so that loop starts from the energy the player
            ' actually has on court.
            For j = 1 To GameTeams(i).NumPlayers
                For k = 1 To 5
                    If GamePlayers(i, j).PlayerID = OnCourt(i, k).PlayerID Then
                        GamePlayers(i, j) = OnCourt(i, k)
                        GamePlayerStats(i, j) = OnCourtStats(i, k)
                    End If
                Next k
            Next j
        Next i

        'Recover some Energy during the timeout
        For i = 0 To 1
            For j = 1 To 5
                ' Recovery is 3% truncated by Int, so 80 becomes Int(82.4) = 82. Any energy below
                ' 34 gains nothing, because Int(33 * 1.03) = Int(33.99) = 33. The result is capped
                ' at Rating_MaxHealth for every on-court player, injured or not.
                OnCourt(i, j).Rating_CurrentEnergy = Int(OnCourt(i, j).Rating_CurrentEnergy * 1.03)
                If OnCourt(i, j).Rating_CurrentEnergy > OnCourt(i, j).Rating_MaxHealth Then
                    OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_MaxHealth
                End If
            Next j
        Next i
        For i = 0 To 1
            For j = 1 To GameTeams(i).NumPlayers
                ' The same 3% recovery and MaxHealth cap are applied to the roster copies. For
                ' on-court players these copies were just refreshed, so the roster and on-court
                ' copies end with the same value.
                GamePlayers(i, j).Rating_CurrentEnergy = Int(GamePlayers(i, j).Rating_CurrentEnergy * 1.03)
                If GamePlayers(i, j).Rating_CurrentEnergy > GamePlayers(i, j).Rating_MaxHealth Then
                    GamePlayers(i, j).Rating_CurrentEnergy = GamePlayers(i, j).Rating_MaxHealth
                End If
            Next j
        Next i

        For i = 0 To 1
            For j = 1 To 5
                ' The injured cap repeats the MaxHealth cap already applied above. The 0 to 100
                ' clamp that follows touches GamePlayers slots 1 to 5, which are roster positions,
                ' not the on-court lineup.
                If OnCourt(i, j).InjuryID > 0 Then
                    If OnCourt(i, j).Rating_CurrentEnergy > OnCourt(i, j).Rating_MaxHealth Then
                        OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_MaxHealth
                    End If
                End If
                If GamePlayers(i, j).Rating_CurrentEnergy > 100 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = 100
                ElseIf GamePlayers(i, j).Rating_CurrentEnergy < 0 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = 0
                End If
            Next j
        Next i

        For i = 0 To 1
            For j = 1 To GameTeams(i).NumPlayers
                ' Injured roster players are held to their Rating_MaxHealth after the recovery
                ' step.
                If GamePlayers(i, j).InjuryID > 0 Then
                    If GamePlayers(i, j).Rating_CurrentEnergy > GamePlayers(i, j).Rating_MaxHealth Then
                        GamePlayers(i, j).Rating_CurrentEnergy = GamePlayers(i, j).Rating_MaxHealth
                    End If
                End If
            Next j
        Next i

        'After a team's timeout without a foul on the play, set the play calls of the computer-controlled teams
        If TimeOutTeam >= 0 And Not GameStatus.FoulOnPlay Then
            Dim PlayCallingRandomNumber As Short
            Dim TOBestPasser As Short
            Dim TOBestPasserChoice As Short
            ' The roll is 1 to 100. It picks the home play here, and it is reused for the visitor
            ' play if the home branch does not run.
            PlayCallingRandomNumber = Int(Rnd() * 100) + 1
            If HomeControl = 0 Then
                'Set Shoot A Three auto-call
                If GameStatus.Possession = 0 Then

                    ' In the last 30 seconds with Minutes at 0, play 3 is forced when ShootThrees
                    ' is 1 or ScoreAway - ScoreHome is exactly 3. The difference is taken from
                    ' team 0's side when Possession is 0, and is reversed in the Possession-1
                    ' branch below. Both branches set GameTeams(0).PlayCalled regardless of who
                    ' has the ball.
                    If GameStatus.Minutes = 0 And GameStatus.Seconds < 30 Then
                        If GameStatus.ScoreAway - GameStatus.ScoreHome = 3 Or GameTeams(0).ShootThrees = 1 Then
                            GameTeams(0).PlayCalled = 3
                        ElseIf GameStatus.ScoreAway - GameStatus.ScoreHome = 2 Then
                            ' A difference of exactly 2 splits evenly: rolls 51 to 100 give play
                            ' 1, and rolls 1 to 50 give play 2.
                            If PlayCallingRandomNumber > 50 Then
                                GameTeams(0).PlayCalled = 1
                            Else
                                GameTeams(0).PlayCalled = 2
                            End If
                        Else
                            ' The default split is 40% play 1 (rolls 61 to 100), 40% play 2 (rolls
                            ' 21 to 60) and 20% play 3 (rolls 1 to 20).
                            If PlayCallingRandomNumber > 60 Then
                                GameTeams(0).PlayCalled = 1
                            ElseIf PlayCallingRandomNumber > 20 Then
                                GameTeams(0).PlayCalled = 2
                            Else
                                GameTeams(0).PlayCalled = 3
                            End If
                        End If
                    Else
                        ' The same 40/40/20 split applies whenever the clock is not inside the
                        ' final 30 seconds.
                        If PlayCallingRandomNumber > 60 Then
                            GameTeams(0).PlayCalled = 1
                        ElseIf PlayCallingRandomNumber > 20 Then
                            GameTeams(0).PlayCalled = 2
                        Else
                            GameTeams(0).PlayCalled = 3
                        End If
                    End If
                Else
                    ' This mirrors the Possession-0 logic with the score difference reversed, so
                    ' the trigger becomes ScoreHome - ScoreAway equal to 3 or 2.
                    If GameStatus.Minutes = 0 And GameStatus.Seconds < 30 Then
                        If GameStatus.ScoreHome - GameStatus.ScoreAway = 3 Or GameTeams(0).ShootThrees = 1 Then
                            GameTeams(0).PlayCalled = 3
                        ElseIf GameStatus.ScoreHome - GameStatus.ScoreAway = 2 Then
                            If PlayCallingRandomNumber > 50 Then
                                GameTeams(0).PlayCalled = 1
                            Else
                                GameTeams(0).PlayCalled = 2
                            End If
                        Else
                            If PlayCallingRandomNumber > 60 Then
                                GameTeams(0).PlayCalled = 1
                            ElseIf PlayCallingRandomNumber > 20 Then
                                GameTeams(0).PlayCalled = 2
                            Else
                                GameTeams(0).PlayCalled = 3
                            End If
                        End If
                    Else
                        If PlayCallingRandomNumber > 60 Then
                            GameTeams(0).PlayCalled = 1
                        ElseIf PlayCallingRandomNumber > 20 Then
                            GameTeams(0).PlayCalled = 2
                        Else
                            GameTeams(0).PlayCalled = 3
                        End If
                    End If
                End If

                'Set the PlayerCalled
                TOPlayerArray(0) = 0
                ' A fresh roll picks the featured player. This overwrites the value the visitor
                ' branch below would otherwise reuse for its play call.
                PlayCallingRandomNumber = Int(Rnd() * 100) + 1
                ' Plays 1 and 2 weight players by Rating_Scoring, and play 3 by Rating_PrefPerim.
                ' The weights come from the team that currently has possession, not necessarily
                ' team 0.
                If GameTeams(0).PlayCalled < 3 Then
                    For j = 1 To 5
                        TOPlayerArray(j) = OnCourt(GameStatus.Possession, j).Rating_Scoring
                        TOPlayerArray(0) = TOPlayerArray(0) + TOPlayerArray(j)
                    Next j
                Else
                    For j = 1 To 5
                        TOPlayerArray(j) = OnCourt(GameStatus.Possession, j).Rating_PrefPerim
                        TOPlayerArray(0) = TOPlayerArray(0) + TOPlayerArray(j)
                    Next j
                End If
                ' This prevents division by zero when all five weights are 0. Every share is then
                ' 0, so any roll falls through to position 5.
                If TOPlayerArray(0) = 0 Then
                    TOPlayerArray(0) = 1
                End If
                For j = 1 To 5
                    ' Shares are truncated percentages. Weights 50, 30, 10, 5, 5 give shares 50,
                    ' 30, 10, 5, 5, and a roll of 85 passes the running totals 50 and 80 but not
                    ' 90, so position 3 is chosen. Truncation can leave the shares summing below
                    ' 100, and the leftover rolls go to position 5.
                    TOPlayerCatch(j) = Int(TOPlayerArray(j) / TOPlayerArray(0) * 100)
                Next j

                If PlayCallingRandomNumber <= TOPlayerCatch(1) Then
                    ' PlayerCalled(2) briefly holds a position from 1 to 5. The passer search
                    ' compares against this position, and only afterwards is it replaced by a
                    ' PlayerID.
                    GameTeams(0).PlayerCalled(2) = 1
                ElseIf PlayCallingRandomNumber <= TOPlayerCatch(1) + TOPlayerCatch(2) Then
                    GameTeams(0).PlayerCalled(2) = 2
                ElseIf PlayCallingRandomNumber <= TOPlayerCatch(1) + TOPlayerCatch(2) + TOPlayerCatch(3) Then
                    GameTeams(0).PlayerCalled(2) = 3
                ElseIf PlayCallingRandomNumber <= TOPlayerCatch(1) + TOPlayerCatch(2) + TOPlayerCatch(3) + TOPlayerCatch(4) Then
                    GameTeams(0).PlayerCalled(2) = 4
                Else
                    GameTeams(0).PlayerCalled(2) = 5
                End If

                'Find the best passer other than the called player
                TOBestPasser = 0
                ' The search uses a strict greater-than, so ties keep the lower position. The
                ' featured position is skipped, so the passer is always someone else when any
                ' other player has a Rating_Passing above 0.
                TOBestPasserChoice = 0
                For j = 1 To 5
                    If OnCourt(GameStatus.Possession, j).Rating_Passing > TOBestPasser And j <> GameTeams(0).PlayerCalled(2) Then
                        TOBestPasser = OnCourt(GameStatus.Possession, j).Rating_Passing
                        TOBestPasserChoice = j
                    End If
                Next j
                ' PlayerCalled(1) stores the passer's PlayerID, read from the possession team's
                ' lineup.
                GameTeams(0).PlayerCalled(1) = OnCourt(GameStatus.Possession, TOBestPasserChoice).PlayerID

                ' This conversion must come after the passer loop, because that loop compares j
                ' against the position number still held here.
                GameTeams(0).PlayerCalled(2) = OnCourt(GameStatus.Possession, GameTeams(0).PlayerCalled(2)).PlayerID

            End If
            ' The visitor branch mirrors the home branch but writes GameTeams(1). Its play-call
            ' roll is whatever PlayCallingRandomNumber last held: the player-selection roll when
            ' the home branch ran, or the value from the top roll otherwise.
            If VisitorControl = 0 Then
                'Set the PlayCalled

                'Set Shoot A Three auto-call
                If GameStatus.Possession = 0 Then
                    If GameStatus.Minutes = 0 And GameStatus.Seconds < 30 Then
                        If GameStatus.ScoreAway - GameStatus.ScoreHome = 3 Or GameTeams(1).ShootThrees = 1 Then
                            GameTeams(1).PlayCalled = 3
                        ElseIf GameStatus.ScoreAway - GameStatus.ScoreHome = 2 Then
                            If PlayCallingRandomNumber > 50 Then
                                GameTeams(1).PlayCalled = 1
                            Else
                                GameTeams(1).PlayCalled = 2
                            End If
                        Else
                            If PlayCallingRandomNumber > 60 Then
                                GameTeams(1).PlayCalled = 1
                            ElseIf PlayCallingRandomNumber > 20 Then
                                GameTeams(1).PlayCalled = 2
                            Else
                                GameTeams(1).PlayCalled = 3
                            End If
                        End If
                    Else
                        If PlayCallingRandomNumber > 60 Then
                            GameTeams(1).PlayCalled = 1
                        ElseIf PlayCallingRandomNumber > 20 Then
                            GameTeams(1).PlayCalled = 2
                        Else
                            GameTeams(1).PlayCalled = 3
                        End If
                    End If
                Else
                    If GameStatus.Minutes = 0 And GameStatus.Seconds < 30 Then
                        If GameStatus.ScoreHome - GameStatus.ScoreAway = 3 Or GameTeams(1).ShootThrees = 1 Then
                            GameTeams(1).PlayCalled = 3
                        ElseIf GameStatus.ScoreHome - GameStatus.ScoreAway = 2 Then
                            If PlayCallingRandomNumber > 50 Then
                                GameTeams(1).PlayCalled = 1
                            Else
                                GameTeams(1).PlayCalled = 2
                            End If
                        Else
                            If PlayCallingRandomNumber > 60 Then
                                GameTeams(1).PlayCalled = 1
                            ElseIf PlayCallingRandomNumber > 20 Then
                                GameTeams(1).PlayCalled = 2
                            Else
                                GameTeams(1).PlayCalled = 3
                            End If
                        End If
                    Else
                        If PlayCallingRandomNumber > 60 Then
                            GameTeams(1).PlayCalled = 1
                        ElseIf PlayCallingRandomNumber > 20 Then
                            GameTeams(1).PlayCalled = 2
                        Else
                            GameTeams(1).PlayCalled = 3
                        End If
                    End If
                End If

                'Set the PlayerCalled
                TOPlayerArray(0) = 0
                ' A fresh roll weights the possession team's on-court players for the visitor's
                ' featured player, exactly as in the home branch.
                PlayCallingRandomNumber = Int(Rnd() * 100) + 1
                If GameTeams(1).PlayCalled < 3 Then
                    For j = 1 To 5
                        TOPlayerArray(j) = OnCourt(GameStatus.Possession, j).Rating_Scoring
                        TOPlayerArray(0) = TOPlayerArray(0) + TOPlayerArray(j)
                    Next j
                Else
                    For j = 1 To 5
                        TOPlayerArray(j) = OnCourt(GameStatus.Possession, j).Rating_PrefPerim
                        TOPlayerArray(0) = TOPlayerArray(0) + TOPlayerArray(j)
                    Next j
                End If
                ' This applies the same zero-sum guard as the home branch, so all shares become 0
                ' and position 5 is chosen.
                If TOPlayerArray(0) = 0 Then
                    TOPlayerArray(0) = 1
                End If
                For j = 1 To 5
                    TOPlayerCatch(j) = Int(TOPlayerArray(j) / TOPlayerArray(0) * 100)
                Next j

                If PlayCallingRandomNumber <= TOPlayerCatch(1) Then
                    GameTeams(1).PlayerCalled(2) = 1
                ElseIf PlayCallingRandomNumber <= TOPlayerCatch(1) + TOPlayerCatch(2) Then
                    GameTeams(1).PlayerCalled(2) = 2
                ElseIf PlayCallingRandomNumber <= TOPlayerCatch(1) + TOPlayerCatch(2) + TOPlayerCatch(3) Then
                    GameTeams(1).PlayerCalled(2) = 3
                ElseIf PlayCallingRandomNumber <= TOPlayerCatch(1) + TOPlayerCatch(2) + TOPlayerCatch(3) + TOPlayerCatch(4) Then
                    GameTeams(1).PlayerCalled(2) = 4
                Else
                    GameTeams(1).PlayerCalled(2) = 5
                End If

                'Find the best passer other than the called player
                TOBestPasser = 0
                ' This uses the same tie-keeping, featured-player-excluding passer search as the
                ' home branch.
                TOBestPasserChoice = 0
                For j = 1 To 5
                    If OnCourt(GameStatus.Possession, j).Rating_Passing > TOBestPasser And j <> GameTeams(1).PlayerCalled(2) Then
                        TOBestPasser = OnCourt(GameStatus.Possession, j).Rating_Passing
                        TOBestPasserChoice = j
                    End If
                Next j
                GameTeams(1).PlayerCalled(1) = OnCourt(GameStatus.Possession, TOBestPasserChoice).PlayerID

                ' As in the home branch, the position is turned into a PlayerID only after the
                ' passer search has used it.
                GameTeams(1).PlayerCalled(2) = OnCourt(GameStatus.Possession, GameTeams(1).PlayerCalled(2)).PlayerID
            End If
        End If

        'Make sure TimeOutTeam is reset to -1, and
        'TimeOutFlag is reset
        TimeOutTeam = -1
        TimeOutFlag = False

    End Sub

    ''' <summary>
    ''' A higher passer rating makes it less likely that the pending assist is voided. The passer is
    ''' read from OnCourt at position GameStatus.PotentialAssistBy of the possession team, so the
    ''' caller must have set that position first. If the 1 to 100 roll is at or below AssistChance,
    ''' the assist is cleared to 0. For example, Rating_Passing 65 gives a 25% clear chance when
    ''' shotresult is 1 and 8% otherwise.
    ''' </summary>
    Private Sub CheckAssist(ByVal shotresult As Short)

        Dim AssistChance As Short
        Dim Result As Short

        If shotresult = 1 Then

            ' When shotresult is 1, the chance steps down from 40% (below 40 passing) to 15% (80
            ' to 89). Passers rated 90 or higher never lose the assist.
            If OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 90 Then
                AssistChance = 0
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 80 Then
                AssistChance = 15
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 70 Then
                AssistChance = 20
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 60 Then
                AssistChance = 25
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 50 Then
                AssistChance = 30
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 40 Then
                AssistChance = 35
            Else
                AssistChance = 40
            End If

        Else

            ' Every other shotresult value uses a gentler table, from 26% down to 4%. Passers
            ' rated 80 or higher keep the assist.
            If OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 90 Then
                AssistChance = 0
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 80 Then
                AssistChance = 0
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 70 Then
                AssistChance = 4
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 60 Then
                AssistChance = 8
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 50 Then
                AssistChance = 13
            ElseIf OnCourt(GameStatus.Possession, GameStatus.PotentialAssistBy).Rating_Passing >= 40 Then
                AssistChance = 17
            Else
                AssistChance = 26
            End If

        End If

        'Roll the dice
        Result = Int(Rnd() * 100) + 1

        'If the roll was within range set = to 0
        If Result <= AssistChance Then
            GameStatus.PotentialAssistBy = 0
        End If

    End Sub

    ''' <summary>
    ''' Each on-court player loses (0.075 - E * Endurance / 150000) * 9 * factor, where E is current
    ''' energy. With E 100 and Endurance 50 the bracket is 0.075 - 0.0333 = 0.0417, so the base loss
    ''' is 0.375 before the factor. If E * Endurance exceeds 11250, the bracket is negative and the
    ''' subtraction raises energy instead. This loop never caps OnCourt energy at the top.
    ''' </summary>
    Private Sub ChangeEnergy()

        'This code will increase or decrease the energy of an on-court player constantly
        Dim i As Short
        Dim j As Short

        'First Loop to Decrease Energy for Starters
        For i = 0 To 1
            ' The lighter factors apply to the possession team, and to the defending team when
            ' CurrentPlay.DefensePressure is below 4. A defending team at pressure 4 or higher
            ' takes the heavier factors in the Else branch.
            If GameStatus.Possession = i Or (GameStatus.Defenders = i And CurrentPlay.DefensePressure < 4) Then
                'If the Team has possession, check the stamina of each player to deplete energy accordingly
                For j = 1 To 5
                    ' Within the lighter set, players with Rating_Scoring above 30 use 1.66 when
                    ' CurrentPlay.DefenseSet is 6 to 9 and 1.15 otherwise. Other players use 1.92
                    ' or 1.41. In the earlier example, 0.375 * 1.15 is about 0.43 per call.
                    If OnCourt(i, j).Rating_Scoring > 30 Then
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 1.66)
                        Else
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 1.15)
                        End If
                        If OnCourt(i, j).Rating_CurrentEnergy < 0 Then
                            OnCourt(i, j).Rating_CurrentEnergy = 0
                        End If
                    Else
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 1.92)
                        Else
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 1.41)
                        End If
                        If OnCourt(i, j).Rating_CurrentEnergy < 0 Then
                            OnCourt(i, j).Rating_CurrentEnergy = 0
                        End If
                    End If
                Next j
            Else
                For j = 1 To 5
                    ' The heavier set roughly doubles the DefenseSet 6 to 9 cost: 3.07 and 3.71
                    ' against 1.66 and 1.92. Outside that range it uses 1.54 or 1.92. A lower
                    ' floor of 0 still applies.
                    If OnCourt(i, j).Rating_Scoring > 30 Then
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 3.07)
                        Else
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 1.54)
                        End If
                        If OnCourt(i, j).Rating_CurrentEnergy < 0 Then
                            OnCourt(i, j).Rating_CurrentEnergy = 0
                        End If
                    Else
                        If CurrentPlay.DefenseSet >= 6 And CurrentPlay.DefenseSet <= 9 Then
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 3.71)
                        Else
                            OnCourt(i, j).Rating_CurrentEnergy = OnCourt(i, j).Rating_CurrentEnergy - ((0.075 - (OnCourt(i, j).Rating_CurrentEnergy * OnCourt(i, j).Rating_Endurance / 150000)) * 9 * 1.92)
                        End If
                        If OnCourt(i, j).Rating_CurrentEnergy < 0 Then
                            OnCourt(i, j).Rating_CurrentEnergy = 0
                        End If
                    End If
                Next j
            End If
        Next i

        'This Loop increases the Energy of the current players
        For i = 0 To 1
            ' Every roster record recovers, including the roster copies of players currently on
            ' court. Recovery adds the same bracket times 9 times 2, or times 1.2 when
            ' Rating_Scoring is 30 or less. With E 50 and Endurance 50 the bracket is about
            ' 0.0583, so E rises by about 1.05. Gains shrink as E grows and reverse once E *
            ' Endurance passes 11250, so energy settles near 11250 / Endurance, capped at 100.
            For j = 1 To GameTeams(i).NumPlayers
                If GamePlayers(i, j).Rating_Scoring > 30 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = GamePlayers(i, j).Rating_CurrentEnergy + ((0.075 - (GamePlayers(i, j).Rating_CurrentEnergy * GamePlayers(i, j).Rating_Endurance / 150000)) * 9 * 2)
                Else
                    GamePlayers(i, j).Rating_CurrentEnergy = GamePlayers(i, j).Rating_CurrentEnergy + ((0.075 - (GamePlayers(i, j).Rating_CurrentEnergy * GamePlayers(i, j).Rating_Endurance / 150000)) * 9 * 1.2)
                End If
                If GamePlayers(i, j).Rating_CurrentEnergy > 100 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = 100
                ElseIf GamePlayers(i, j).Rating_CurrentEnergy < 0 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = 0
                End If
            Next j
        Next i

        'This keeps the Energy of the current players within its limits
        For i = 0 To 1
            For j = 1 To GameTeams(i).NumPlayers
                'Force Injured Players to not exceed their max Health
                If GamePlayers(i, j).InjuryID > 0 Then
                    If GamePlayers(i, j).Rating_CurrentEnergy > GamePlayers(i, j).Rating_MaxHealth Then
                        GamePlayers(i, j).Rating_CurrentEnergy = GamePlayers(i, j).Rating_MaxHealth
                    End If
                End If
                If GamePlayers(i, j).Rating_CurrentEnergy > 100 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = 100
                ElseIf GamePlayers(i, j).Rating_CurrentEnergy < 0 Then
                    GamePlayers(i, j).Rating_CurrentEnergy = 0
                End If
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Only CurrentPlay's OffenseSet, PlayStage and PlayVersion change, and only for subtypes 1 to
    ''' 7. Any other subtype leaves CurrentPlay untouched. Subtypes 1 and 7 have identical effects:
    ''' the offense set is cleared and the play restarts at stage 1.
    ''' </summary>
    Private Sub HandleTransition(ByVal subtype As Short)

        If subtype = 1 Then

            'This is code if the Possession team got the ball moving on a path to automatic offense
            CurrentPlay.OffenseSet = 0
            CurrentPlay.PlayStage = 1

        ElseIf subtype = 2 Then

            'This is code for an Offensive Rebound variant
            CurrentPlay.PlayStage = 1
            ' The offensive-rebound variant stays at stage 1 and swaps versions within pairs, 1
            ' with 2 and 3 with 4. Versions outside 1 to 4 are left as they are.
            If CurrentPlay.PlayVersion = 1 Then
                CurrentPlay.PlayVersion = 2
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayVersion = 1
            ElseIf CurrentPlay.PlayVersion = 3 Then
                CurrentPlay.PlayVersion = 4
            ElseIf CurrentPlay.PlayVersion = 4 Then
                CurrentPlay.PlayVersion = 3
            End If

        ElseIf subtype = 3 Then

            'This is code for a missed shot followed by a malfunction
            If CurrentPlay.PlayVersion = 1 Then
                ' Versions 1 and 2 swap and jump to stage 2. Any other version clears the offense
                ' set and restarts at stage 1.
                CurrentPlay.PlayStage = 2
                CurrentPlay.PlayVersion = 2
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayStage = 2
                CurrentPlay.PlayVersion = 1
            Else
                CurrentPlay.OffenseSet = 0
                CurrentPlay.PlayStage = 1
            End If

        ElseIf subtype = 4 Then

            'This is code for an immediate foul call
            If CurrentPlay.PlayVersion = 1 Then
                ' A foul call cycles the version 1 → 2 → 3 → 4 → 1, with the new stage alternating
                ' between 1 and 2. For example, version 2 becomes version 3 at stage 2.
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

        ElseIf subtype = 5 Then
            'This is code for a steal
            If CurrentPlay.PlayVersion = 1 Then
                ' On a steal, versions 1 and 2 keep their version and drop back to stage 1. Any
                ' other version clears the offense set.
                CurrentPlay.PlayStage = 1
            ElseIf CurrentPlay.PlayVersion = 2 Then
                CurrentPlay.PlayStage = 1
            Else
                CurrentPlay.OffenseSet = 0
                CurrentPlay.PlayStage = 1
            End If

        ElseIf subtype = 6 Then
            'This is code for a Normal Offense call
            CurrentPlay.PlayStage = 1
            Dim tmpRandom As Short
            ' Int(Rnd() * 4) + 1 yields 1, 2, 3 or 4 with equal chance, since Rnd returns a value
            ' below 1.
            tmpRandom = Int(Rnd() * 4) + 1
            CurrentPlay.PlayVersion = tmpRandom

        ElseIf subtype = 7 Then
            'This is code if the Possession team gathers the ball off of a rebound
            'and gets the ball moving on a path to automatic offense
            CurrentPlay.OffenseSet = 0
            ' Produces the same state as subtype 1: offense set 0 at stage 1, with PlayVersion
            ' unchanged.
            CurrentPlay.PlayStage = 1
        End If

    End Sub
End Class
