' Fills the post-game form with the final box score: team headers with rank, logo and mascot, team
' totals and shooting percentages, per-player grids bound to the home and away box tables, half
' and overtime line scores, and the top performer. Index 0 of Teams, BoxScores and TeamRosters is
' the home side and index 1 the visitor, while the headers come from TeamList through HomeID and
' VisitorID. When the game has not ended, one top player per team is shown; once it ends, only the
' winning side's top player is. The last step touches the game screen's pause box.
Option Strict Off
Option Explicit On

Partial Public Class CGameEngine

    ''' <summary>
    ''' Reads the totals, box tables and line scores gathered by the engine and writes each into a
    ''' control on frmPostGame; order matters only because labA2 and labH2 are first set in the line
    ''' score and then overwritten in the not-ended branch.
    ''' </summary>
    Private Sub DisplayBoxScore()

        Dim bestScore, score As Short
        ' Slots 0 and 1 hold the top player number for home and away; slot 2 holds the index of
        ' the winning side, which picks one of the first two once the game ends.
        Dim topPlayer(2) As Short
        Dim player, idx, bestPlayer As Short

        With frmPostGame
            ' In a tournament the arena label is blanked; otherwise it shows the arena of
            ' Teams(0), the home side.
            If Tournament Then
                .labArena.Text = ""
            Else
                .labArena.Text = Teams(0).Arena
            End If

            ' A rank above zero goes in front of the uppercased school name, so rank 5 and "State"
            ' give "(5) STATE"; an unranked team shows the name alone. Both label copies get the
            ' same text.
            If TeamList(VisitorID).Rank > 0 Then
                .labAwayTeam0.Text = "(" & TeamList(VisitorID).Rank & ") " & UCase(TeamList(VisitorID).GetSchoolName)
                .labAwayTeam1.Text = "(" & TeamList(VisitorID).Rank & ") " & UCase(TeamList(VisitorID).GetSchoolName)
            Else
                .labAwayTeam0.Text = UCase(TeamList(VisitorID).GetSchoolName)
                .labAwayTeam1.Text = UCase(TeamList(VisitorID).GetSchoolName)
            End If

            ' One logo file feeds three picture boxes; when it is missing all three are set to
            ' Nothing, so no logo from an earlier display stays on the form.
            If fileExists(League.GetLogoPath & TeamList(VisitorID).GetLogoPath) Then
                .imgAwayLogo0.Image = Image.FromFile(League.GetLogoPath & TeamList(VisitorID).GetLogoPath)
                .imgAwayLogo1.Image = Image.FromFile(League.GetLogoPath & TeamList(VisitorID).GetLogoPath)
                .imgAwayLogo2.Image = Image.FromFile(League.GetLogoPath & TeamList(VisitorID).GetLogoPath)
            Else
                .imgAwayLogo0.Image = Nothing
                .imgAwayLogo1.Image = Nothing
                .imgAwayLogo2.Image = Nothing
            End If

            .labAwayMascot.Text = TeamList(VisitorID).GetMascotName
            .labAwayScore.Text = CStr(Game.ScoreAway)
            If TeamList(HomeID).Rank > 0 Then
                .labHomeTeam0.Text = "(" & TeamList(HomeID).Rank & ") " & UCase(TeamList(HomeID).GetSchoolName)
                .labHomeTeam1.Text = "(" & TeamList(HomeID).Rank & ") " & UCase(TeamList(HomeID).GetSchoolName)
            Else
                .labHomeTeam0.Text = UCase(TeamList(HomeID).GetSchoolName)
                .labHomeTeam1.Text = UCase(TeamList(HomeID).GetSchoolName)
            End If

            If fileExists(League.GetLogoPath & TeamList(HomeID).GetLogoPath) Then
                .imgHomeLogo0.Image = Image.FromFile(League.GetLogoPath & TeamList(HomeID).GetLogoPath)
                .imgHomeLogo1.Image = Image.FromFile(League.GetLogoPath & TeamList(HomeID).GetLogoPath)
                .imgHomeLogo2.Image = Image.FromFile(League.GetLogoPath & TeamList(HomeID).GetLogoPath)
            Else
                .imgHomeLogo0.Image = Nothing
                .imgHomeLogo1.Image = Nothing
                .imgHomeLogo2.Image = Nothing
            End If

            .labHomeMascot.Text = TeamList(HomeID).GetMascotName
            .labHomeScore.Text = CStr(Game.ScoreHome)

            UpdateToSubPage()

            ' Away figures fill labTeamStat0 to 18 and home figures 19 to 37 in the same order;
            ' timeouts show as full/30-second, and rebounds as offensive plus defensive, e.g. 9 +
            ' 22 = 31.
            .labTeamStat0.Text = CStr(AwayTotalPoints)
            .labTeamStat1.Text = CStr(AwayTotalFouls)
            .labTeamStat2.Text = CStr(Game.AwayFullTimeOuts) & "/" & CStr(Game.Away30sTimeOuts)
            .labTeamStat3.Text = CStr(AwayTotalORebs)
            .labTeamStat4.Text = CStr(AwayTotalORebs + AwayTotalDRebs)
            .labTeamStat5.Text = CStr(AwayTotalBlocks)
            .labTeamStat6.Text = CStr(AwayTotalSteals)
            .labTeamStat7.Text = CStr(AwayTotalAssists)
            .labTeamStat8.Text = CStr(AwayTotalTurnovers)
            .labTeamStat9.Text = CStr(AwayTotalFGM) & "-" & CStr(AwayTotalFGA)
            .labTeamStat10.Text = Format(AwayTotalFGM / AwayTotalFGA, ".000")
            .labTeamStat11.Text = CStr(AwayTotalFTM) & "-" & CStr(AwayTotalFTA)

            ' Percentages use the ".000" format, so 7 made of 20 gives ".350"; with no attempts
            ' the label is set to ".000" directly instead of dividing.
            If AwayTotalFTA > 0 Then
                .labTeamStat12.Text = Format(AwayTotalFTM / AwayTotalFTA, ".000")
            Else
                .labTeamStat12.Text = ".000"
            End If

            .labTeamStat13.Text = CStr(AwayTotalFGM3) & "-" & CStr(AwayTotalFGA3)
            If AwayTotalFGA3 > 0 Then
                .labTeamStat14.Text = Format(AwayTotalFGM3 / AwayTotalFGA3, ".000")
            Else
                .labTeamStat14.Text = ".000"
            End If

            ' The away side's paint, second-chance, fast-break and biggest-lead figures come from
            ' Teams(1); the home block below reads them from Teams(0).
            .labTeamStat15.Text = CStr(Teams(1).PointsInPaint)
            .labTeamStat16.Text = CStr(Teams(1).SecondChancePoints)
            .labTeamStat17.Text = CStr(Teams(1).FastBreakPoints)
            .labTeamStat18.Text = CStr(Teams(1).BiggestLead)

            .labTeamStat19.Text = CStr(HomeTotalPoints)
            .labTeamStat20.Text = CStr(HomeTotalFouls)
            .labTeamStat21.Text = CStr(Game.HomeFullTimeOuts) & "/" & CStr(Game.Home30sTimeOuts)
            .labTeamStat22.Text = CStr(HomeTotalORebs)

            .labTeamStat23.Text = CStr(HomeTotalORebs + HomeTotalDRebs)

            ' his, hit and him sit in the positions that the away block gives to blocks, turnovers
            ' and free throws made.
            .labTeamStat24.Text = CStr(his)
            .labTeamStat25.Text = CStr(HomeTotalSteals)
            .labTeamStat26.Text = CStr(HomeTotalAssists)
            .labTeamStat27.Text = CStr(hit)
            .labTeamStat28.Text = CStr(HomeTotalFGM) & "-" & CStr(HomeTotalFGA)

            .labTeamStat29.Text = Format(HomeTotalFGM / HomeTotalFGA, ".000")
            .labTeamStat30.Text = CStr(him) & "-" & CStr(HomeTotalFTA)

            If HomeTotalFTA > 0 Then
                .labTeamStat31.Text = Format(him / HomeTotalFTA, ".000")
            Else
                .labTeamStat31.Text = ".000"
            End If
            .labTeamStat32.Text = CStr(HomeTotalFGM3) & "-" & CStr(HomeTotalFGA3)
            If HomeTotalFGA3 > 0 Then
                .labTeamStat33.Text = Format(HomeTotalFGM3 / HomeTotalFGA3, ".000")
            Else
                .labTeamStat33.Text = ".000"
            End If
            .labTeamStat34.Text = CStr(Teams(0).PointsInPaint)
            .labTeamStat35.Text = CStr(Teams(0).SecondChancePoints)
            .labTeamStat36.Text = CStr(Teams(0).FastBreakPoints)
            .labTeamStat37.Text = CStr(Teams(0).BiggestLead)

            ' HomeBoxTable feeds the home grid and AwayBoxTable the away grid through their binding sources.
            .HomeSource.DataSource = HomeBoxTable
            .HomeStatsGrid.DataSource = .HomeSource
            .AwaySource.DataSource = AwayBoxTable
            .AwayStatsGrid.DataSource = .AwaySource

            ' Columns 0 to 18 get fixed widths: 127 for column 2, 59 for columns 6, 8 and 10, and
            ' 35 for the rest; the bound table needs at least 25 columns, since indices up to 24
            ' are used below.
            For idx = 0 To 18
                If idx = 2 Then
                    .HomeStatsGrid.Columns(idx).Width = 127
                ElseIf idx = 6 Or idx = 8 Or idx = 10 Then
                    .HomeStatsGrid.Columns(idx).Width = 59
                Else
                    .HomeStatsGrid.Columns(idx).Width = 35
                End If
            Next idx

            ' Column 1 and columns 18 to 24 are shrunk to their minimum width and hidden, so the
            ' width column 18 got in the loop above is replaced.
            .HomeStatsGrid.Columns(1).Width = .HomeStatsGrid.Columns(1).MinimumWidth
            .HomeStatsGrid.Columns(1).Visible = False

            For idx = 18 To 24
                .HomeStatsGrid.Columns(idx).Width = .HomeStatsGrid.Columns(idx).MinimumWidth
                .HomeStatsGrid.Columns(idx).Visible = False

            Next idx

            ' Column 2 is left aligned in both header and cells, while the other columns keep the
            ' grid's default alignment.
            .HomeStatsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HomeStatsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft


            ' With sorting off on every column, clicking a header cannot reorder rows, so they
            ' stay in the bound table's order.
            For idx = 0 To .HomeStatsGrid.Columns.Count - 1
                .HomeStatsGrid.Columns(idx).SortMode = DataGridViewColumnSortMode.NotSortable
            Next idx

            ' The away grid gets the same layout as the home grid, column for column.
            For idx = 0 To 18
                If idx = 2 Then
                    .AwayStatsGrid.Columns(idx).Width = 127
                ElseIf idx = 6 Or idx = 8 Or idx = 10 Then
                    .AwayStatsGrid.Columns(idx).Width = 59
                Else
                    .AwayStatsGrid.Columns(idx).Width = 35
                End If
            Next idx

            .AwayStatsGrid.Columns(1).Width = .AwayStatsGrid.Columns(1).MinimumWidth
            .AwayStatsGrid.Columns(1).Visible = False


            For idx = 18 To 24
                .AwayStatsGrid.Columns(idx).Width = .AwayStatsGrid.Columns(idx).MinimumWidth
                .AwayStatsGrid.Columns(idx).Visible = False
            Next idx

            .AwayStatsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AwayStatsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            For idx = 0 To .AwayStatsGrid.Columns.Count - 1
                .AwayStatsGrid.Columns(idx).SortMode = DataGridViewColumnSortMode.NotSortable
            Next idx

            ' Top-player score is Points*2 + ORebs + DRebs + Assists + Steals*2 + Blocks*2. For
            ' example, 20 pts, 8 rebounds, 3 assists, 2 steals and 1 block give 40+8+3+4+2 = 57.
            ' The strict > keeps the lower player number on a tie, and a team with no stats yet gets
            ' its first player.
            For idx = 0 To 1
                ' bestScore starts at -1 so that any player, even one scoring 0, beats it; players
                ' are numbered from 1 to NumPlayers.
                bestScore = -1
                For player = 1 To Teams(idx).NumPlayers
                    score = 0
                    ' score is a Short, so the weighted sum has to stay under 32767.
                    score = (BoxScores(idx, player).Points * 2) + (BoxScores(idx, player).ORebs + BoxScores(idx, player).DRebs + BoxScores(idx, player).Assists + BoxScores(idx, player).Steals * 2) + (BoxScores(idx, player).Blocks * 2)
                    If score > bestScore Then
                        bestPlayer = player
                        bestScore = score
                    End If
                Next player
                topPlayer(idx) = bestPlayer 'topPlayer(idx) stores index of top performer on home(0) or away(1)
            Next idx

            ' Home counts as the winner only with a strictly higher score; a tie puts 1, the away
            ' side, in slot 2.
            If Game.ScoreHome > Game.ScoreAway Then
                topPlayer(2) = 0
            Else
                topPlayer(2) = 1
            End If

            .labAway.Text = Teams(1).TeamAbbrev
            ' The line score treats VisitorScore as running totals: the first cell shows entry 5
            ' and the second shows entry 10 minus entry 5, so 34 and 71 give 34 and 37.
            .labA1.Text = CStr(Game.VisitorScore(5))
            .labA2.Text = CStr(Game.VisitorScore(10) - Game.VisitorScore(5))
            ' With Half at 2 or less there is no overtime and the label shows "-"; otherwise each
            ' of entries 11 to 15 that is above zero overwrites the label, so the last nonzero one
            ' minus entry 10 gives the overtime points, e.g. 80 - 71 = 9.
            If Game.Half <= 2 Then
                .labAOT.Text = "-"
            Else
                For player = 11 To 15
                    If Game.VisitorScore(player) > 0 Then
                        .labAOT.Text = CStr(Game.VisitorScore(player) - Game.VisitorScore(10))
                    End If
                Next player
            End If
            .labAF.Text = CStr(Game.ScoreAway)


            .labHome.Text = Teams(0).TeamAbbrev
            ' The home line reads HomeScore in the same way as the visitor line reads
            ' VisitorScore.
            .labH1.Text = CStr(Game.HomeScore(5))
            .labH2.Text = CStr(Game.HomeScore(10) - Game.HomeScore(5))
            If Game.Half <= 2 Then
                .labHOT.Text = "-"
            Else

                For player = 11 To 15
                    If Game.HomeScore(player) > 0 Then
                        .labHOT.Text = CStr(Game.HomeScore(player) - Game.HomeScore(10))
                    End If
                Next player
            End If
            .labHF.Text = CStr(Game.ScoreHome)

            .labLC.Text = CStr(Game.LeadChanges)
            .labTie.Text = CStr(Game.Ties)

            ' Before the game ends both teams' top players are shown side by side and the
            ' second-period cells are replaced by "-"; after it ends only the winning side's top
            ' player fills the third panel.
            If Game.IsEndOfGame = False Then

                .imgPOTHlogo0.Image = Image.FromFile(League.GetLogoPath & Teams(0).LogoPath)
                ' These logo and photo paths are loaded without the fileExists check used for the
                ' headers, so each file must exist.
                .imgPlayer0.Image = Image.FromFile(League.GetPhotoPath & TeamRosters(0, topPlayer(0)).Photo)
                .labPlayer0.Text = UCase(TeamRosters(0, topPlayer(0)).PlayerName)
                .labPoints0.Text = CStr(BoxScores(0, topPlayer(0)).Points)
                .labRebs0.Text = CStr(BoxScores(0, topPlayer(0)).ORebs + BoxScores(0, topPlayer(0)).DRebs)
                .labBlocks0.Text = CStr(BoxScores(0, topPlayer(0)).Blocks)
                .labSteals0.Text = CStr(BoxScores(0, topPlayer(0)).Steals)
                .labAssists0.Text = CStr(BoxScores(0, topPlayer(0)).Assists)

                .imgPOTHlogo1.Image = Image.FromFile(League.GetLogoPath & Teams(1).LogoPath)
                .imgPlayer1.Image = Image.FromFile(League.GetPhotoPath & TeamRosters(1, topPlayer(1)).Photo)
                .labPlayer1.Text = UCase(TeamRosters(1, topPlayer(1)).PlayerName)
                .labPoints1.Text = CStr(BoxScores(1, topPlayer(1)).Points)
                .labRebs1.Text = CStr(BoxScores(1, topPlayer(1)).ORebs + BoxScores(1, topPlayer(1)).DRebs)
                .labBlocks1.Text = CStr(BoxScores(1, topPlayer(1)).Blocks)
                .labSteals1.Text = CStr(BoxScores(1, topPlayer(1)).Steals)
                .labAssists1.Text = CStr(BoxScores(1, topPlayer(1)).Assists)

                .labA2.Text = "-"
                .labH2.Text = "-"
            Else
                ' topPlayer(2) picks the side, then that side's slot picks its player, so with
                ' home ahead idx is 0 and the home top player is shown.
                idx = topPlayer(2)  'winning team
                .imgPOTGlogo.Image = Image.FromFile(League.GetLogoPath & Teams(idx).LogoPath)
                .imgPlayer2.Image = Image.FromFile(League.GetPhotoPath & TeamRosters(idx, topPlayer(idx)).Photo)
                .labPlayer2.Text = UCase(TeamRosters(idx, topPlayer(idx)).PlayerName)
                .labPoints2.Text = CStr(BoxScores(idx, topPlayer(idx)).Points)
                .labRebs2.Text = CStr(BoxScores(idx, topPlayer(idx)).ORebs + BoxScores(idx, topPlayer(idx)).DRebs)
                .labBlocks2.Text = CStr(BoxScores(idx, topPlayer(idx)).Blocks)
                .labSteals2.Text = CStr(BoxScores(idx, topPlayer(idx)).Steals)
                .labAssists2.Text = CStr(BoxScores(idx, topPlayer(idx)).Assists)
            End If

        End With
        ' Once the form is filled, a pending halftime resume unchecks the game screen's pause box.
        If ResumeAfterHalftime = True Then
            frmGameScreen.chkPause.CheckState = CheckState.Unchecked
        End If
    End Sub

End Class
