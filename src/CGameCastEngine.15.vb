' Fills the post-game summary form from the engine's team totals, its two box-score tables, the
' game clock's score checkpoints and the per-player roster stats. The Short total fields and the
' two DataTables are class state, and they must be filled before DisplayConclusion runs, since it
' only reads them. Index 0 of teams, rosterPlayers and rosterPlayerStats is the home side and
' index 1 the away side, which is how the arena, logos and leader panels are matched up. The
' method writes labels, binds and shapes the two stats grids, picks a top player per team by a
' weighted rating, and fills either two per-team panels or one game panel depending on
' GameClock.IsEndOfGame.
Imports EVBEMEX.modGlobal

Partial Public Class CGameCastEngine
    ''' <summary>
    ''' Running team totals that DisplayConclusion copies into the team stat labels; rebounds are
    ''' kept split into offensive and defensive and are summed only for display.
    ''' </summary>
    Private HomeTotalPoints, HomeTotalFGM, HomeTotalFGA, HomeTotalFTM, HomeTotalFTA As Short
    Private HomeTotalFGM3, HomeTotalFGA3, HomeTotalAssists, HomeTotalORebs, HomeTotalDRebs, HomeTotalSteals, HomeTotalBlocks, HomeTotalTurnovers, HomeTotalFouls, AwayTotalPoints, AwayTotalFGM As Short
    Private AwayTotalFGA, AwayTotalFTM, AwayTotalFTA, AwayTotalFGM3, AwayTotalFGA3, AwayTotalAssists, AwayTotalORebs, AwayTotalDRebs, AwayTotalSteals, AwayTotalBlocks, AwayTotalTurnovers, AwayTotalFouls As Short
    'database table for score box
    Private HomeBoxTable, AwayBoxTable As System.Data.DataTable

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Name : Private sub DisplayConclusion 
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Private Sub DisplayConclusion()
        Dim Leader(2), LeadLock As Short
        Dim FurstPlayer As Short
        Dim i, LeadPlay As Short
        Dim Idx As Short
        Dim LeadMan As Short

        With frmPostGame
            ' Tournament games leave the arena blank; otherwise the home side's arena (teams(0))
            ' is shown.
            If Tournament = False Then
                .labArena.Text = teams(0).Arena
            Else
                .labArena.Text = ""
            End If
            ' A ranked team gets its rank as a prefix, so rank 5 shows as "(5) " before the
            ' upper-cased school name; rank 0 or below shows the name alone.
            If (TeamList.Item(VisitorID).Rank > 0) Then
                .labAwayTeam0.Text = "(" & TeamList.Item(VisitorID).Rank & ") " & UCase(TeamList.Item(VisitorID).GetSchoolName)
                .labAwayTeam1.Text = "(" & TeamList.Item(VisitorID).Rank & ") " & UCase(TeamList.Item(VisitorID).GetSchoolName)
            Else
                .labAwayTeam0.Text = UCase(TeamList.Item(VisitorID).GetSchoolName)
                .labAwayTeam1.Text = UCase(TeamList.Item(VisitorID).GetSchoolName)
            End If
            ' Image.FromFile throws when the file is missing, so the logo is loaded only after
            ' fileExists confirms the path; each of the three picture boxes gets its own loaded
            ' Image.
            If fileExists(League.GetLogoPath & TeamList.Item(VisitorID).GetLogoPath) = True Then
                .imgAwayLogo0.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(VisitorID).GetLogoPath)
                .imgAwayLogo1.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(VisitorID).GetLogoPath)
                .imgAwayLogo2.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(VisitorID).GetLogoPath)
            Else
                .imgAwayLogo0.Image = Nothing
                .imgAwayLogo1.Image = Nothing
                .imgAwayLogo2.Image = Nothing
            End If
            .labAwayMascot.Text = TeamList.Item(VisitorID).GetMascotName
            .labAwayScore.Text = GameClock.ScoreAway
            If TeamList.Item(HomeID).Rank > 0 Then
                .labHomeTeam0.Text = "(" & TeamList.Item(HomeID).Rank & ") " & UCase(TeamList.Item(HomeID).GetSchoolName)
                .labHomeTeam1.Text = "(" & TeamList.Item(HomeID).Rank & ") " & UCase(TeamList.Item(HomeID).GetSchoolName)
            Else
                .labHomeTeam0.Text = UCase(TeamList.Item(HomeID).GetSchoolName)
                .labHomeTeam1.Text = UCase(TeamList.Item(HomeID).GetSchoolName)
            End If
            If fileExists(League.GetLogoPath & TeamList.Item(HomeID).GetLogoPath) = True Then
                .imgHomeLogo0.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(HomeID).GetLogoPath)
                .imgHomeLogo1.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(HomeID).GetLogoPath)
                .imgHomeLogo2.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(HomeID).GetLogoPath)
            Else
                .imgHomeLogo0.Image = Nothing
                .imgHomeLogo1.Image = Nothing
                .imgHomeLogo2.Image = Nothing
            End If
            .labHomeMascot.Text = TeamList.Item(HomeID).GetMascotName
            .labHomeScore.Text = GameClock.ScoreHome
            UpdateToSubPage()
            .labTeamStat0.Text = AwayTotalPoints
            .labTeamStat1.Text = AwayTotalFouls
            ' Timeouts are shown as full-timeout count, a slash, then 30-second count.
            .labTeamStat2.Text = GameClock.AwayFullTimeOuts & "/" & GameClock.Away30sTimeOuts
            .labTeamStat3.Text = AwayTotalORebs
            .labTeamStat4.Text = AwayTotalORebs + AwayTotalDRebs
            .labTeamStat5.Text = AwayTotalBlocks
            .labTeamStat6.Text = AwayTotalSteals
            .labTeamStat7.Text = AwayTotalAssists
            .labTeamStat8.Text = AwayTotalTurnovers
            .labTeamStat9.Text = AwayTotalFGM & "-" & AwayTotalFGA
            ' The attempts guard avoids dividing by zero. Short divided by Short gives a Double,
            ' so 25 made of 60 tried is 0.41666, which formats as ".417".
            If AwayTotalFGA > 0 Then
                .labTeamStat10.Text = Format(AwayTotalFGM / AwayTotalFGA, ".000")
            Else
                .labTeamStat10.Text = ".000"
            End If
            .labTeamStat11.Text = AwayTotalFTM & "-" & AwayTotalFTA
            If AwayTotalFTA > 0 Then
                .labTeamStat12.Text = Format(AwayTotalFTM / AwayTotalFTA, ".000")
            Else
                .labTeamStat12.Text = ".000"
            End If
            .labTeamStat13.Text = AwayTotalFGM3 & "-" & AwayTotalFGA3
            If AwayTotalFGA3 > 0 Then
                .labTeamStat14.Text = Format(AwayTotalFGM3 / AwayTotalFGA3, ".000")
            Else
                .labTeamStat14.Text = ".000"
            End If
            ' Index 1 of teams is the away side, so these four values sit under the away totals;
            ' teams(0) feeds the matching home labels further down.
            .labTeamStat15.Text = teams(1).PointsInPaint
            .labTeamStat16.Text = teams(1).SecondChancePoints
            .labTeamStat17.Text = teams(1).FastBreakPoints
            .labTeamStat18.Text = teams(1).BiggestLead
            .labTeamStat19.Text = HomeTotalPoints
            .labTeamStat20.Text = HomeTotalFouls
            .labTeamStat21.Text = GameClock.HomeFullTimeOuts & "/" & GameClock.Home30sTimeOuts
            .labTeamStat22.Text = HomeTotalORebs
            .labTeamStat23.Text = HomeTotalORebs + HomeTotalDRebs
            .labTeamStat24.Text = HomeTotalBlocks
            .labTeamStat25.Text = HomeTotalSteals
            .labTeamStat26.Text = HomeTotalAssists
            .labTeamStat27.Text = HomeTotalTurnovers
            .labTeamStat28.Text = HomeTotalFGM & "-" & HomeTotalFGA
            If HomeTotalFGA > 0 Then
                .labTeamStat29.Text = Format(HomeTotalFGM / HomeTotalFGA, ".000")
            Else
                .labTeamStat29.Text = ".000"
            End If
            .labTeamStat30.Text = HomeTotalFTM & "-" & HomeTotalFTA
            If HomeTotalFTA > 0 Then
                .labTeamStat31.Text = Format(HomeTotalFTM / HomeTotalFTA, ".000")
            Else
                .labTeamStat31.Text = ".000"
            End If
            .labTeamStat32.Text = HomeTotalFGM3 & "-" & HomeTotalFGA3
            If HomeTotalFGA3 > 0 Then
                .labTeamStat33.Text = Format(HomeTotalFGM3 / HomeTotalFGA3, ".000")
            Else
                .labTeamStat33.Text = ".000"
            End If
            .labTeamStat34.Text = teams(0).PointsInPaint
            .labTeamStat35.Text = teams(0).SecondChancePoints
            .labTeamStat36.Text = teams(0).FastBreakPoints
            .labTeamStat37.Text = teams(0).BiggestLead

            ' The grids bind through their BindingSource, and the columns are generated from the
            ' DataTable. The width and visibility loops below therefore only work after this
            ' binding.
            .HomeSource.DataSource = HomeBoxTable
            .HomeStatsGrid.DataSource = .HomeSource
            .AwaySource.DataSource = AwayBoxTable
            .AwayStatsGrid.DataSource = .AwaySource

            ' Column 2 is made wide and left-aligned, columns 6, 8 and 10 get a middle width, and
            ' the rest are narrow. Column 18 is sized here and then hidden by the next loop.
            For i = 0 To 18
                If i = 2 Then
                    .HomeStatsGrid.Columns(i).Width = 127
                ElseIf (i = 6 Or i = 8 Or i = 10) Then
                    .HomeStatsGrid.Columns(i).Width = 59
                Else
                    .HomeStatsGrid.Columns(i).Width = 35
                End If
            Next i
            ' Column 1 and columns 18 to 24 are shrunk to their minimum width and then hidden, so
            ' they stay in the bound table but take no room on screen.
            .HomeStatsGrid.Columns(1).Width = .HomeStatsGrid.Columns(1).MinimumWidth
            .HomeStatsGrid.Columns(1).Visible = False
            For i = 18 To 24
                .HomeStatsGrid.Columns(i).Width = .HomeStatsGrid.Columns(i).MinimumWidth
                .HomeStatsGrid.Columns(i).Visible = False
            Next i
            .HomeStatsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .HomeStatsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Sorting is turned off on every column, so rows stay in the DataTable's order.
            For i = 0 To .HomeStatsGrid.Columns.Count - 1
                .HomeStatsGrid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i

            ' Gives the away grid the same layout as the home grid; both tables must share the
            ' same column order.
            For i = 0 To 18
                If i = 2 Then
                    .AwayStatsGrid.Columns(i).Width = 127
                ElseIf (i = 6 Or i = 8 Or i = 10) Then
                    .AwayStatsGrid.Columns(i).Width = 59
                Else
                    .AwayStatsGrid.Columns(i).Width = 35
                End If
            Next i
            .AwayStatsGrid.Columns(1).Width = .AwayStatsGrid.Columns(1).MinimumWidth
            .AwayStatsGrid.Columns(1).Visible = False
            For i = 18 To 24
                .AwayStatsGrid.Columns(i).Width = .AwayStatsGrid.Columns(i).MinimumWidth
                .AwayStatsGrid.Columns(i).Visible = False
            Next i
            .AwayStatsGrid.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AwayStatsGrid.Columns(2).CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            For i = 0 To .AwayStatsGrid.Columns.Count - 1
                .AwayStatsGrid.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next i
            ' Rates each roster slot from 1 to NumPlayers as Points*2 + ORebs + DRebs + Assists +
            ' Steals*2 + Blocks*2. For example, 10 points, 1 offensive and 2 defensive rebounds, 4
            ' assists, 2 steals and 1 block give 20+1+2+4+4+2 = 33.
            For Idx = 0 To 1
                LeadLock = 0
                For LeadPlay = 1 To teams(Idx).NumPlayers
                    FurstPlayer = 0
                    FurstPlayer = rosterPlayerStats(Idx, LeadPlay).Points * 2 + rosterPlayerStats(Idx, LeadPlay).ORebs + rosterPlayerStats(Idx, LeadPlay).DRebs + rosterPlayerStats(Idx, LeadPlay).Assists + rosterPlayerStats(Idx, LeadPlay).Steals * 2 + rosterPlayerStats(Idx, LeadPlay).Blocks * 2
                    ' The strict comparison keeps the earlier roster slot when two players tie.
                    ' LeadLock starts at 0 for each team but LeadMan is not reset, so a team with
                    ' no rating above zero keeps whatever LeadMan held before.
                    If FurstPlayer > LeadLock Then
                        LeadMan = LeadPlay
                        LeadLock = FurstPlayer
                    End If
                Next LeadPlay
                Leader(Idx) = LeadMan
            Next Idx
            ' A home lead picks side 0, and an away lead or a tied score picks side 1 for the
            ' single game panel.
            If GameClock.ScoreHome > GameClock.ScoreAway Then
                Leader(2) = 0
            Else
                Leader(2) = 1
            End If
            .labAway.Text = teams(1).TeamAbbrev
            ' The score arrays hold running totals at checkpoints, so the points between
            ' checkpoints are differences. For example, 34 at index 5 and 70 at index 10 show 34
            ' and then 36.
            .labA1.Text = GameClock.VisitorScore(5)
            .labA2.Text = GameClock.VisitorScore(10) - GameClock.VisitorScore(5)
            If GameClock.Half <= 2 Then
                .labAOT.Text = "-"
            Else
                ' For each index from 11 to 15 with a positive running total, the overtime label
                ' is overwritten, so the last such index wins and shows all points scored after
                ' index 10.
                For LeadPlay = 11 To 15
                    If GameClock.VisitorScore(LeadPlay) > 0 Then
                        .labAOT.Text = GameClock.VisitorScore(LeadPlay) - GameClock.VisitorScore(10)
                    End If
                Next LeadPlay
            End If
            .labAF.Text = GameClock.ScoreAway
            .labHome.Text = teams(0).TeamAbbrev
            .labH1.Text = GameClock.HomeScore(5)
            .labH2.Text = GameClock.HomeScore(10) - GameClock.HomeScore(5)
            If GameClock.Half <= 2 Then
                .labHOT.Text = "-"
            Else
                For LeadPlay = 11 To 15
                    If GameClock.HomeScore(LeadPlay) > 0 Then
                        .labHOT.Text = GameClock.HomeScore(LeadPlay) - GameClock.HomeScore(10)
                    End If
                Next LeadPlay
            End If
            .labHF.Text = GameClock.ScoreHome
            .labLC.Text = GameClock.LeadChanges
            .labTie.Text = GameClock.Ties
            ' Before the end of the game, each side gets its own panel for its top-rated player.
            ' At the end, only the winning side's top player is shown. These player photos are
            ' loaded without a file check, unlike the team logos above.
            If GameClock.IsEndOfGame = False Then
                .imgPOTHlogo0.Image = Image.FromFile(League.GetLogoPath & teams(0).LogoPath)
                .imgPlayer0.Image = Image.FromFile(League.GetPhotoPath & rosterPlayers(0, Leader(0)).Photo)
                .labPlayer0.Text = UCase(rosterPlayers(0, Leader(0)).PlayerName)
                .labPoints0.Text = rosterPlayerStats(0, Leader(0)).Points
                .labRebs0.Text = rosterPlayerStats(0, Leader(0)).ORebs + rosterPlayerStats(0, Leader(0)).DRebs
                .labBlocks0.Text = rosterPlayerStats(0, Leader(0)).Blocks
                .labSteals0.Text = rosterPlayerStats(0, Leader(0)).Steals
                .labAssists0.Text = rosterPlayerStats(0, Leader(0)).Assists
                .imgPOTHlogo1.Image = Image.FromFile(League.GetLogoPath & teams(1).LogoPath)
                .imgPlayer1.Image = Image.FromFile(League.GetPhotoPath & rosterPlayers(1, Leader(1)).Photo)
                .labPlayer1.Text = UCase(rosterPlayers(1, Leader(1)).PlayerName)
                .labPoints1.Text = rosterPlayerStats(1, Leader(1)).Points
                .labRebs1.Text = rosterPlayerStats(1, Leader(1)).ORebs + rosterPlayerStats(1, Leader(1)).DRebs
                .labBlocks1.Text = rosterPlayerStats(1, Leader(1)).Blocks
                .labSteals1.Text = rosterPlayerStats(1, Leader(1)).Steals
                .labAssists1.Text = rosterPlayerStats(1, Leader(1)).Assists
                ' In this branch the second-half columns are replaced by a dash, so they show no
                ' value.
                .labA2.Text = "-"
                .labH2.Text = "-"
            Else
                ' Leader(2) chooses the side, and that side's Leader entry chooses the roster slot
                ' shown in the single panel.
                Idx = Leader(2)
                .imgPOTGlogo.Image = Image.FromFile(League.GetLogoPath & teams(Idx).LogoPath)
                .imgPlayer2.Image = Image.FromFile(League.GetPhotoPath & rosterPlayers(Idx, Leader(Idx)).Photo)
                .labPlayer2.Text = UCase(rosterPlayers(Idx, Leader(Idx)).PlayerName)
                .labPoints2.Text = rosterPlayerStats(Idx, Leader(Idx)).Points
                .labRebs2.Text = rosterPlayerStats(Idx, Leader(Idx)).ORebs + rosterPlayerStats(Idx, Leader(Idx)).DRebs
                .labBlocks2.Text = rosterPlayerStats(Idx, Leader(Idx)).Blocks
                .labSteals2.Text = rosterPlayerStats(Idx, Leader(Idx)).Steals
                .labAssists2.Text = rosterPlayerStats(Idx, Leader(Idx)).Assists
            End If
        End With
        ' When ResumeAfterHalftime is True, clearing the pause check box lets the game run on once the summary is
        ' filled.
        If ResumeAfterHalftime = True Then
            frmGameCast.chkPause.CheckState = CheckState.Unchecked
        End If
    End Sub
End Class
