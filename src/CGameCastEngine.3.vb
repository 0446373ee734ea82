' Refreshes the scoreboard and game-cast screens from the engine's clock, rosters and court slots,
' and keeps scoring milestones up to date. UpdateScoreboard reads GameClock, teams, rosterPlayers,
' courtPlayers and the two stat arrays. It writes labels, grids and button states on frmTopBar and
' frmGameCast, and it also recomputes both sides' TeamOffense and TeamDefense from the five
' players on court. Team totals take court-slot stats for players on the floor and roster stats
' for everyone else. UpdateGameStats treats the score as already including PointsScored when it
' updates paint, second-chance, lead, lead-change and tie counts, and CheckForTimeOut turns a
' pending media timeout into a TimeOut call.
Option Strict Off
Option Explicit On

Imports EVBEMEX.modGlobal

Partial Public Class CGameCastEngine

    ''' <summary>
    ''' Per-team total labels, indexed 0 for home and 1 for away to match teams and the Home/Away
    ''' clock fields. Nothing in this file fills these arrays, so they must be set up before
    ''' UpdateScoreboard runs or its total loops fail on the index.
    ''' </summary>
    Private labOffRebs() As Label
    Private labRebs() As Label
    Private labBlocks() As Label
    Private labSteals() As Label
    Private labTurnovers() As Label
    Private labFG() As Label
    Private labFGPct() As Label
    Private labFT() As Label
    Private labFTPct() As Label
    Private lab3P() As Label
    Private lab3PPct() As Label


    ''' <summary>
    ''' Updats main interface labels.
    ''' </summary>
    Public Sub UpdateScoreboard()
        ' PLAY records whether the current roster player was found in one of the five court slots.
        ' TP and Z are running sums, with TP holding totals or attempts and Z holding makes.
        Dim PLAY As Boolean
        Dim X, TP As Short
        Dim L As Short
        Dim T As Short
        Dim Z As Short


        'MAIN SCREEN UPDATES

        With frmTopBar

            .labScore0.Text = CStr(Me.GameClock.ScoreHome)
            .labScore1.Text = CStr(Me.GameClock.ScoreAway)
            .labClock.Text = CStr(Me.GameClock.Minutes) & ":" & Format(Me.GameClock.Seconds, "00")

            ' The clamp writes back to GameClock, so a negative shot clock is neither shown nor
            ' kept.
            If Me.GameClock.ShotClock < 0 Then
                Me.GameClock.ShotClock = 0
            End If
            .labShotClock.Text = CStr(Me.GameClock.ShotClock)

            .but30Timeout0.Text = "Timeout-30 (" & CStr(Me.GameClock.Home30sTimeOuts) & ")"
            .but30Timeout1.Text = "Timeout-30 (" & CStr(Me.GameClock.Away30sTimeOuts) & ")"
            .butFullTimeout0.Text = "Timeout-F (" & CStr(Me.GameClock.HomeFullTimeOuts) & ")"
            .butFullTimeout1.Text = "Timeout-F (" & CStr(Me.GameClock.AwayFullTimeOuts) & ")"
            ' Halves 1 and 2 are shown as digits, and any other value is shown as "OT".
            If Me.GameClock.Half = 1 Then
                .labQuarter.Text = "1"
            ElseIf Me.GameClock.Half = 2 Then
                .labQuarter.Text = "2"
            Else
                .labQuarter.Text = "OT"
            End If

            If Me.GameClock.BonusHome = True Then
                .imgBonus0.Visible = True
            Else
                .imgBonus0.Visible = False
            End If
            If Me.GameClock.BonusAway = True Then
                .imgBonus1.Visible = True
            Else
                .imgBonus1.Visible = False
            End If

            ' Arrow 0 shows the home image and 1 the away image; any other value hides both.
            If Me.GameClock.PossessionArrow = 0 Then
                .imgArrow0.Visible = True
            Else
                .imgArrow0.Visible = False
            End If
            If Me.GameClock.PossessionArrow = 1 Then
                .imgArrow1.Visible = True
            Else
                .imgArrow1.Visible = False
            End If

            .labFouls0.Text = CStr(Me.GameClock.TeamFoulsHome)
            .labFouls1.Text = CStr(Me.GameClock.TeamFoulsAway)

        End With

        ' The sign of Momentum picks whose logo is shown, and its size sets the bar width, with 20
        ' mapping to 75. For example, 10 gives Int(37.5) = 37 with the home logo, and -8 gives
        ' Int(30) = 30 with the away logo. Values beyond 20 in either direction widen the bar past
        ' 75.
        If Me.GameClock.Momentum > 0 Then
            frmGameCast.picMo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & Me.teams(0).LogoPath)
            frmGameCast.imgMo.Width = Int((Me.GameClock.Momentum / 20) * 75)
        ElseIf Me.GameClock.Momentum < 0 Then
            frmGameCast.picMo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & Me.teams(1).LogoPath)
            frmGameCast.imgMo.Width = Int(((Me.GameClock.Momentum * -1) / 20) * 75)
        Else
            ' With zero momentum the logo is cleared, and the width formula yields 0.
            frmGameCast.picMo.Image = Nothing
            frmGameCast.imgMo.Width = Int(Me.GameClock.Momentum / 20 * 75)
        End If

        With frmGameCast
            .labFouls0.Text = CStr(Me.GameClock.TeamFoulsHome)
            .labFouls1.Text = CStr(Me.GameClock.TeamFoulsAway)

            'GAME CAST UPDATES
            For X = 1 To Me.teams(0).NumPlayers

                ' Roster players are matched to court slots by PlayerID. Slot L fills grid row
                ' L-1, so the five rows follow court-slot order rather than roster order, and
                ' bench players are skipped. The numbers come from courtPlayerStats for that slot,
                ' not from the roster stats.
                For L = 1 To 5
                    If Me.rosterPlayers(0, X).PlayerID = Me.courtPlayers(0, L).PlayerID Then

                        .ModHomeStatsGrid.Item(0, L - 1).Value = CStr(Me.rosterPlayers(0, X).JerseyNumber)
                        ' Names longer than 14 characters are shortened to an initial. For
                        ' example, "Christopher Johnson" has 19 characters and becomes "C.
                        ' Johnson".
                        If Len(rosterPlayers(0, X).FirstName & " " & Me.rosterPlayers(0, X).LastName) > 14 Then
                            .ModHomeStatsGrid.Item(1, L - 1).Value = Trim(Mid$(Me.rosterPlayers(0, X).FirstName, 1, 1)) & ". " & Me.rosterPlayers(0, X).LastName
                        Else
                            .ModHomeStatsGrid.Item(1, L - 1).Value = Me.rosterPlayers(0, X).FirstName & " " & Me.rosterPlayers(0, X).LastName
                        End If
                        .ModHomeStatsGrid.Item(2, L - 1).Value = CStr(Me.courtPlayerStats(0, L).Points)
                        .ModHomeStatsGrid.Item(3, L - 1).Value = CStr(Me.courtPlayerStats(0, L).Assists)
                        .ModHomeStatsGrid.Item(4, L - 1).Value = CStr(Me.courtPlayerStats(0, L).ORebs)
                        ' The total rebounds column adds offensive and defensive rebounds.
                        .ModHomeStatsGrid.Item(5, L - 1).Value = CStr(Me.courtPlayerStats(0, L).ORebs + Me.courtPlayerStats(0, L).DRebs)
                        .ModHomeStatsGrid.Item(6, L - 1).Value = CStr(Me.courtPlayerStats(0, L).Steals)
                        .ModHomeStatsGrid.Item(7, L - 1).Value = CStr(Me.courtPlayerStats(0, L).Blocks)
                        .ModHomeStatsGrid.Item(8, L - 1).Value = CStr(Me.courtPlayerStats(0, L).Turnovers)
                        .ModHomeStatsGrid.Item(9, L - 1).Value = CStr(Me.courtPlayerStats(0, L).Fouls)
                        ' Energy is shown truncated by Int, so 67.9 is displayed as 67.
                        .ModHomeStatsGrid.Item(10, L - 1).Value = CStr(Int(Me.courtPlayers(0, L).Rating_CurrentEnergy))
                        .ModHomeStatsGrid.Item(11, L - 1).Value = CStr(Me.courtPlayerStats(0, L).FGM) & "-" & CStr(Me.courtPlayerStats(0, L).FGA)

                    End If
                Next L
            Next X

            ' This mirrors the home loop for team 1, writing to ModAwayStatsGrid.
            For X = 1 To Me.teams(1).NumPlayers
                For L = 1 To 5
                    If Me.rosterPlayers(1, X).PlayerID = Me.courtPlayers(1, L).PlayerID Then

                        .ModAwayStatsGrid.Item(0, L - 1).Value = CStr(Me.rosterPlayers(1, X).JerseyNumber)
                        If Len(Me.rosterPlayers(1, X).FirstName & " " & Me.rosterPlayers(1, X).LastName) > 14 Then
                            .ModAwayStatsGrid.Item(1, L - 1).Value = Trim(Mid$(Me.rosterPlayers(1, X).FirstName, 1, 1)) & ". " & Me.rosterPlayers(1, X).LastName
                        Else
                            .ModAwayStatsGrid.Item(1, L - 1).Value = Me.rosterPlayers(1, X).FirstName & " " & Me.rosterPlayers(1, X).LastName
                        End If
                        .ModAwayStatsGrid.Item(2, L - 1).Value = CStr(Me.courtPlayerStats(1, L).Points)
                        .ModAwayStatsGrid.Item(3, L - 1).Value = CStr(Me.courtPlayerStats(1, L).Assists)
                        .ModAwayStatsGrid.Item(4, L - 1).Value = CStr(Me.courtPlayerStats(1, L).ORebs)
                        .ModAwayStatsGrid.Item(5, L - 1).Value = CStr(Me.courtPlayerStats(1, L).ORebs + Me.courtPlayerStats(1, L).DRebs)
                        .ModAwayStatsGrid.Item(6, L - 1).Value = CStr(Me.courtPlayerStats(1, L).Steals)
                        .ModAwayStatsGrid.Item(7, L - 1).Value = CStr(Me.courtPlayerStats(1, L).Blocks)
                        .ModAwayStatsGrid.Item(8, L - 1).Value = CStr(Me.courtPlayerStats(1, L).Turnovers)
                        .ModAwayStatsGrid.Item(9, L - 1).Value = CStr(Me.courtPlayerStats(1, L).Fouls)
                        .ModAwayStatsGrid.Item(10, L - 1).Value = CStr(Int(Me.courtPlayers(1, L).Rating_CurrentEnergy))
                        .ModAwayStatsGrid.Item(11, L - 1).Value = CStr(Me.courtPlayerStats(1, L).FGM) & "-" & CStr(Me.courtPlayerStats(1, L).FGA)

                    End If
                Next L
            Next X

        End With

        ' Both branches set TeamDefense and TeamOffense to the floored average of the five court
        ' players' ratings. Only outside tournaments is team 1 then scaled further.
        If Me.Tournament = True Then

            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(0, X).Rating_Defender
            Next X
            ' Int(TP / 5) floors the average. For example, ratings 70, 72, 75, 68 and 80 sum to
            ' 365, giving 73.
            Me.teams(0).TeamDefense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(1, X).Rating_Defender
            Next X
            Me.teams(1).TeamDefense = Int(TP / 5)

            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(0, X).Rating_Scoring
            Next X
            Me.teams(0).TeamOffense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(1, X).Rating_Scoring
            Next X
            Me.teams(1).TeamOffense = Int(TP / 5)

        Else

            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(0, X).Rating_Defender
            Next X
            Me.teams(0).TeamDefense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(1, X).Rating_Defender
            Next X
            Me.teams(1).TeamDefense = Int(TP / 5)

            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(0, X).Rating_Scoring
            Next X
            Me.teams(0).TeamOffense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.courtPlayers(1, X).Rating_Scoring
            Next X
            Me.teams(1).TeamOffense = Int(TP / 5)

            ' Team 1 is scaled by how its offense compares with team 0's. With 75 against 60 the
            ' ratio is 1.25, so offense becomes Int(52.5) = 52 and defense is multiplied by 0.85.
            ' A ratio below 0.75 leaves both values as they are, and anything in between
            ' multiplies both by 0.9.
            If Me.teams(1).TeamOffense / Me.teams(0).TeamOffense >= 1.25 Then
                Me.teams(1).TeamOffense = Int(Me.teams(1).TeamOffense * 0.7)
                Me.teams(1).TeamDefense = Int(Me.teams(1).TeamDefense * 0.85)
            ElseIf Me.teams(1).TeamOffense / Me.teams(0).TeamOffense < 0.75 Then
                Me.teams(1).TeamOffense = Int(Me.teams(1).TeamOffense * 1)
                Me.teams(1).TeamDefense = Int(Me.teams(1).TeamDefense * 1)
            Else
                Me.teams(1).TeamOffense = Int(Me.teams(1).TeamOffense * 0.9)
                Me.teams(1).TeamDefense = Int(Me.teams(1).TeamDefense * 0.9)
            End If

        End If


        ' Every team-total loop below follows the same pattern. For each roster player, the stats
        ' come from the matching court slot if that player is on the floor, and from
        ' rosterPlayerStats otherwise. Each player is therefore counted once, using whichever
        ' array holds their figures for this pass.
        For X = 0 To 1

            TP = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).ORebs
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).ORebs
                End If
            Next
            ' This label must be written before the loop at 235, which reads it back.
            Me.labOffRebs(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            ' The total starts from the offensive rebound label just written, so labRebs shows
            ' offensive plus defensive rebounds. Val parses that text back into a number. If this
            ' loop ran first, the total would miss the offensive rebounds.
            TP = Val(Me.labOffRebs(X).Text)
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).DRebs
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).DRebs
                End If
            Next
            Me.labRebs(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).Blocks
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).Blocks
                End If
            Next
            Me.labBlocks(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).Steals
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).Steals
                End If
            Next
            Me.labSteals(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).Turnovers
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).Turnovers
                End If
            Next
            Me.labTurnovers(X).Text = CStr(TP)

        Next X

        ' Z collects makes and TP collects attempts, giving a "made-attempted" label. For example,
        ' 25 made from 60 attempted shows "25-60" and ".417". When there are zero attempts, ".000"
        ' is written directly instead of dividing by zero.
        For X = 0 To 1

            TP = 0
            Z = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).FGA
                        Z = Z + Me.courtPlayerStats(X, T).FGM
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).FGA
                    Z = Z + Me.rosterPlayerStats(X, L).FGM
                End If
            Next
            Me.labFG(X).Text = CStr(Z) & "-" & CStr(TP)
            If TP > 0 Then
                Me.labFGPct(X).Text = Format(Z / TP, ".000")
            Else
                Me.labFGPct(X).Text = ".000"
            End If

        Next X

        ' The same totals and percentage are computed for free throws made and attempted.
        For X = 0 To 1

            TP = 0
            Z = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).FTA
                        Z = Z + Me.courtPlayerStats(X, T).FTM
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).FTA
                    Z = Z + Me.rosterPlayerStats(X, L).FTM
                End If
            Next
            Me.labFT(X).Text = CStr(Z) & "-" & CStr(TP)
            If TP > 0 Then
                Me.labFTPct(X).Text = Format(Z / TP, ".000")
            Else
                Me.labFTPct(X).Text = ".000"
            End If

        Next X

        ' The same totals and percentage are computed for three-point makes and attempts.
        For X = 0 To 1

            TP = 0
            Z = 0
            For L = 1 To Me.teams(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.rosterPlayers(X, L).PlayerID = Me.courtPlayers(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.courtPlayerStats(X, T).FGA3
                        Z = Z + Me.courtPlayerStats(X, T).FGM3
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.rosterPlayerStats(X, L).FGA3
                    Z = Z + Me.rosterPlayerStats(X, L).FGM3
                End If
            Next
            Me.lab3P(X).Text = CStr(Z) & "-" & CStr(TP)
            If TP > 0 Then
                Me.lab3PPct(X).Text = Format(Z / TP, ".000")
            Else
                Me.lab3PPct(X).Text = ".000"
            End If

        Next X

        With frmTopBar
            ' The referee buttons follow control alone. The timeout buttons also need the team to
            ' have possession and at least one timeout of that kind left; otherwise both timeout
            ' buttons are disabled.
            If Me.HomeControl = 1 Then
                .butWorkRef0.Enabled = True
                .butYellRef0.Enabled = True
                If Me.GameClock.Possession = 0 Then
                    If Me.GameClock.HomeFullTimeOuts > 0 Then
                        .butFullTimeout0.Enabled = True
                    Else
                        .butFullTimeout0.Enabled = False
                    End If

                    If Me.GameClock.Home30sTimeOuts > 0 Then
                        .but30Timeout0.Enabled = True
                    Else
                        .but30Timeout0.Enabled = False
                    End If
                Else
                    .butFullTimeout0.Enabled = False
                    .but30Timeout0.Enabled = False
                End If
            Else
                .butWorkRef0.Enabled = False
                .butYellRef0.Enabled = False
                .but30Timeout0.Enabled = False
                .butFullTimeout0.Enabled = False
            End If

            ' This applies the same rules to team 1, with possession 1 and the away timeout
            ' counts.
            If Me.VisitorControl = 1 Then
                .butWorkRef1.Enabled = True
                .butYellRef1.Enabled = True
                If Me.GameClock.Possession = 1 Then
                    If Me.GameClock.AwayFullTimeOuts > 0 Then
                        .butFullTimeout1.Enabled = True
                    Else
                        .butFullTimeout1.Enabled = False
                    End If
                    If Me.GameClock.Away30sTimeOuts > 0 Then
                        .but30Timeout1.Enabled = True
                    Else
                        .but30Timeout1.Enabled = False
                    End If
                Else
                    .butFullTimeout1.Enabled = False
                    .but30Timeout1.Enabled = False
                End If
            Else
                .butWorkRef1.Enabled = False
                .butYellRef1.Enabled = False
                .but30Timeout1.Enabled = False
                .butFullTimeout1.Enabled = False

            End If

        End With

    End Sub


    ''' <summary>
    ''' Works from PointsScored and a score that already includes it, and updates paint points,
    ''' second-chance points, the scoring side's biggest lead, lead changes and ties. Only the side
    ''' that holds possession has its paint, second-chance and lead figures changed.
    ''' </summary>
    Private Sub UpdateGameStats(ByRef PointsScored As Short)

        ' Only 2-point scores made with BallPosition at 12 or more count as points in the paint.
        If (GameClock.BallPosition >= 12) And (PointsScored = 2) Then
            Me.teams(Me.GameClock.Possession).PointsInPaint = CType(Me.teams(Me.GameClock.Possession).PointsInPaint + PointsScored, Short)
        End If

        If Me.CurrentPlay.SecondChance = True Then
            Me.teams(Me.GameClock.Possession).SecondChancePoints = CType(Me.teams(Me.GameClock.Possession).SecondChancePoints + PointsScored, Short)
        End If

        ' A lead change is counted when the scoring side now leads but did not lead before these
        ' points. For example, at home 50, away 51, a home 2 makes it 52 to 51, and 52 - 2 = 50 <=
        ' 51, so one change is counted. Going from a tie at 50 to 52-50 also counts, because 50 <=
        ' 50.
        If Me.GameClock.Possession = 0 Then
            If Me.GameClock.ScoreHome > Me.GameClock.ScoreAway Then
                If CType(Me.GameClock.ScoreHome - Me.GameClock.ScoreAway, Short) > Me.teams(0).BiggestLead Then
                    Me.teams(0).BiggestLead = CType(Me.GameClock.ScoreHome - Me.GameClock.ScoreAway, Short)
                End If
                If Me.GameClock.ScoreHome - PointsScored <= Me.GameClock.ScoreAway Then
                    Me.GameClock.LeadChanges = CType(Me.GameClock.LeadChanges + 1, Short)
                End If
            End If
        Else
            If Me.GameClock.ScoreAway > Me.GameClock.ScoreHome Then
                If CType(Me.GameClock.ScoreAway - Me.GameClock.ScoreHome, Short) > Me.teams(1).BiggestLead Then
                    Me.teams(1).BiggestLead = CType(Me.GameClock.ScoreAway - Me.GameClock.ScoreHome, Short)
                End If
                If Me.GameClock.ScoreAway - PointsScored <= Me.GameClock.ScoreHome Then
                    Me.GameClock.LeadChanges = CType(Me.GameClock.LeadChanges + 1, Short)
                End If
            End If
        End If

        ' Any call that leaves the scores level adds a tie. This is checked after the lead logic,
        ' so a basket that only draws level adds a tie and no lead change.
        If Me.GameClock.ScoreHome = Me.GameClock.ScoreAway Then
            Me.GameClock.Ties = CType(Me.GameClock.Ties + 1, Short)
        End If

    End Sub


    Public Sub CheckForTimeOut()
        If Me.GameClock.MediaTimeOut = True Then
            ' -1 lies outside the team indices 0 and 1 used elsewhere, so the media break is tied
            ' to neither team. It is set before the call so that it is in place while TimeOut
            ' runs.
            Me.TimeOutTeam = -1
            Me.TimeOut()
            ' One media timeout per mark: TakeTimeOff sets the flag again at the next one.
            Me.GameClock.MediaTimeOut = False
        End If
    End Sub

End Class
