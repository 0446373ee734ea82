''' <summary>
''' Shows a stored pre-game scouting report that compares the loaded coach's team with one opponent.
''' ShowScoutingReport does all the work: it opens the coach's save database, reads one ScoutReport
''' row by ID, and fills the form's label and picture arrays. Those arrays hold the team headers,
''' each starter's per-game stats, bench totals, a per-position advantage marker, a free-text team
''' report and each opposing starter's strengths and weaknesses from the Scouted table. The row's
''' Home flag decides whether the coach's team fills the home or the away column, so each branch
''' writes the same fields into mirrored controls. The load handler docks the form hidden inside
''' frmBackground, and it only becomes visible once ShowScoutingReport has filled every control.
''' </summary>
Public Class frmScoutReport

    ''' <summary>
    ''' Control arrays rebuilt from the form's named controls on each ShowScoutingReport call. The
    ''' code uses index 0 to 4 for the starting positions in the order PG, SG, SF, PF, C. Index 5 of
    ''' the stat labels and marker pictures is the bench row, and labOpponent only uses 0 to 4.
    ''' </summary>
    Private labAwayPlayer() As Label
    Private labAwayStat() As Label
    Private labHomePlayer() As Label
    Private labHomeStat() As Label
    Private labOpponent() As Label
    Private imgAwayAdv() As PictureBox
    Private imgHomeAdv() As PictureBox
    Private imgEqual() As PictureBox

    ''' <summary>
    ''' Makes the form an MDI child of frmBackground and keeps it hidden until ShowScoutingReport
    ''' has filled it. Left is fixed at 36. Top centres the form vertically against the background:
    ''' a background 700 high and a form 500 high give an offset of 100. Int floors odd halves, so a
    ''' 201 difference gives 100, and a form taller by 101 gives -51.
    ''' </summary>
    Sub frmScoutReport_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MdiParent = frmBackground
        Me.Visible = False

        Me.Left = 36
        Me.Top = frmBackground.Top + (Int((frmBackground.Height - Me.Height) / 2))
    End Sub

    ''' <summary>
    ''' Plays the interface beep before closing, matching butClose_Click_1.
    ''' </summary>
    Private Sub butClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills every control from ScoutReport row iReportID in the loaded coach's save file, then
    ''' shows the form. It reads League.CoachLoaded, TeamList, PlayerList and CurrentStatsList, so
    ''' those must already describe the current league. Only the team names, records, ranks, player
    ''' IDs, advantage codes and report text come from the stored row. Player stats and bench totals
    ''' are read live from CurrentStatsList at display time.
    ''' </summary>
    Sub ShowScoutingReport(ByVal iReportID As Integer)
        Dim oRS, oRSPlayer As DAO.Recordset
        Dim dbScoutReport As DAO.Database
        Dim sPath As String
        Dim teamccd As Short
        Dim a As Short

        Dim ppg, apg, rpg, bpg, spg As Double

        ' The arrays are collected again on each call by name prefix, so the indexes used below
        ' depend on how getControlArray orders the matching controls.
        labAwayPlayer = ControlArrayUtils.getControlArray(Me, "labAwayPlayer", "")
        labHomePlayer = ControlArrayUtils.getControlArray(Me, "labHomePlayer", "")
        labAwayStat = ControlArrayUtils.getControlArray(Me, "labAwayStat", "")
        labHomeStat = ControlArrayUtils.getControlArray(Me, "labHomeStat", "")
        labOpponent = ControlArrayUtils.getControlArray(Me, "labOpponent", "")
        imgHomeAdv = ControlArrayUtils.getControlArray(Me, "imgHomeAdv", "")
        imgAwayAdv = ControlArrayUtils.getControlArray(Me, "imgAwayAdv", "")
        imgEqual = ControlArrayUtils.getControlArray(Me, "imgEqual", "")

        ' Hides all eighteen markers first so that exactly one of home, away or equal shows per
        ' row after the branch below. Without this, markers from an earlier report on the same
        ' form instance would stay visible.
        For a = 0 To 5
            imgHomeAdv(a).Visible = False
            imgAwayAdv(a).Visible = False
            imgEqual(a).Visible = False
        Next


        ' ID of the coach's own team, used for that side's name and bench. The opponent side
        ' always comes from the row's OppID.
        teamccd = CoachList.Item(League.CoachLoaded).TeamID

        ' The save file is named after the coach, so a coach with first name A and last name B
        ' reads saves\A B.coa under the application folder.
        sPath = My.Application.Info.DirectoryPath & "\saves\" & CoachList.Item(League.CoachLoaded).GetFirstName & " " & CoachList.Item(League.CoachLoaded).GetLastName & ".coa"
        ' DAO OpenDatabase with Options True opens exclusively and ReadOnly False opens writable.
        ' The connect string supplies the database password. The handle stays open until the end
        ' of this method because the Scouted lookups below reuse it.
        dbScoutReport = DAODBEngine_definst.OpenDatabase(sPath, True, False, ";pwd=tcbenter")

        ' Everything below reads this single row, and it stays open until just before the form is
        ' shown.
        oRS = dbScoutReport.OpenRecordset("SELECT * FROM ScoutReport WHERE ID = " & iReportID)
        labDate.Text = ConvertFullDate(oRS.Fields("GameDate").Value)

        ' Home True puts the coach's team in the home column. Rank and Record belong to the
        ' coach's team, while OppRank, OppRecord and OppID belong to the opponent. A rank above
        ' zero adds a prefix, so rank 7 shows "#7 School Mascot"; rank 0 or less shows the name
        ' alone.
        If oRS.Fields("Home").Value = True Then
            If oRS.Fields("Rank").Value > 0 Then
                labHome.Text = "#" & oRS.Fields("Rank").Value & " " & TeamList.Item(teamccd).GetSchoolName & " " & TeamList.Item(teamccd).GetMascotName
            Else
                labHome.Text = TeamList.Item(teamccd).GetSchoolName & " " & TeamList.Item(teamccd).GetMascotName
            End If

            If oRS.Fields("OppRank").Value > 0 Then
                labAway.Text = "#" & oRS.Fields("OppRank").Value & " " & TeamList.Item(oRS.Fields("OppID").Value).GetSchoolName & " " & TeamList.Item(oRS.Fields("OppID").Value).GetMascotName
            Else
                labAway.Text = TeamList.Item(oRS.Fields("OppID").Value).GetSchoolName & " " & TeamList.Item(oRS.Fields("OppID").Value).GetMascotName
            End If

            ' Records are shown exactly as stored in the row.
            labHomeRec.Text = oRS.Fields("Record").Value
            labAwayRec.Text = oRS.Fields("OppRecord").Value

            'Home Player Profiles
            With PlayerList.Item(oRS.Fields("PG"))
                ' PG holds a PlayerList key. Each starter shows as "#jersey first last", and the
                ' stat line rounds each average to one decimal, so 12.34 ppg prints "12.3 ppg".
                ' Stats are looked up in CurrentStatsList by PlayerID.
                labHomePlayer(0).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(0).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("SG"))
                labHomePlayer(1).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(1).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("SF"))
                labHomePlayer(2).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(2).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("PF"))
                labHomePlayer(3).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(3).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("C"))
                labHomePlayer(4).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(4).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            'Home Bench
            ppg = 0
            ' Accumulators are shared between both benches, so they are zeroed before each sum.
            apg = 0
            rpg = 0
            bpg = 0
            spg = 0
            ' Sums the coach team's depth chart from slot 6 up to NumPlayers and skips slots
            ' holding 0. The bench row is a total of per-game averages rather than an average:
            ' bench players at 4.0 and 6.5 ppg show "10.5 ppg". With NumPlayers below 6 the loop
            ' never runs and every figure shows 0.0.
            For a = 6 To TeamList.Item(teamccd).NumPlayers
                If TeamList.Item(teamccd).GetDepthChart(a) > 0 Then
                    ppg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).PPG
                    apg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).APG
                    rpg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).RPG
                    bpg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).BPG
                    spg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).SPG
                End If
            Next
            ' Only the stat label is filled for the bench row; no player name is written at index
            ' 5.
            labHomeStat(5).Text = Format(ppg, "0.0") & " ppg, " & Format(apg, "0.0") & " apg, " & Format(rpg, "0.0") & " rpg, " & Format(bpg, "0.0") & " bpg, " & Format(spg, "0.0") & " spg"

            'opponent players
            With PlayerList.Item(oRS.Fields("OppPG"))
                ' Opponent starters come from the Opp-prefixed columns and fill the away column in
                ' this branch.
                labAwayPlayer(0).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(0).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppSG"))
                labAwayPlayer(1).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(1).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppSF"))
                labAwayPlayer(2).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(2).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppPF"))
                labAwayPlayer(3).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(3).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppC"))
                labAwayPlayer(4).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(4).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            'Away Bench
            ppg = 0
            apg = 0
            rpg = 0
            bpg = 0
            spg = 0
            ' The same bench total for the opponent, walking the depth chart of the OppID team.
            For a = 6 To TeamList.Item(oRS.Fields("OppID").Value).NumPlayers
                If TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a) > 0 Then
                    ppg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).PPG
                    apg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).APG
                    rpg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).RPG
                    bpg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).BPG
                    spg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).SPG
                End If
            Next
            labAwayStat(5).Text = Format(ppg, "0.0") & " ppg, " & Format(apg, "0.0") & " apg, " & Format(rpg, "0.0") & " rpg, " & Format(bpg, "0.0") & " bpg, " & Format(spg, "0.0") & " spg"


            ' Advantage codes are relative to the coach's team: 0 marks the coach's side, 1 marks
            ' the opponent, and any other value shows the equal marker. Here the coach is home, so
            ' AdvPG 0 lights imgHomeAdv(0) and AdvPG 2 lights imgEqual(0).
            If oRS.Fields("AdvPG").Value = 0 Then
                imgHomeAdv(0).Visible = True
            ElseIf oRS.Fields("AdvPG").Value = 1 Then
                imgAwayAdv(0).Visible = True
            Else
                imgEqual(0).Visible = True
            End If

            If oRS.Fields("AdvSG").Value = 0 Then
                imgHomeAdv(1).Visible = True
            ElseIf oRS.Fields("AdvSG").Value = 1 Then
                imgAwayAdv(1).Visible = True
            Else
                imgEqual(1).Visible = True
            End If

            If oRS.Fields("AdvSF").Value = 0 Then
                imgHomeAdv(2).Visible = True
            ElseIf oRS.Fields("AdvSF").Value = 1 Then
                imgAwayAdv(2).Visible = True
            Else
                imgEqual(2).Visible = True
            End If

            If oRS.Fields("AdvPF").Value = 0 Then
                imgHomeAdv(3).Visible = True
            ElseIf oRS.Fields("AdvPF").Value = 1 Then
                imgAwayAdv(3).Visible = True
            Else
                imgEqual(3).Visible = True
            End If

            If oRS.Fields("AdvC").Value = 0 Then
                imgHomeAdv(4).Visible = True
            ElseIf oRS.Fields("AdvC").Value = 1 Then
                imgAwayAdv(4).Visible = True
            Else
                imgEqual(4).Visible = True
            End If

            ' AdvBench uses row 5, the same index as the bench stat labels.
            If oRS.Fields("AdvBench").Value = 0 Then
                imgHomeAdv(5).Visible = True
            ElseIf oRS.Fields("AdvBench").Value = 1 Then
                imgAwayAdv(5).Visible = True
            Else
                imgEqual(5).Visible = True
            End If

        Else
            'away report

            If oRS.Fields("Rank").Value > 0 Then
                ' Away game: the mirror of the home branch, with the coach's Rank and team on the
                ' away header and the opponent on the home header.
                labAway.Text = "#" & oRS.Fields("Rank").Value & " " & TeamList.Item(teamccd).GetSchoolName & " " & TeamList.Item(teamccd).GetMascotName
            Else
                labAway.Text = TeamList.Item(teamccd).GetSchoolName & " " & TeamList.Item(teamccd).GetMascotName
            End If

            If oRS.Fields("OppRank").Value > 0 Then
                labHome.Text = "#" & oRS.Fields("OppRank").Value & " " & TeamList.Item(oRS.Fields("OppID").Value).GetSchoolName & " " & TeamList.Item(oRS.Fields("OppID").Value).GetMascotName
            Else
                labHome.Text = TeamList.Item(oRS.Fields("OppID").Value).GetSchoolName & " " & TeamList.Item(oRS.Fields("OppID").Value).GetMascotName
            End If

            ' Records are swapped to match the columns: the coach's Record goes to the away label.
            labAwayRec.Text = oRS.Fields("Record").Value
            labHomeRec.Text = oRS.Fields("OppRecord").Value
            'away Player Profiles
            With PlayerList.Item(oRS.Fields("PG").Value)
                ' The coach's starters fill the away column here, in the same PG to C order.
                labAwayPlayer(0).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(0).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("SG").Value)
                labAwayPlayer(1).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(1).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("SF").Value)
                labAwayPlayer(2).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(2).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("PF").Value)
                labAwayPlayer(3).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(3).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("C").Value)
                labAwayPlayer(4).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labAwayStat(4).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            ppg = 0
            apg = 0
            rpg = 0
            bpg = 0
            spg = 0
            ' Coach's bench total goes to labAwayStat(5) in this branch, after the accumulators
            ' above are reset.
            For a = 6 To TeamList.Item(teamccd).NumPlayers
                If TeamList.Item(teamccd).GetDepthChart(a) > 0 Then
                    ppg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).PPG
                    apg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).APG
                    rpg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).RPG
                    bpg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).BPG
                    spg += CurrentStatsList.Item(TeamList.Item(teamccd).GetDepthChart(a)).SPG
                End If
            Next
            labAwayStat(5).Text = Format(ppg, "0.0") & " ppg, " & Format(apg, "0.0") & " apg, " & Format(rpg, "0.0") & " rpg, " & Format(bpg, "0.0") & " bpg, " & Format(spg, "0.0") & " spg"

            'oppo
            With PlayerList.Item(oRS.Fields("OppPG").Value)
                ' Opponent starters fill the home column when the coach is away.
                labHomePlayer(0).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(0).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppSG").Value)
                labHomePlayer(1).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(1).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppSF").Value)
                labHomePlayer(2).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(2).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppPF").Value)
                labHomePlayer(3).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(3).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            With PlayerList.Item(oRS.Fields("OppC").Value)
                labHomePlayer(4).Text = "#" & .JerseyNum & " " & .GetFirstName & " " & .GetLastName
                labHomeStat(4).Text = Format(CurrentStatsList.Item(.PlayerID).PPG, "0.0") & " ppg, " & Format(CurrentStatsList.Item(.PlayerID).APG, "0.0") & " apg, " & Format(CurrentStatsList.Item(.PlayerID).RPG, "0.0") & " rpg, " & Format(CurrentStatsList.Item(.PlayerID).BPG, "0.0") & " bpg, " & Format(CurrentStatsList.Item(.PlayerID).SPG, "0.0") & " spg"
            End With
            ppg = 0
            apg = 0
            rpg = 0
            bpg = 0
            spg = 0
            ' Opponent bench total goes to labHomeStat(5).
            For a = 6 To TeamList.Item(oRS.Fields("OppID").Value).NumPlayers
                If TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a) > 0 Then
                    ppg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).PPG
                    apg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).APG
                    rpg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).RPG
                    bpg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).BPG
                    spg += CurrentStatsList.Item(TeamList.Item(oRS.Fields("OppID").Value).GetDepthChart(a)).SPG
                End If
            Next
            labHomeStat(5).Text = Format(ppg, "0.0") & " ppg, " & Format(apg, "0.0") & " apg, " & Format(rpg, "0.0") & " rpg, " & Format(bpg, "0.0") & " bpg, " & Format(spg, "0.0") & " spg"

            ' The code-to-side mapping is mirrored because the coach is away: 0 lights the away
            ' marker and 1 lights the home marker.
            If oRS.Fields("AdvPG").Value = 0 Then
                imgAwayAdv(0).Visible = True
            ElseIf oRS.Fields("AdvPG").Value = 1 Then
                imgHomeAdv(0).Visible = True
            Else
                imgEqual(0).Visible = True
            End If

            If oRS.Fields("AdvSG").Value = 0 Then
                imgAwayAdv(1).Visible = True
            ElseIf oRS.Fields("AdvSG").Value = 1 Then
                imgHomeAdv(1).Visible = True
            Else
                imgEqual(1).Visible = True
            End If

            If oRS.Fields("AdvSF").Value = 0 Then
                imgAwayAdv(2).Visible = True
            ElseIf oRS.Fields("AdvSF").Value = 1 Then
                imgHomeAdv(2).Visible = True
            Else
                imgEqual(2).Visible = True
            End If

            If oRS.Fields("AdvPF").Value = 0 Then
                imgAwayAdv(3).Visible = True
            ElseIf oRS.Fields("AdvPF").Value = 1 Then
                imgHomeAdv(3).Visible = True
            Else
                imgEqual(3).Visible = True
            End If

            If oRS.Fields("AdvC").Value = 0 Then
                imgAwayAdv(4).Visible = True
            ElseIf oRS.Fields("AdvC").Value = 1 Then
                imgHomeAdv(4).Visible = True
            Else
                imgEqual(4).Visible = True
            End If

            If oRS.Fields("AdvBench").Value = 0 Then
                imgAwayAdv(5).Visible = True
            ElseIf oRS.Fields("AdvBench").Value = 1 Then
                imgHomeAdv(5).Visible = True
            Else
                imgEqual(5).Visible = True
            End If

        End If

        'Team Report
        labTeamName.Text = TeamList.Item(oRS.Fields("OppID").Value).GetSchoolName & " " & TeamList.Item(oRS.Fields("OppID").Value).GetMascotName
        ' The team report section always describes the opponent, whichever column it is in. The
        ' logo path is the league logo folder joined to the team's logo path. When no file exists
        ' the image is cleared, so a logo from an earlier report is not left showing.
        If fileExists(League.GetLogoPath & TeamList.Item(oRS.Fields("OppID").Value).GetLogoPath) = True Then
            imgTeamLogo.Image = Image.FromFile(League.GetLogoPath & TeamList.Item(oRS.Fields("OppID").Value).GetLogoPath)
        Else
            imgTeamLogo.Image = Nothing
        End If

        ' Free-text report stored with the row and shown unchanged.
        labTeamReport.Text = oRS.Fields("Report").Value

        ' Looks up each opposing starter in Scouted by PlayerID, with CLng turning the row value
        ' into a number for the query text. The label always starts "LASTNAME - ". Strengths are
        ' appended only when non-empty, and weaknesses only when strengths were shown, joined by "
        ' ...... ", so the label reads "LASTNAME - Quick ...... Turnovers". With no Scouted row,
        ' or with empty strengths, the label keeps just the name and dash.
        oRSPlayer = dbScoutReport.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & CLng(oRS.Fields("OppPG").Value))

        labOpponent(0).Text = UCase(PlayerList.Item(oRS.Fields("OppPG").Value).GetLastName) & " - "
        If oRSPlayer.EOF = False Then
            If oRSPlayer.Fields("Strengths").Value <> "" Then
                labOpponent(0).Text &= oRSPlayer.Fields("Strengths").Value
                If oRSPlayer.Fields("Weaknesses").Value <> "" Then
                    labOpponent(0).Text &= " ...... " & oRSPlayer.Fields("Weaknesses").Value
                End If
            End If
        End If
        ' Each Scouted recordset is closed before the variable is reused for the next position.
        oRSPlayer.Close()

        ' Same lookup and label rules for the shooting guard, into labOpponent(1).
        oRSPlayer = dbScoutReport.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & CLng(oRS.Fields("OppSG").Value))
        labOpponent(1).Text = UCase(PlayerList.Item(oRS.Fields("OppSG").Value).GetLastName) & " - "
        If oRSPlayer.EOF = False Then
            If oRSPlayer.Fields("Strengths").Value <> "" Then
                labOpponent(1).Text &= oRSPlayer.Fields("Strengths").Value
                If oRSPlayer.Fields("Weaknesses").Value <> "" Then
                    labOpponent(1).Text &= " ...... " & oRSPlayer.Fields("Weaknesses").Value
                End If
            End If
        End If
        oRSPlayer.Close()

        ' Same lookup and label rules for the small forward, into labOpponent(2).
        oRSPlayer = dbScoutReport.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & CLng(oRS.Fields("OppSF").Value))
        labOpponent(2).Text = UCase(PlayerList.Item(oRS.Fields("OppSF").Value).GetLastName) & " - "
        If oRSPlayer.EOF = False Then
            If oRSPlayer.Fields("Strengths").Value <> "" Then
                labOpponent(2).Text &= oRSPlayer.Fields("Strengths").Value
                If oRSPlayer.Fields("Weaknesses").Value <> "" Then
                    labOpponent(2).Text &= " ...... " & oRSPlayer.Fields("Weaknesses").Value
                End If
            End If
        End If
        oRSPlayer.Close()

        ' Same lookup and label rules for the power forward, into labOpponent(3).
        oRSPlayer = dbScoutReport.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & CLng(oRS.Fields("OppPF").Value))
        labOpponent(3).Text = UCase(PlayerList.Item(oRS.Fields("OppPF")).GetLastName) & " - "
        If oRSPlayer.EOF = False Then
            If oRSPlayer.Fields("Strengths").Value <> "" Then
                labOpponent(3).Text &= oRSPlayer.Fields("Strengths").Value
                If oRSPlayer.Fields("Weaknesses").Value <> "" Then
                    labOpponent(3).Text &= " ...... " & oRSPlayer.Fields("Weaknesses").Value
                End If
            End If
        End If
        oRSPlayer.Close()


        ' Same lookup and label rules for the centre, into labOpponent(4).
        oRSPlayer = dbScoutReport.OpenRecordset("SELECT * FROM Scouted WHERE PlayerID = " & CLng(oRS.Fields("OppC").Value))
        labOpponent(4).Text = UCase(PlayerList.Item(oRS.Fields("OppC").Value).GetLastName) & " - "
        If oRSPlayer.EOF = False Then
            If oRSPlayer.Fields("Strengths").Value <> "" Then
                labOpponent(4).Text &= oRSPlayer.Fields("Strengths").Value
                If oRSPlayer.Fields("Weaknesses").Value <> "" Then
                    labOpponent(4).Text &= " ...... " & oRSPlayer.Fields("Weaknesses").Value
                End If
            End If
        End If
        oRSPlayer.Close()

        ' The report row and database are closed only after the last field read. The form is then
        ' made visible, so it never appears half filled.
        oRS.Close()
        dbScoutReport.Close()

        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Handler wired to the close button: it plays the interface beep, then closes the form.
    ''' </summary>
    Private Sub butClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClose.Click
        Call PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub
End Class
