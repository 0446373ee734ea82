Public Class frmMetrics

    Dim ConferenceID As Int16
    Dim ConfComboList As New ArrayList
    Dim FormIsLoaded As Boolean
    Dim MydataTable As New DataTable()

    'this defines the frm's parent form, which is necessary for its display
    Private Sub frmMetrics_load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Without an MDI parent the form is not displayed inside frmBackground.
        Me.MdiParent = frmBackground
        ' The form stays hidden until ShowPage has filled the combobox.
        Me.Visible = False
    End Sub


    Public Sub ShowPage()

        Dim i, j As Int16
        Dim X As Int16
        Dim Swap As String
        Dim Swap2 As Int16
        ' Indexes 1 to 35 are used and index 0 is empty; more than 35 conferences would run past
        ' the end.
        Dim ConferenceName(35) As String
        Dim ConferenceNameDisplaySplit As String
        Dim ConferenceIDList(35) As Int16
        ' Binding the DataSource and setting SelectedIndex both raise SelectedIndexChanged; this
        ' flag keeps that handler from populating the grid until setup is finished.
        FormIsLoaded = False

        'Set up the MetricsGrid
        Call SetupMetricsGrid()

        'Clear up the combobox
        ConfComboList.Clear()
        Me.cmbConferences.DataSource = Nothing
        Me.cmbConferences.Items.Clear()


        'now populate the conference combobox
        For j = 1 To ConferenceList.Count
            ConferenceName(j) = ConferenceList.Item(j).GetConfName
            ConferenceIDList(j) = ConferenceList.Item(j).ConferenceID
        Next j


        'We have to sort by the one to be displayed
        For j = 1 To ConferenceList.Count
            For X = 1 To ConferenceList.Count - 1
                ' Names and IDs are swapped together so each ID stays with its name after sorting.
                If ConferenceName(X) > ConferenceName(X + 1) Then
                    Swap = ConferenceName(X)
                    ConferenceName(X) = ConferenceName(X + 1)
                    ConferenceName(X + 1) = Swap
                    Swap2 = ConferenceIDList(X)
                    ConferenceIDList(X) = ConferenceIDList(X + 1)
                    ConferenceIDList(X + 1) = Swap2
                End If
            Next
        Next

        ' 100 is the value PopulateMetricsGrid treats as the whole league, so no real conference
        ' may use ID 100.
        ConfComboList.Add(New ValueDescriptionPair(100, "Entire Association"))

        'everything is layout, now populate it
        For i = 1 To ConferenceList.Count
            ConferenceNameDisplaySplit = ConferenceName(i)
            ConfComboList.Add(New ValueDescriptionPair(ConferenceIDList(i), ConferenceNameDisplaySplit))
        Next

        'now lets add this to my comboboxes
        With Me.cmbConferences
            .DisplayMember = "Description"
            .ValueMember = "Value"
            .DataSource = ConfComboList
        End With

        'now just a quick check to see if I should set it to a specific conference
        For j = 0 To i - 1
            ' After the fill loop, i is ConferenceList.Count + 1, so this covers ConfComboList
            ' index 0 through Count. If nothing matches, the selection binding gave is kept.
            If ConfComboList(j).value = TeamList.Item(League.TeamLoaded).ConferenceID Then
                Me.cmbConferences.SelectedIndex = j
            End If
        Next

        FormIsLoaded = True
        Call cmbConferences_SelectedIndexChanged(Me.cmbConferences, System.EventArgs.Empty)

        Me.Visible = True

    End Sub

    Private Sub cmbConferences_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbConferences.SelectedIndexChanged
        'lets add a little check to see if it's true on load, we get an error when it tries to load
        If FormIsLoaded = True And Me.cmbConferences.SelectedValue <> Nothing Then
            ' SelectedValue is the conference ID, or 100 for the whole league.
            ConferenceID = Me.cmbConferences.SelectedValue
            Call PopulateMetricsGrid()
        End If
    End Sub

    Private Sub SetupMetricsGrid()

        Dim X As Integer
        'Setting up the headers for our datatable

        MydataTable.Columns.Add("Team", GetType(String))

        MydataTable.Columns.Add("Conf", GetType(String))
        MydataTable.Columns.Add("Tempo", GetType(String))
        MydataTable.Columns.Add("OEff", GetType(String))
        MydataTable.Columns.Add("OeFG%", GetType(String))
        MydataTable.Columns.Add("OTO%", GetType(String))
        MydataTable.Columns.Add("OR%", GetType(String))
        MydataTable.Columns.Add("OFTRate", GetType(String))
        MydataTable.Columns.Add("DEff", GetType(String))
        MydataTable.Columns.Add("DeFG%", GetType(String))
        MydataTable.Columns.Add("DTO%", GetType(String))
        MydataTable.Columns.Add("DR%", GetType(String))
        MydataTable.Columns.Add("DFTRate", GetType(String))


        ' The Double columns must stay in the same order as the text columns from Tempo on, since
        ' the column header click handler finds each one at text index + 11, and the loop hiding
        ' columns 13 to 23 assumes exactly 11 of them.
        MydataTable.Columns.Add("d_Tempo", GetType(Double))
        MydataTable.Columns.Add("d_OEff", GetType(Double))
        MydataTable.Columns.Add("d_OeFG%", GetType(Double))
        MydataTable.Columns.Add("d_OTO%", GetType(Double))
        MydataTable.Columns.Add("d_OR%", GetType(Double))
        MydataTable.Columns.Add("d_OFTRate", GetType(Double))
        MydataTable.Columns.Add("d_DEff", GetType(Double))
        MydataTable.Columns.Add("d_DeFG%", GetType(Double))
        MydataTable.Columns.Add("d_DTO%", GetType(Double))
        MydataTable.Columns.Add("d_DR%", GetType(Double))
        MydataTable.Columns.Add("d_DFTRate", GetType(Double))

        MetricsGridSource.DataSource = MydataTable
        MetricsGrid.DataSource = MetricsGridSource

        MetricsGrid.Columns(0).Width = 100

        'we are making columns 1 through 12 65 pixels wide for data
        For X = 1 To 12
            MetricsGrid.Columns(X).Width = 65
        Next

        'this makes all of the numerical columns of width=0 (hidden)
        For X = 13 To 23
            MetricsGrid.Columns(X).Width = MetricsGrid.Columns(X).MinimumWidth
            MetricsGrid.Columns(X).Visible = False
        Next

        'to make header cell left-aligned text
        MetricsGrid.Columns(0).HeaderCell.Style.Alignment = _
          DataGridViewContentAlignment.MiddleLeft

        'to make data cell left-aligned text
        MetricsGrid.Columns(0).CellTemplate.Style.Alignment = _
          DataGridViewContentAlignment.MiddleLeft

    End Sub

    Private Sub PopulateMetricsGrid()
        'Clear out any existing rows
        MydataTable.Clear()

        Dim AvePace, OEff, OeFG, OTO, ORB, OFTR, DEff, DeFG, DTO, DR, DFTR As Double
        Dim i As Int16
        Dim TStat As clsTeamStat
        Dim tteamO, tteamD As Double

        'if we are wanting the entire association we do a special case
        If ConferenceID = 100 Then

            For i = 1 To TeamList.Count

                ' TeamStatsList and TeamList are read with the same index, so both must hold teams
                ' in the same order.
                TStat = TeamStatsList.Item(i)

                ' Every per-game figure divides by TeamG; teams with no games show 0.0 in all
                ' columns.
                If TStat.TeamG > 0 Then
                    'ini variables
                    tteamO = (TStat.TeamFGA - TStat.TeamOffRebounds + TStat.TeamTurnovers + 0.475 * TStat.TeamFTA) / TStat.TeamG
                    ' Possessions per game: FGA - OffRebounds + Turnovers + 0.475 * FTA, over
                    ' games. For one game with FGA 60, OffRebounds 10, Turnovers 12, FTA 20: 60 -
                    ' 10 + 12 + 9.5 = 71.5.
                    tteamD = (TStat.OpponentFGA - TStat.OpponentOffRebounds + TStat.OpponentTurnovers + 0.475 * TStat.OpponentFTA) / TStat.TeamG

                    'offense
                    AvePace = (tteamO + tteamD) / 2
                    ' For 70 points in one game and a pace of 71.5: 70 / 71.5 * 100 = 97.90, shown
                    ' as "97.9".
                    OEff = ((TStat.TeamPoints / TStat.TeamG) / AvePace) * 100
                    ' FGM 25, FG3PM 6, FGA 60 gives (25 + 3) / 60 * 100 = 46.7.
                    OeFG = (TStat.TeamFGM + 0.5 * TStat.TeamFG3PM) / (TStat.TeamFGA) * 100
                    ' Turnovers 12, FGA 60, FTA 20 gives 12 / (60 + 8.8 + 12) * 100 = 14.9.
                    OTO = TStat.TeamTurnovers / (TStat.TeamFGA + 0.44 * TStat.TeamFTA + TStat.TeamTurnovers) * 100
                    ORB = TStat.TeamOffRebounds / (TStat.TeamOffRebounds + TStat.OpponentDefRebounds) * 100
                    OFTR = (TStat.TeamFTA) / (TStat.TeamFGA) * 100

                    'defense
                    DEff = ((TStat.OpponentPoints / TStat.TeamG) / AvePace) * 100
                    DeFG = (TStat.OpponentFGM + 0.5 * TStat.OpponentFG3PM) / (TStat.OpponentFGA) * 100
                    DTO = TStat.OpponentTurnovers / (TStat.OpponentFGA + 0.44 * TStat.OpponentFTA + TStat.OpponentTurnovers) * 100
                    DR = TStat.TeamDefRebounds / (TStat.TeamDefRebounds + TStat.OpponentOffRebounds) * 100
                    DFTR = (TStat.OpponentFTA) / (TStat.OpponentFGA) * 100
                Else
                    AvePace = 0
                    OEff = 0
                    OeFG = 0
                    OTO = 0
                    ORB = 0
                    OFTR = 0
                    DEff = 0
                    DeFG = 0
                    DTO = 0
                    DR = 0
                    DFTR = 0
                End If

                'now update the display

                MydataTable.Rows.Add(TeamList.Item(i).GetSchoolName, ConferenceList.Item(TeamList.Item(i).ConferenceID).GetConfAbbrev, _
                Format(AvePace, "0.0"), Format(OEff, "0.0"), Format(OeFG, "0.0"), Format(OTO, "0.0"), Format(ORB, "0.0"), Format(OFTR, "0.0"), _
                Format(DEff, "0.0"), Format(DeFG, "0.0"), Format(DTO, "0.0"), Format(DR, "0.0"), Format(DFTR, "0.0"), _
                AvePace, OEff, OeFG, OTO, ORB, OFTR, DEff, DeFG, DTO, DR, DFTR)

            Next
        Else

            For i = 1 To ConferenceList.Item(ConferenceID).NumTeams

                ' GetTeams returns the key used for both TeamStatsList and TeamList.
                TStat = TeamStatsList.Item(ConferenceList.Item(ConferenceID).GetTeams(i))

                If TStat.TeamG > 0 Then
                    'ini variables
                    tteamO = (TStat.TeamFGA - TStat.TeamOffRebounds + TStat.TeamTurnovers + 0.475 * TStat.TeamFTA) / TStat.TeamG
                    tteamD = (TStat.OpponentFGA - TStat.OpponentOffRebounds + TStat.OpponentTurnovers + 0.475 * TStat.OpponentFTA) / TStat.TeamG

                    'offense
                    AvePace = (tteamO + tteamD) / 2
                    OEff = ((TStat.TeamPoints / TStat.TeamG) / AvePace) * 100
                    OeFG = (TStat.TeamFGM + 0.5 * TStat.TeamFG3PM) / (TStat.TeamFGA) * 100
                    OTO = TStat.TeamTurnovers / (TStat.TeamFGA + 0.44 * TStat.TeamFTA + TStat.TeamTurnovers) * 100
                    ORB = TStat.TeamOffRebounds / (TStat.TeamOffRebounds + TStat.OpponentDefRebounds) * 100
                    OFTR = (TStat.TeamFTA) / (TStat.TeamFGA) * 100

                    'defense
                    DEff = ((TStat.OpponentPoints / TStat.TeamG) / AvePace) * 100
                    DeFG = (TStat.OpponentFGM + 0.5 * TStat.OpponentFG3PM) / (TStat.OpponentFGA) * 100
                    DTO = TStat.OpponentTurnovers / (TStat.OpponentFGA + 0.44 * TStat.OpponentFTA + TStat.OpponentTurnovers) * 100
                    DR = TStat.TeamDefRebounds / (TStat.TeamDefRebounds + TStat.OpponentOffRebounds) * 100
                    DFTR = (TStat.OpponentFTA) / (TStat.OpponentFGA) * 100
                Else
                    AvePace = 0
                    OEff = 0
                    OeFG = 0
                    OTO = 0
                    ORB = 0
                    OFTR = 0
                    DEff = 0
                    DeFG = 0
                    DTO = 0
                    DR = 0
                    DFTR = 0
                End If

                'now update the display

                MydataTable.Rows.Add(TeamList.Item(ConferenceList.Item(ConferenceID).GetTeams(i)).GetSchoolName, ConferenceList.Item(ConferenceID).GetConfAbbrev, _
                Format(AvePace, "0.0"), Format(OEff, "0.0"), Format(OeFG, "0.0"), Format(OTO, "0.0"), Format(ORB, "0.0"), Format(OFTR, "0.0"), _
                Format(DEff, "0.0"), Format(DeFG, "0.0"), Format(DTO, "0.0"), Format(DR, "0.0"), Format(DFTR, "0.0"), _
                AvePace, OEff, OeFG, OTO, ORB, OFTR, DEff, DeFG, DTO, DR, DFTR)

            Next
        End If

    End Sub

    Private Sub butClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles butClose.Click
        PlayNonLoopSound(True, "\audio\interface\beep.wav")
        Me.Close()
    End Sub


    'now we want to set up the event to sort by column in metricsgrid
    Private Sub MetricsGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles MetricsGrid.ColumnHeaderMouseClick

        'first make sure the have clicked an appropriate column
        'next verify that they are sorting by an important column
        If e.ColumnIndex >= 2 And e.ColumnIndex <= 12 Then
            If e.ColumnIndex = 5 Or e.ColumnIndex = 8 Or e.ColumnIndex = 9 Or e.ColumnIndex = 12 Then
                ' Each visible text column sorts by its hidden Double twin 11 places to the right,
                ' so values order as numbers, not as strings; e.g. column 2 (Tempo) sorts by
                ' column 13 (d_Tempo). Columns 5, 8, 9 and 12 sort ascending, all others descending.
                MetricsGrid.Sort(MetricsGrid.Columns(e.ColumnIndex + 11), System.ComponentModel.ListSortDirection.Ascending)
            Else
                MetricsGrid.Sort(MetricsGrid.Columns(e.ColumnIndex + 11), System.ComponentModel.ListSortDirection.Descending)
            End If

        End If

    End Sub
End Class
