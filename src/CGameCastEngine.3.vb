Option Strict Off
Option Explicit On

Imports EVBEMEX.modGlobal

Partial Public Class CGameCastEngine
    Private hec(,) As ᙄ
    Private hed(,) As c
    Private hee() As a
    Private hef(,) As ᙄ
    Private hei As ᙃ
    Private hej(,) As c
    Private B7AAA As d

    ''' <summary>
    ''' These label arrays are indexed by team, 0 home and 1 away.
    ''' </summary>
    Private hem() As Label
    Private hen() As Label
    Private heo() As Label
    Private hep() As Label
    Private heq() As Label
    Private her() As Label
    Private hes() As Label
    Private het() As Label
    Private B8AAA() As Label
    Private C8AA1() As Label
    Private heu() As Label


    ''' <summary>
    ''' Updats main interface labels.
    ''' </summary>
    Public Sub UpdateScoreboard()
        Dim PLAY As Boolean
        Dim X, TP As Short
        Dim L As Short
        Dim T As Short
        Dim Z As Short


        'MAIN SCREEN UPDATES

        With frmTopBar

            .labScore0.Text = CStr(Me.hei.ScoreHome)
            .labScore1.Text = CStr(Me.hei.ScoreAway)
            .labClock.Text = CStr(Me.hei.Minutes) & ":" & Format(Me.hei.Seconds, "00")

            ' A negative shot clock is written back as 0, so the stored value changes as well as
            ' the display.
            If Me.hei.ShotClock < 0 Then
                Me.hei.ShotClock = 0
            End If
            .labShotClock.Text = CStr(Me.hei.ShotClock)

            .but30Timeout0.Text = "Timeout-30 (" & CStr(Me.hei.Home30sTimeOuts) & ")"
            .but30Timeout1.Text = "Timeout-30 (" & CStr(Me.hei.Away30sTimeOuts) & ")"
            .butFullTimeout0.Text = "Timeout-F (" & CStr(Me.hei.HomeFullTimeOuts) & ")"
            .butFullTimeout1.Text = "Timeout-F (" & CStr(Me.hei.AwayFullTimeOuts) & ")"
            ' Half 1 and 2 show their number; any other value shows OT.
            If Me.hei.Half = 1 Then
                .labQuarter.Text = "1"
            ElseIf Me.hei.Half = 2 Then
                .labQuarter.Text = "2"
            Else
                .labQuarter.Text = "OT"
            End If

            If Me.hei.BonusHome = True Then
                .imgBonus0.Visible = True
            Else
                .imgBonus0.Visible = False
            End If
            If Me.hei.BonusAway = True Then
                .imgBonus1.Visible = True
            Else
                .imgBonus1.Visible = False
            End If

            ' Arrow value 0 shows the home arrow and 1 the away arrow; any other value hides both.
            If Me.hei.PossessionArrow = 0 Then
                .imgArrow0.Visible = True
            Else
                .imgArrow0.Visible = False
            End If
            If Me.hei.PossessionArrow = 1 Then
                .imgArrow1.Visible = True
            Else
                .imgArrow1.Visible = False
            End If

            .labFouls0.Text = CStr(Me.hei.TeamFoulsHome)
            .labFouls1.Text = CStr(Me.hei.TeamFoulsAway)

        End With

        ' Positive momentum shows the home logo and negative the away logo. The bar width is
        ' |Momentum| / 20 * 75, truncated by Int, so 20 fills 75 pixels and 10 gives 37. Zero
        ' clears the logo and the width.
        If Me.hei.Momentum > 0 Then
            frmGameCast.picMo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & Me.hee(0).LogoPath)
            frmGameCast.imgMo.Width = Int((Me.hei.Momentum / 20) * 75)
        ElseIf Me.hei.Momentum < 0 Then
            frmGameCast.picMo.Image = System.Drawing.Image.FromFile(League.GetLogoPath() & Me.hee(1).LogoPath)
            frmGameCast.imgMo.Width = Int(((Me.hei.Momentum * -1) / 20) * 75)
        Else
            frmGameCast.picMo.Image = Nothing
            frmGameCast.imgMo.Width = Int(Me.hei.Momentum / 20 * 75)
        End If

        With frmGameCast
            .labFouls0.Text = CStr(Me.hei.TeamFoulsHome)
            .labFouls1.Text = CStr(Me.hei.TeamFoulsAway)

            'GAME CAST UPDATES
            For X = 1 To Me.hee(0).NumPlayers

                For L = 1 To 5
                    If Me.hef(0, X).PlayerID = Me.hec(0, L).PlayerID Then

                        .ModHomeStatsGrid.Item(0, L - 1).Value = CStr(Me.hef(0, X).JerseyNumber)
                        ' A full name longer than 14 characters is shortened to first initial,
                        ' period, space and last name.
                        If Len(hef(0, X).FirstName & " " & Me.hef(0, X).LastName) > 14 Then
                            .ModHomeStatsGrid.Item(1, L - 1).Value = Trim(Mid$(Me.hef(0, X).FirstName, 1, 1)) & ". " & Me.hef(0, X).LastName
                        Else
                            .ModHomeStatsGrid.Item(1, L - 1).Value = Me.hef(0, X).FirstName & " " & Me.hef(0, X).LastName
                        End If
                        .ModHomeStatsGrid.Item(2, L - 1).Value = CStr(Me.hed(0, L).Points)
                        .ModHomeStatsGrid.Item(3, L - 1).Value = CStr(Me.hed(0, L).Assists)
                        .ModHomeStatsGrid.Item(4, L - 1).Value = CStr(Me.hed(0, L).ORebs)
                        .ModHomeStatsGrid.Item(5, L - 1).Value = CStr(Me.hed(0, L).ORebs + Me.hed(0, L).DRebs)
                        .ModHomeStatsGrid.Item(6, L - 1).Value = CStr(Me.hed(0, L).Steals)
                        .ModHomeStatsGrid.Item(7, L - 1).Value = CStr(Me.hed(0, L).Blocks)
                        .ModHomeStatsGrid.Item(8, L - 1).Value = CStr(Me.hed(0, L).Turnovers)
                        .ModHomeStatsGrid.Item(9, L - 1).Value = CStr(Me.hed(0, L).Fouls)
                        .ModHomeStatsGrid.Item(10, L - 1).Value = CStr(Int(Me.hec(0, L).Rating_CurrentEnergy))
                        .ModHomeStatsGrid.Item(11, L - 1).Value = CStr(Me.hed(0, L).FGM) & "-" & CStr(Me.hed(0, L).FGA)

                    End If
                Next L
            Next X

            For X = 1 To Me.hee(1).NumPlayers
                For L = 1 To 5
                    If Me.hef(1, X).PlayerID = Me.hec(1, L).PlayerID Then

                        .ModAwayStatsGrid.Item(0, L - 1).Value = CStr(Me.hef(1, X).JerseyNumber)
                        If Len(Me.hef(1, X).FirstName & " " & Me.hef(1, X).LastName) > 14 Then
                            .ModAwayStatsGrid.Item(1, L - 1).Value = Trim(Mid$(Me.hef(1, X).FirstName, 1, 1)) & ". " & Me.hef(1, X).LastName
                        Else
                            .ModAwayStatsGrid.Item(1, L - 1).Value = Me.hef(1, X).FirstName & " " & Me.hef(1, X).LastName
                        End If
                        .ModAwayStatsGrid.Item(2, L - 1).Value = CStr(Me.hed(1, L).Points)
                        .ModAwayStatsGrid.Item(3, L - 1).Value = CStr(Me.hed(1, L).Assists)
                        .ModAwayStatsGrid.Item(4, L - 1).Value = CStr(Me.hed(1, L).ORebs)
                        .ModAwayStatsGrid.Item(5, L - 1).Value = CStr(Me.hed(1, L).ORebs + Me.hed(1, L).DRebs)
                        .ModAwayStatsGrid.Item(6, L - 1).Value = CStr(Me.hed(1, L).Steals)
                        .ModAwayStatsGrid.Item(7, L - 1).Value = CStr(Me.hed(1, L).Blocks)
                        .ModAwayStatsGrid.Item(8, L - 1).Value = CStr(Me.hed(1, L).Turnovers)
                        .ModAwayStatsGrid.Item(9, L - 1).Value = CStr(Me.hed(1, L).Fouls)
                        .ModAwayStatsGrid.Item(10, L - 1).Value = CStr(Int(Me.hec(1, L).Rating_CurrentEnergy))
                        .ModAwayStatsGrid.Item(11, L - 1).Value = CStr(Me.hed(1, L).FGM) & "-" & CStr(Me.hed(1, L).FGA)

                    End If
                Next L
            Next X

        End With

        ' Tournament games use the plain five-player averages for both sides with no further
        ' scaling.
        If Me.Tournament = True Then

            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(0, X).Rating_Defender
            Next X
            ' The team rating is the mean of the five court players, truncated by Int, e.g.
            ' ratings summing to 362 give 72.
            Me.hee(0).TeamDefense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(1, X).Rating_Defender
            Next X
            Me.hee(1).TeamDefense = Int(TP / 5)

            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(0, X).Rating_Scoring
            Next X
            Me.hee(0).TeamOffense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(1, X).Rating_Scoring
            Next X
            Me.hee(1).TeamOffense = Int(TP / 5)

        Else

            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(0, X).Rating_Defender
            Next X
            Me.hee(0).TeamDefense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(1, X).Rating_Defender
            Next X
            Me.hee(1).TeamDefense = Int(TP / 5)

            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(0, X).Rating_Scoring
            Next X
            Me.hee(0).TeamOffense = Int(TP / 5)
            TP = 0
            For X = 1 To 5
                TP = TP + Me.hec(1, X).Rating_Scoring
            Next X
            Me.hee(1).TeamOffense = Int(TP / 5)

            ' Outside tournaments only the away side (index 1) is scaled, by its offense relative
            ' to home. A ratio of 1.25 or more cuts offense to 70% and defense to 85%. Under 0.75
            ' leaves both as they are. Anything between cuts both to 90%. Example: away offense 80
            ' against home 64 gives 1.25, so offense becomes 56 and a defense of 60 becomes 51.
            ' The division is done in Double, so a home offense of 0 gives infinity or NaN, not an
            ' exception, and NaN falls to the 90% branch.
            If Me.hee(1).TeamOffense / Me.hee(0).TeamOffense >= 1.25 Then
                Me.hee(1).TeamOffense = Int(Me.hee(1).TeamOffense * 0.7)
                Me.hee(1).TeamDefense = Int(Me.hee(1).TeamDefense * 0.85)
            ElseIf Me.hee(1).TeamOffense / Me.hee(0).TeamOffense < 0.75 Then
                Me.hee(1).TeamOffense = Int(Me.hee(1).TeamOffense * 1)
                Me.hee(1).TeamDefense = Int(Me.hee(1).TeamDefense * 1)
            Else
                Me.hee(1).TeamOffense = Int(Me.hee(1).TeamOffense * 0.9)
                Me.hee(1).TeamDefense = Int(Me.hee(1).TeamDefense * 0.9)
            End If

        End If


        ' Each roster player is counted once. A player found among the five court slots in hec
        ' adds that slot's stats from hed. Anyone else adds their stats from hej at the roster
        ' index.
        For X = 0 To 1

            TP = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).ORebs
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).ORebs
                End If
            Next
            Me.hem(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            ' The total starts from the offensive rebound total already written to hem, so hen
            ' shows offensive plus defensive rebounds. This loop must stay after the one that
            ' fills hem.
            TP = Val(Me.hem(X).Text)
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).DRebs
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).DRebs
                End If
            Next
            Me.hen(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).Blocks
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).Blocks
                End If
            Next
            Me.heo(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).Steals
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).Steals
                End If
            Next
            Me.hep(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).Turnovers
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).Turnovers
                End If
            Next
            Me.heq(X).Text = CStr(TP)

        Next X

        For X = 0 To 1

            TP = 0
            Z = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).FGA
                        Z = Z + Me.hed(X, T).FGM
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).FGA
                    Z = Z + Me.hej(X, L).FGM
                End If
            Next
            Me.her(X).Text = CStr(Z) & "-" & CStr(TP)
            ' The percentage is only computed with attempts above zero. It shows three decimals
            ' and no leading zero, e.g. 7 of 20 as .350.
            If TP > 0 Then
                Me.hes(X).Text = Format(Z / TP, ".000")
            Else
                Me.hes(X).Text = ".000"
            End If

        Next X

        For X = 0 To 1

            TP = 0
            Z = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).FTA
                        Z = Z + Me.hed(X, T).FTM
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).FTA
                    Z = Z + Me.hej(X, L).FTM
                End If
            Next
            Me.het(X).Text = CStr(Z) & "-" & CStr(TP)
            If TP > 0 Then
                Me.B8AAA(X).Text = Format(Z / TP, ".000")
            Else
                Me.B8AAA(X).Text = ".000"
            End If

        Next X

        For X = 0 To 1

            TP = 0
            Z = 0
            For L = 1 To Me.hee(X).NumPlayers
                PLAY = False
                For T = 1 To 5
                    If Me.hef(X, L).PlayerID = Me.hec(X, T).PlayerID Then
                        PLAY = True
                        TP = TP + Me.hed(X, T).FGA3
                        Z = Z + Me.hed(X, T).FGM3
                    End If
                Next T
                If PLAY = False Then
                    TP = TP + Me.hej(X, L).FGA3
                    Z = Z + Me.hej(X, L).FGM3
                End If
            Next
            Me.C8AA1(X).Text = CStr(Z) & "-" & CStr(TP)
            If TP > 0 Then
                Me.heu(X).Text = Format(Z / TP, ".000")
            Else
                Me.heu(X).Text = ".000"
            End If

        Next X

        With frmTopBar
            ' Home timeout buttons are enabled only when HomeControl is 1, home has possession (0)
            ' and that kind of timeout remains. The referee buttons need only the control flag.
            If Me.HomeControl = 1 Then
                .butWorkRef0.Enabled = True
                .butYellRef0.Enabled = True
                If Me.hei.Possession = 0 Then
                    If Me.hei.HomeFullTimeOuts > 0 Then
                        .butFullTimeout0.Enabled = True
                    Else
                        .butFullTimeout0.Enabled = False
                    End If

                    If Me.hei.Home30sTimeOuts > 0 Then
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

            ' Same rule for the away side, with possession 1.
            If Me.VisitorControl = 1 Then
                .butWorkRef1.Enabled = True
                .butYellRef1.Enabled = True
                If Me.hei.Possession = 1 Then
                    If Me.hei.AwayFullTimeOuts > 0 Then
                        .butFullTimeout1.Enabled = True
                    Else
                        .butFullTimeout1.Enabled = False
                    End If
                    If Me.hei.Away30sTimeOuts > 0 Then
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
    ''' PointsScored is passed ByRef but only read here.
    ''' </summary>
    Private Sub UpdateGameStats(ByRef PointsScored As Short)

        ' Points in the paint count only two-point scores with BallPosition 12 or more. Possession
        ' indexes hee here, so it must be 0 or 1.
        If (hei.BallPosition >= 12) And (PointsScored = 2) Then
            Me.hee(Me.hei.Possession).PointsInPaint = CType(Me.hee(Me.hei.Possession).PointsInPaint + PointsScored, Short)
        End If

        If Me.B7AAA.SecondChance = True Then
            Me.hee(Me.hei.Possession).SecondChancePoints = CType(Me.hee(Me.hei.Possession).SecondChancePoints + PointsScored, Short)
        End If

        ' The scores must already include PointsScored, since subtracting it recovers the score
        ' before the basket. A lead change is counted when the scoring side now leads but was tied
        ' or behind before. Example: home at 50-52 scores 3, goes to 53-52, and 53 - 3 = 50 <= 52
        ' counts. Biggest lead is updated only for the scoring side.
        If Me.hei.Possession = 0 Then
            If Me.hei.ScoreHome > Me.hei.ScoreAway Then
                If CType(Me.hei.ScoreHome - Me.hei.ScoreAway, Short) > Me.hee(0).BiggestLead Then
                    Me.hee(0).BiggestLead = CType(Me.hei.ScoreHome - Me.hei.ScoreAway, Short)
                End If
                If Me.hei.ScoreHome - PointsScored <= Me.hei.ScoreAway Then
                    Me.hei.LeadChanges = CType(Me.hei.LeadChanges + 1, Short)
                End If
            End If
        Else
            If Me.hei.ScoreAway > Me.hei.ScoreHome Then
                If CType(Me.hei.ScoreAway - Me.hei.ScoreHome, Short) > Me.hee(1).BiggestLead Then
                    Me.hee(1).BiggestLead = CType(Me.hei.ScoreAway - Me.hei.ScoreHome, Short)
                End If
                If Me.hei.ScoreAway - PointsScored <= Me.hei.ScoreHome Then
                    Me.hei.LeadChanges = CType(Me.hei.LeadChanges + 1, Short)
                End If
            End If
        End If

        ' A tie is counted whenever the scores are level after the basket.
        If Me.hei.ScoreHome = Me.hei.ScoreAway Then
            Me.hei.Ties = CType(Me.hei.Ties + 1, Short)
        End If

    End Sub


    Public Sub CheckForTimeOut()
        If Me.hei.MediaTimeOut = True Then
            ' -1 lies outside the team indexes 0 and 1 and is assigned before TimeOut is called
            ' for a media timeout.
            Me.TimeOutTeam = -1
            Me.TimeOut()
        End If
    End Sub

End Class
