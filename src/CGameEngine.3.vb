' Refreshes the game display and keeps in-game team figures current while a match runs.
' UpdateScoreboard reads the shared Game, Teams, CourtPlayers, CourtStats, TeamRosters and
' BoxScores state. It writes the top bar, the game screen, the per-slot dot, number and energy
' controls, and the team total labels, and it also recomputes each team's offense and defense
' ratings. UpdateStats expects the score to already include the points just scored, and uses it to
' update paint points, second-chance points, biggest lead, lead changes and ties. CheckForTimeOut
' calls TimeOut once for each raised media-timeout flag.
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports EVBEMEX.modGlobal
Partial Public Class CGameEngine

#Region "Variables"
    'tracking of actions for the teams (score, fouls, etc)
    ''' <summary>
    ''' Indexed by team 0 or 1 and court slot 1 to 5, matching LocalRosters, not by roster index.
    ''' </summary>


    'for game screen
    Dim HomeDots() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Like HomeDots, indexed by court slot 1 to 5; UpdateScoreboard sizes each dot from the weight
    ''' and height of the player in that slot.
    ''' </summary>
    Dim AwayDots() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Jersey number labels, one per court slot, that UpdateScoreboard re-centres inside the
    ''' matching dot after resizing it.
    ''' </summary>
    Dim HomeNum() As System.Windows.Forms.Label
    Dim AwayNum() As System.Windows.Forms.Label
    ''' <summary>
    ''' Energy bars per court slot, whose width UpdateScoreboard sets from 0 to 24 according to
    ''' current energy.
    ''' </summary>
    Dim HomeEne() As System.Windows.Forms.PictureBox
    Dim AwayEne() As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Team total labels, indexed 0 for home and 1 for away; labTeamRebs is built from the value
    ''' already shown in labTeamORebs.
    ''' </summary>
    Dim labTeamORebs() As System.Windows.Forms.Label
    Dim labTeamRebs() As System.Windows.Forms.Label
    Dim labTeamBlocks() As System.Windows.Forms.Label
    Dim labTeamSteals() As System.Windows.Forms.Label
    Dim labTeamTurnovers() As System.Windows.Forms.Label
    Dim labTeamFG() As System.Windows.Forms.Label
    Dim labTeamFGPct() As System.Windows.Forms.Label
    Dim labTeamFT() As System.Windows.Forms.Label
    Dim labTeamFTPct() As System.Windows.Forms.Label
    Dim labTeamFG3() As System.Windows.Forms.Label
    Dim labTeamFG3Pct() As System.Windows.Forms.Label

#End Region


#Region "UpdateScoreboard"
    ''' <summary>
    ''' Writes scores, clock, fouls, momentum and lineup grids, then recalculates the team ratings
    ''' and totals, and finally enables or disables the timeout and referee buttons for each side.
    ''' </summary>
    Public Sub UpdateScoreboard()
        'updates the scoreboard, and the player stats icons
        Dim Advantage As Boolean
        ' These counters are reused for different roles below: X is a slot, a team index or a
        ' rating sum, and i is a roster index or a running total, so each block resets them before
        ' use.
        Dim i, X, E, iBackup, iOrigBackup As Short
        Dim s As String


        With frmTopBar
            .labScore0.Text = CStr(Game.ScoreHome)
            .labScore1.Text = CStr(Game.ScoreAway)
            .labClock.Text = CStr(Game.Minutes) & ":" & VB.Format(Game.Seconds, "00")
            ' The clamp is written back to Game, not just to the display, so a negative shot clock
            ' stays at 0 afterwards.
            If Game.ShotClock < 0 Then Game.ShotClock = 0
            .labShotClock.Text = CStr(Game.ShotClock)
            .but30Timeout0.Text = "Timeout-30 (" & CStr(Game.Home30sTimeOuts) & ")"
            .but30Timeout1.Text = "Timeout-30 (" & CStr(Game.Away30sTimeOuts) & ")"
            .butFullTimeout0.Text = "Timeout-F (" & CStr(Game.HomeFullTimeOuts) & ")"
            .butFullTimeout1.Text = "Timeout-F (" & CStr(Game.AwayFullTimeOuts) & ")"


            ' Any Half value other than 1 or 2 is shown as overtime.
            If Game.Half = 1 Then
                .labQuarter.Text = "1"
            ElseIf Game.Half = 2 Then
                .labQuarter.Text = "2"
            Else
                .labQuarter.Text = "OT"
            End If
            If Game.BonusHome = True Then
                .imgBonus0.Visible = True
            Else
                .imgBonus0.Visible = False
            End If
            If Game.BonusAway = True Then
                .imgBonus1.Visible = True
            Else
                .imgBonus1.Visible = False
            End If
            ' Arrow 0 shows the home arrow and arrow 1 the away arrow; any other value hides both.
            If Game.PossessionArrow = 0 Then
                .imgArrow0.Visible = True
            Else
                .imgArrow0.Visible = False
            End If
            If Game.PossessionArrow = 1 Then
                .imgArrow1.Visible = True
            Else
                .imgArrow1.Visible = False
            End If

            .labFouls0.Text = CStr(Game.TeamFoulsHome)
            .labFouls1.Text = CStr(Game.TeamFoulsAway)


        End With

        ' Positive momentum shows the home logo, negative the away logo, and the bar is scaled to
        ' 75 pixels at magnitude 20: momentum 10 gives Int(10/20*75) = 37 pixels, and -8 gives 30.
        If Game.Momentum > 0 Then
            frmGameScreen.picMo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
            'lets set the % for the momentum logo
            frmGameScreen.imgMo.Width = Int(Game.Momentum / 20 * 75)

        ElseIf Game.Momentum < 0 Then
            frmGameScreen.picMo.Image = System.Drawing.Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
            frmGameScreen.imgMo.Width = Int(Game.Momentum * -1 / 20 * 75)
        Else
            'no leading team, remove logo
            frmGameScreen.picMo.Image = Nothing
            ' With momentum exactly 0 this width works out to 0, so the bar disappears along with
            ' the logo.
            frmGameScreen.imgMo.Width = Int(Game.Momentum / 20 * 75)
        End If

        With frmGameScreen
            .labFouls0.Text = CStr(Game.TeamFoulsHome)
            .labFouls1.Text = CStr(Game.TeamFoulsAway)

        End With


        ' go throug the slots of home team
        For i = 1 To Teams(0).NumPlayers
            ' search each slot and look for the PlayerID
            For X = 1 To 5
                ' Only roster players currently in one of the five court slots match; bench
                ' players are skipped, and slot X fills grid row X-1.
                If CourtPlayers(0, X).PlayerID = TeamRosters(0, i).PlayerID Then
                    ' A weight of 145 gives a 25-pixel dot, and 245 gives 25 + Int(100*0.147) =
                    ' 39; a height of 65 gives 25, and 80 gives 25 + Int(15*1.19) = 42.
                    HomeDots(X).Width = 25 + Int((TeamRosters(0, i).Weight - 145) * 0.147)
                    HomeDots(X).Height = 25 + Int((TeamRosters(0, i).Height - 65) * 1.19)
                    ' Puts the number label near the dot centre: a 39-pixel width gives Int(19.5 -
                    ' 9) = 10.
                    HomeNum(X).Left = Int(HomeDots(X).Width / 2 - 9)
                    HomeNum(X).Top = Int(HomeDots(X).Height / 2 - 9)
                    With frmGameScreen
                        .ModHomeStatsGrid.Item(0, X - 1).Value = CStr(TeamRosters(0, i).JerseyNumber)
                        'Shorten player name for display on Mod stats.
                        If Len(TeamRosters(0, i).FirstName & " " & TeamRosters(0, i).LastName) > 14 Then
                            ' Names longer than 14 characters are shortened to the first initial
                            ' and last name, so a 17-character name with first name starting C and
                            ' last name Smith becomes "C. Smith".
                            s = Trim(Mid(TeamRosters(0, i).FirstName, 1, 1)) & ". " & TeamRosters(0, i).LastName
                            .ModHomeStatsGrid.Item(1, X - 1).Value = s
                        Else
                            .ModHomeStatsGrid.Item(1, X - 1).Value = TeamRosters(0, i).FirstName & " " & TeamRosters(0, i).LastName
                        End If
                        ' Stat cells come from CourtStats at court slot X, while jersey and name
                        ' come from the roster entry i that matched that slot.
                        .ModHomeStatsGrid.Item(2, X - 1).Value = CStr(CourtStats(0, X).Points)
                        .ModHomeStatsGrid.Item(3, X - 1).Value = CStr(CourtStats(0, X).Assists)
                        .ModHomeStatsGrid.Item(4, X - 1).Value = CStr(CourtStats(0, X).ORebs)
                        ' The total rebound cell is offensive plus defensive rebounds.
                        .ModHomeStatsGrid.Item(5, X - 1).Value = CStr(CourtStats(0, X).ORebs + CourtStats(0, X).DRebs)
                        .ModHomeStatsGrid.Item(6, X - 1).Value = CStr(CourtStats(0, X).Steals)
                        .ModHomeStatsGrid.Item(7, X - 1).Value = CStr(CourtStats(0, X).Blocks)
                        .ModHomeStatsGrid.Item(8, X - 1).Value = CStr(CourtStats(0, X).Turnovers)
                        .ModHomeStatsGrid.Item(9, X - 1).Value = CStr(CourtStats(0, X).Fouls)
                        ' Energy is truncated to a whole number for the grid.
                        .ModHomeStatsGrid.Item(10, X - 1).Value = CStr(Int(CourtPlayers(0, X).Rating_CurrentEnergy))
                        .ModHomeStatsGrid.Item(11, X - 1).Value = CStr(CourtStats(0, X).FGM) & "-" & CStr(CourtStats(0, X).FGA)
                    End With

                    HomeNum(X).Text = CStr(TeamRosters(0, i).JerseyNumber)
                    ' update energy icon (1 to 24)
                    If Int(((100 - (Int((100 - CourtPlayers(0, X).Rating_CurrentEnergy) * 2))) / 100) * 24) >= 0 Then
                        ' Doubles the energy deficit and maps what remains onto 24 pixels: energy
                        ' 80 gives 100-40 = 60, then Int(0.6*24) = 14; energy 40 gives -20, then
                        ' Int(-4.8) = -5, which the check turns into 0, so the bar is empty at 50
                        ' energy or below.
                        HomeEne(X).Width = Int(((100 - (Int((100 - CourtPlayers(0, X).Rating_CurrentEnergy) * 2))) / 100) * 24)
                    Else
                        HomeEne(X).Width = 0
                    End If

                End If
            Next X
        Next i

        'go thru away team slots
        For i = 1 To Teams(1).NumPlayers
            ' search LocalRosters (the one in play) for the PlayerID
            For X = 1 To 5
                ' Same matching, sizing and grid fill as for home, written to the away controls.
                If CourtPlayers(1, X).PlayerID = TeamRosters(1, i).PlayerID Then
                    AwayDots(X).Width = 25 + Int((TeamRosters(1, i).Weight - 145) * 0.147)
                    AwayDots(X).Height = 25 + Int((TeamRosters(1, i).Height - 65) * 1.19)
                    AwayNum(X).Left = Int(AwayDots(X).Width / 2 - 9)
                    AwayNum(X).Top = Int(AwayDots(X).Height / 2 - 9)
                    With frmGameScreen
                        .ModAwayStatsGrid.Item(0, X - 1).Value = CStr(TeamRosters(1, i).JerseyNumber)
                        If Len(TeamRosters(1, i).FirstName & " " & TeamRosters(1, i).LastName) > 14 Then
                            s = Trim(Mid(TeamRosters(1, i).FirstName, 1, 1)) & ". " & TeamRosters(1, i).LastName
                            .ModAwayStatsGrid.Item(1, X - 1).Value = s
                        Else
                            .ModAwayStatsGrid.Item(1, X - 1).Value = TeamRosters(1, i).FirstName & " " & TeamRosters(1, i).LastName
                        End If
                        .ModAwayStatsGrid.Item(2, X - 1).Value = CStr(CourtStats(1, X).Points)
                        .ModAwayStatsGrid.Item(3, X - 1).Value = CStr(CourtStats(1, X).Assists)
                        .ModAwayStatsGrid.Item(4, X - 1).Value = CStr(CourtStats(1, X).ORebs)
                        .ModAwayStatsGrid.Item(5, X - 1).Value = CStr(CourtStats(1, X).ORebs + CourtStats(1, X).DRebs)
                        .ModAwayStatsGrid.Item(6, X - 1).Value = CStr(CourtStats(1, X).Steals)
                        .ModAwayStatsGrid.Item(7, X - 1).Value = CStr(CourtStats(1, X).Blocks)
                        .ModAwayStatsGrid.Item(8, X - 1).Value = CStr(CourtStats(1, X).Turnovers)
                        .ModAwayStatsGrid.Item(9, X - 1).Value = CStr(CourtStats(1, X).Fouls)
                        .ModAwayStatsGrid.Item(10, X - 1).Value = CStr(Int(CourtPlayers(1, X).Rating_CurrentEnergy))
                        .ModAwayStatsGrid.Item(11, X - 1).Value = CStr(CourtStats(1, X).FGM) & "-" & CStr(CourtStats(1, X).FGA)
                    End With

                    AwayNum(X).Text = CStr(TeamRosters(1, i).JerseyNumber)
                    ' update energy icon (1 to 24)
                    If Int(((100 - (Int((100 - CourtPlayers(1, X).Rating_CurrentEnergy) * 2))) / 100) * 24) >= 0 Then
                        AwayEne(X).Width = Int(((100 - (Int((100 - CourtPlayers(1, X).Rating_CurrentEnergy) * 2))) / 100) * 24)
                    Else
                        AwayEne(X).Width = 0
                    End If

                End If
            Next X
        Next i

        ' update team defense/offense ratings
        If Tournament Then
            ' In tournament mode each rating is the truncated average of the five on-court
            ' players, with no adjustment between teams.
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(0, i).Rating_Defender
            Next i
            Teams(0).TeamDefense = CShort(Int(X / 5))
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(1, i).Rating_Defender
            Next i
            Teams(1).TeamDefense = CShort(Int(X / 5))
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(0, i).Rating_Scoring
            Next i
            Teams(0).TeamOffense = CShort(Int(X / 5))
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(1, i).Rating_Scoring
            Next i
            Teams(1).TeamOffense = CShort(Int(X / 5))
        Else

            ' Sums five ratings and truncates the average: 70, 72, 68, 75 and 80 total 365, giving
            ' 73.
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(0, i).Rating_Defender
            Next i
            Teams(0).TeamDefense = CShort(Int(X / 5))
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(1, i).Rating_Defender
            Next i
            Teams(1).TeamDefense = CShort(Int(X / 5))
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(0, i).Rating_Scoring
            Next i
            Teams(0).TeamOffense = CShort(Int(X / 5))
            X = 0
            For i = 1 To 5
                X = X + CourtPlayers(1, i).Rating_Scoring
            Next i
            ' After the averages, the away ratings are scaled by how the away offense compares
            ' with the home offense: with home 60 and away 80 the ratio is 1.33, which is 1.25 or
            ' more, so away offense becomes Int(80*0.7) = 56 and defense is multiplied by 0.85.
            Teams(1).TeamOffense = CShort(Int(X / 5))

            'make sure one team is not dominant against other team.
            If Teams(1).TeamOffense / Teams(0).TeamOffense >= 1.25 Then
                'Reduce scoring for Away team to account for big difference between rosters.
                Teams(1).TeamOffense = Int(Teams(1).TeamOffense * 0.7)
                Teams(1).TeamDefense = Int(Teams(1).TeamDefense * 0.85)
            ElseIf Teams(1).TeamOffense / Teams(0).TeamOffense < 0.75 Then
                ' A ratio below 0.75 keeps the away ratings at their averaged values.
                Teams(1).TeamOffense = Int(Teams(1).TeamOffense * 1)
                Teams(1).TeamDefense = Int(Teams(1).TeamDefense * 1)
            Else
                ' A ratio from 0.75 up to but not including 1.25 scales both away ratings by 0.9,
                ' so an offense of 70 becomes 63.
                Teams(1).TeamOffense = Int(Teams(1).TeamOffense * 0.9)
                Teams(1).TeamDefense = Int(Teams(1).TeamDefense * 0.9)
            End If
        End If

        ' lets compute total Team OffRebs
        For X = 0 To 1
            ' Each team total adds, for every roster player, the current figure from CourtStats if
            ' the player is on court, otherwise the figure stored in BoxScores under the roster
            ' index.
            i = 0

            'lets take the stats of the player lineup
            For E = 1 To Teams(X).NumPlayers

                ' Set when the roster player is found in a court slot, so that the BoxScores
                ' fallback is not added as well.
                Advantage = False
                For iBackup = 1 To 5
                    If TeamRosters(X, E).PlayerID = CourtPlayers(X, iBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iBackup).ORebs
                    End If
                Next iBackup

                If Not Advantage Then
                    ' BoxScores is indexed by roster position E, unlike CourtStats, which is
                    ' indexed by court slot.
                    i = i + BoxScores(X, E).ORebs
                End If
            Next E

            labTeamORebs(X).Text = CStr(i)
        Next X

        ' lets compute total Team Rebs (offensive plus defensive)
        For X = 0 To 1
            ' Seeds the total with the offensive rebounds just written to the label, so the
            ' offensive rebound loop must run before this one.
            i = Val(labTeamORebs(X).Text)
            'lets take the stats of the player lineup
            For E = 1 To Teams(X).NumPlayers

                Advantage = False
                For iBackup = 1 To 5
                    If TeamRosters(X, E).PlayerID = CourtPlayers(X, iBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iBackup).DRebs
                    End If
                Next iBackup

                If Advantage = False Then
                    i = i + BoxScores(X, E).DRebs
                End If
            Next E

            labTeamRebs(X).Text = CStr(i)
        Next X

        ' lets compute total Team Blocks
        For X = 0 To 1
            i = 0
            'lets take the stats of the player lineup
            For E = 1 To Teams(X).NumPlayers

                Advantage = False
                For iBackup = 1 To 5
                    If TeamRosters(X, E).PlayerID = CourtPlayers(X, iBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iBackup).Blocks
                    End If
                Next iBackup

                If Advantage = False Then
                    i = i + BoxScores(X, E).Blocks
                End If
            Next E

            labTeamBlocks(X).Text = CStr(i)
        Next X

        ' lets compute total Team Steals
        For X = 0 To 1
            i = 0
            'lets take the stats of the player lineup
            For E = 1 To Teams(X).NumPlayers

                Advantage = False
                For iBackup = 1 To 5
                    If TeamRosters(X, E).PlayerID = CourtPlayers(X, iBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iBackup).Steals
                    End If
                Next iBackup

                If Advantage = False Then
                    i = i + BoxScores(X, E).Steals
                End If
            Next E

            labTeamSteals(X).Text = CStr(i)
        Next X

        ' lets compute total Team Turnovers
        For X = 0 To 1
            i = 0
            'lets take the stats of the player lineup
            For E = 1 To Teams(X).NumPlayers

                Advantage = False
                For iBackup = 1 To 5
                    If TeamRosters(X, E).PlayerID = CourtPlayers(X, iBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iBackup).Turnovers
                    End If
                Next iBackup

                If Advantage = False Then
                    i = i + BoxScores(X, E).Turnovers
                End If
            Next E

            labTeamTurnovers(X).Text = CStr(i)
        Next X


        ' lets compute total Team Field Goals ATTEMPTED
        For X = 0 To 1
            ' In the shooting blocks i counts attempts and E counts makes.
            i = 0
            E = 0

            'lets take the stats of the player lineup
            For iBackup = 1 To Teams(X).NumPlayers

                Advantage = False
                For iOrigBackup = 1 To 5
                    If TeamRosters(X, iBackup).PlayerID = CourtPlayers(X, iOrigBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iOrigBackup).FGA
                        E = E + CourtStats(X, iOrigBackup).FGM
                    End If
                Next iOrigBackup

                If Advantage = False Then
                    i = i + BoxScores(X, iBackup).FGA
                    E = E + BoxScores(X, iBackup).FGM
                End If
            Next iBackup

            labTeamFG(X).Text = CStr(E) & "-" & CStr(i)
            If i > 0 Then
                ' A team with 12 makes in 30 attempts shows ".400".
                labTeamFGPct(X).Text = VB.Format((E / i), ".000")
            Else
                ' Zero attempts shows ".000" instead of dividing by zero.
                labTeamFGPct(X).Text = ".000"
            End If
        Next X

        ' lets compute total Team Free Throws ATTEMPTED
        For X = 0 To 1
            i = 0
            E = 0

            'lets take the stats of the player lineup
            For iBackup = 1 To Teams(X).NumPlayers

                Advantage = False
                For iOrigBackup = 1 To 5
                    If TeamRosters(X, iBackup).PlayerID = CourtPlayers(X, iOrigBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iOrigBackup).FTA
                        E = E + CourtStats(X, iOrigBackup).FTM
                    End If
                Next iOrigBackup

                If Advantage = False Then
                    i = i + BoxScores(X, iBackup).FTA
                    E = E + BoxScores(X, iBackup).FTM
                End If
            Next iBackup

            labTeamFT(X).Text = CStr(E) & "-" & CStr(i)
            If i > 0 Then
                labTeamFTPct(X).Text = VB.Format((E / i), ".000")
            Else
                labTeamFTPct(X).Text = ".000"
            End If
        Next X

        ' lets compute total Team Three Pointers ATTEMPTED
        For X = 0 To 1
            i = 0
            E = 0

            'lets take the stats of the player lineup
            For iBackup = 1 To Teams(X).NumPlayers

                Advantage = False
                For iOrigBackup = 1 To 5
                    If TeamRosters(X, iBackup).PlayerID = CourtPlayers(X, iOrigBackup).PlayerID Then
                        Advantage = True
                        i = i + CourtStats(X, iOrigBackup).FGA3
                        E = E + CourtStats(X, iOrigBackup).FGM3
                    End If
                Next iOrigBackup

                If Advantage = False Then
                    i = i + BoxScores(X, iBackup).FGA3
                    E = E + BoxScores(X, iBackup).FGM3
                End If
            Next iBackup

            labTeamFG3(X).Text = CStr(E) & "-" & CStr(i)
            If i > 0 Then
                labTeamFG3Pct(X).Text = VB.Format((E / i), ".000")
            Else
                labTeamFG3Pct(X).Text = ".000"
            End If
        Next X

        With frmTopBar
            ' Referee buttons depend only on the control flag being 1; timeout buttons also
            ' require possession and remaining timeouts.
            If HomeControl = 1 Then
                .butWorkRef0.Enabled = True
                .butYellRef0.Enabled = True
                'lets check if we have a timeout
                If Game.Possession = 0 Then
                    ' A home timeout is offered only while home has the ball and has at least one
                    ' of that type left.
                    If Game.HomeFullTimeOuts > 0 Then
                        .butFullTimeout0.Enabled = True
                    Else
                        .butFullTimeout0.Enabled = False
                    End If
                    'lets check if we have a 30 sec timeout
                    If Game.Home30sTimeOuts > 0 Then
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

            ' Away buttons follow the same rules, using VisitorControl, possession 1 and the away
            ' timeout counts.
            If VisitorControl = 1 Then
                .butWorkRef1.Enabled = True
                .butYellRef1.Enabled = True
                'lets check if we have a timeout
                If Game.Possession = 1 Then
                    If Game.AwayFullTimeOuts > 0 Then
                        .butFullTimeout1.Enabled = True
                    Else
                        .butFullTimeout1.Enabled = False
                    End If
                    'lets check if we have a 30 sec timeout
                    If Game.Away30sTimeOuts > 0 Then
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

#End Region

#Region "UpdateStats"
    ''' <summary>
    ''' Value1 is the points just scored by the team in possession; Game.ScoreHome and
    ''' Game.ScoreAway must already include them, because the lead and tie checks compare the
    ''' updated score.
    ''' </summary>
    Private Sub UpdateStats(ByRef Value1 As Short)
        ' Only 2-point scores from ball position 12 or more count as points in the paint; free
        ' throws and threes are excluded.
        If Game.BallPosition >= 12 And Value1 = 2 Then
            'layup
            Teams(Game.Possession).PointsInPaint = Teams(Game.Possession).PointsInPaint + Value1
            'points in paint
        End If

        ' Any score made while the second-chance flag is set, whatever its value, is added to
        ' second-chance points.
        If PlayCall.SecondChance = True Then
            Teams(Game.Possession).SecondChancePoints = Teams(Game.Possession).SecondChancePoints + Value1
        End If

        If Game.Possession = 0 Then
            'home team in possession

            If Game.ScoreHome > Game.ScoreAway Then
                If Game.ScoreHome - Game.ScoreAway > Teams(0).BiggestLead Then
                    Teams(0).BiggestLead = Game.ScoreHome - Game.ScoreAway
                End If
                ' Counts a lead change when the scoring team was level or behind before this
                ' score: away 51, home goes from 50 to 52, and 52-2 = 50 is at most 51, so it
                ' counts; the same happens from a 50-50 tie.
                If Game.ScoreHome - Value1 <= Game.ScoreAway Then
                    Game.LeadChanges = Game.LeadChanges + 1
                End If

            End If
        Else
            'away team in possession

            If Game.ScoreAway > Game.ScoreHome Then
                If Game.ScoreAway - Game.ScoreHome > Teams(1).BiggestLead Then
                    Teams(1).BiggestLead = Game.ScoreAway - Game.ScoreHome
                End If
                If Game.ScoreAway - Value1 <= Game.ScoreHome Then
                    Game.LeadChanges = Game.LeadChanges + 1
                End If

                'away team is now leading (from whenever)
            End If
        End If

        ' A tie is counted each time the score is level right after a basket.
        If Game.ScoreHome = Game.ScoreAway Then
            Game.Ties = Game.Ties + 1
        End If

    End Sub

#End Region

#Region "timeout"
    Public Sub CheckForTimeOut()
        ' The flag is cleared only after TimeOut returns, so a media timeout runs once per flagged
        ' mark, even if this is called repeatedly.
        If Game.MediaTimeOut = True Then
            ' The -1 is set before TimeOut runs, so it sees no calling team.
            TimeOutTeam = -1 'no controlling team
            TimeOut()
            ' One media timeout per mark: the clock sets the flag again at the next one.
            Game.MediaTimeOut = False
        End If
    End Sub

#End Region

End Class
